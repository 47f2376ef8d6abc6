''' <summary>
''' Edits the single set of document-numbering settings kept in the Docno table: for each document
''' kind, a reference text and a running number. On load, CleckPermission reads this user's
''' Permission row for the form into mCanopen and mCanadd, then ShowDocno fills the controls from
''' the first Docno row. SaveData writes every control back in one transaction and closes the form
''' only if the save succeeds. All three methods reuse the myConn connection, reopening it at their
''' start and closing it at their end.
''' </summary>
Public Class Frm_docno

#Region "Code"

    ''' <summary>
    ''' Both flags start True, so they stay granted when no Permission row matches this user and
    ''' form.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True

#End Region

#Region "Behavior"

    ''' <summary>
    ''' Permission is checked before loading so that the save button is already disabled when the
    ''' values appear.
    ''' </summary>
    Private Sub Frm_docno_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CleckPermission()
        ShowDocno()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back. F2
    ''' saves through the same checks as the toolbar button, and F9 closes the form.
    ''' </summary>
    Private Sub Frm_docno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_docno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' This swallows the Enter character after KeyDown has turned it into a Tab, so no control
        ' also receives it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mCurformname As String = Me.Name
        Try
            ' The connection is closed if it is open, pointed at myStrConn and reopened, so this
            ' method runs on a fresh connection whatever earlier code left open.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With

            ' The two positional ? markers are filled by the parameters in the order they are
            ' added: the user code first, then the form's Name.
            Dim mCmdStr As String = "Select * From " & "Permission Where Personcode=? "
            mCmdStr = mCmdStr & "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdStr
                .Connection = myConn
                .Parameters.AddWithValue("?", MyUserCode)
                .Parameters.AddWithValue("?", mCurformname)
            End With

            Dim mRd As OleDb.OleDbDataReader = mCmd.ExecuteReader()

            With mRd
                ' Read is called before HasRows and its result is ignored. Only the first matching
                ' row counts, and with no row neither flag changes.
                .Read()
                If .HasRows Then
                    mCanopen = CType(mRd!Canopen, Boolean)
                    mCanadd = CType(mRd!Canadd, Boolean)
                    If Not mCanadd Then
                        ' Disabling the button covers only clicks, which is why SaveData checks
                        ' mCanadd again for the F2 path.
                        ToolStripSave.Enabled = False
                    End If

                    If Not mCanopen Then
                        myConn.Close()
                    End If
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSaveData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mTran As OleDb.OleDbTransaction = Nothing
        Dim mCmdStr As String
        ' This guard blocks saving through F2 when the user lacks add permission.
        If mCanadd = False Then
            Return
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The update runs inside a ReadCommitted transaction, so a failure leaves Docno
            ' unchanged after the rollback.
            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The nine ref columns use ? markers, while the run numbers are joined into the text
            ' as literals; for example, a run value of 15 gives "RefNodocrun=15,". The statement
            ' has no Where clause, so it applies to every Docno row, which matches ShowDocno
            ' reading just the first one.
            mCmdStr = "Update Docno Set "
            mCmdStr = mCmdStr & "RefNodocref=?,"
            mCmdStr = mCmdStr & "RefNodocrun=" & TxtRefNodocrun.Value & ","
            mCmdStr = mCmdStr & "Billtempdocref=?,"
            mCmdStr = mCmdStr & "Billtempdocrun=" & TxtBilltempdocrun.Value & ","
            mCmdStr = mCmdStr & "Billrecvdocref=?,"
            mCmdStr = mCmdStr & "Billrecvdocrun=" & TxtBillrecvdocrun.Value & ","
            mCmdStr = mCmdStr & "Billtaxdocref=?,"
            mCmdStr = mCmdStr & "Billtaxdocrun=" & TxtBilltaxdocrun.Value & ","
            mCmdStr = mCmdStr & "Servicedocref=?,"
            mCmdStr = mCmdStr & "Servicedocrun=" & TxtServicedocrun.Value & ","
            mCmdStr = mCmdStr & "Appointdocref=?,"
            mCmdStr = mCmdStr & "Appointdocrun=" & TxtAppointdocrun.Value & ","
            mCmdStr = mCmdStr & "Depositdocref=?,"
            mCmdStr = mCmdStr & "Depositdocrun=" & TxtDepositdocrun.Value & ","
            mCmdStr = mCmdStr & "Arcarddocref=?,"
            mCmdStr = mCmdStr & "Arcarddocrun=" & TxtArcarddocrun.Value & ","
            mCmdStr = mCmdStr & "Loancarddocref=?,"
            mCmdStr = mCmdStr & "Loancarddocrun=" & TxtLoancarddocrun.Value & ""

            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdStr
                .Connection = myConn
                .Transaction = mTran
                ' The parameters must be added in the same order as the ref markers in the
                ' statement, because OleDb binds them by position and not by name.
                .Parameters.AddWithValue("?", TxtRefNodocref.Text)
                .Parameters.AddWithValue("?", TxtBilltempdocref.Text)
                .Parameters.AddWithValue("?", TxtBillrecvdocref.Text)
                .Parameters.AddWithValue("?", TxtBilltaxdocref.Text)
                .Parameters.AddWithValue("?", TxtServicedocref.Text)
                .Parameters.AddWithValue("?", TxtAppointdocref.Text)
                .Parameters.AddWithValue("?", TxtDepositdocref.Text)
                .Parameters.AddWithValue("?", TxtArcarddocref.Text)
                .Parameters.AddWithValue("?", TxtLoancarddocref.Text)
                .ExecuteNonQuery()
            End With
            mTran.Commit()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped in its own Try so that a failure there, such as mTran still
            ' being Nothing when the connection failed to open, is ignored and the warning stays
            ' the only message.
            Try
                mTran.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            ' The Finally block still runs on the Exit Sub above, so the connection is closed on
            ' every path.
            myConn.Close()
        End Try
        ' This runs only after a successful save, so the form stays open when a save fails.
        Me.Close()
    End Sub

    Private Sub ShowDocno()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mCmdstr As String
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mCmdstr = "Select * From Docno "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdstr
                .Connection = myConn
            End With
            Dim mRd As OleDb.OleDbDataReader = mCmd.ExecuteReader

            With mRd
                ' Only the first Docno row is read, and when the table is empty the controls keep
                ' their designer values.
                .Read()
                If .HasRows Then
                    ' A DBNull in any column fails its assignment and jumps to the warning, which
                    ' leaves that control and all later ones unfilled.
                    TxtRefNodocref.Text = mRd("RefNodocref")
                    TxtRefNodocrun.Value = mRd("RefNodocrun")
                    TxtBilltempdocref.Text = mRd("Billtempdocref")
                    TxtBilltempdocrun.Value = mRd("Billtempdocrun")
                    TxtBillrecvdocref.Text = mRd("Billrecvdocref")
                    TxtBillrecvdocrun.Value = mRd("Billrecvdocrun")
                    TxtBilltaxdocref.Text = mRd("Billtaxdocref")
                    TxtBilltaxdocrun.Value = mRd("Billtaxdocrun")
                    TxtServicedocref.Text = mRd("Servicedocref")
                    TxtServicedocrun.Value = mRd("Servicedocrun")
                    TxtAppointdocref.Text = mRd("Appointdocref")
                    TxtAppointdocrun.Value = mRd("Appointdocrun")
                    TxtDepositdocref.Text = mRd("Depositdocref")
                    TxtDepositdocrun.Value = mRd("Depositdocrun")
                    TxtArcarddocref.Text = mRd("Arcarddocref")
                    TxtArcarddocrun.Value = mRd("Arcarddocrun")
                    TxtLoancarddocref.Text = mRd("Loancarddocref")
                    TxtLoancarddocrun.Value = mRd("Loancarddocrun")
                    myConn.Close()
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar exit closes the form without saving, just as F9 does.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

#End Region

End Class
