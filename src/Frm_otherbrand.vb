''' <summary>
''' Maintains the Other_brand table, whose rows hold a code and a brand name, through a
''' keyboard-driven Windows Forms screen. On load it reads the current user's Permission row for
''' this form into six Boolean flags, and those flags both disable toolbar buttons and are rechecked
''' inside each action method. Function keys and toolbar buttons call the same methods. SaveData
''' looks up the typed code and hands off to AddData or EditData, DeleteData confirms the row exists
''' before deleting, and leaving the code box or closing the seek dialog fills both text boxes from
''' the database. Every data method closes and reopens the shared myConn with myStrConn and closes
''' it when done, so SaveData's connection is closed and reopened by the add or edit method it
''' calls.
''' </summary>
Public Class Frm_otherbrand
#Region "For permission"
    'สิทธิ์ในการเปิดฟอร์ม
    Private mCanopen As Boolean = True
    'สิทธิ์ในการเพิ่มข้อมูล
    Private mCanadd As Boolean = True
    'สิทธิ์ในการแก้ไขข้อมูลข้อมูล
    Private mCanedit As Boolean = True
    'สิทธิ์ในการลบข้อมูล
    Private mCandelete As Boolean = True
    'สิทธิ์ในการพิมพ์รายงาน
    Private mCanprint As Boolean = True
    'สิทธิ์ในการออกแบบรายงาน
    Private mCandesign As Boolean = True
#End Region

#Region "For KeyPress Event"
    ''' <summary>
    ''' Enter and Down move focus forward by simulating Tab, and Up moves back with Shift+Tab, where
    ''' "+" means Shift in SendKeys syntax. F2 to F6 and F9 run the same methods as the toolbar, and
    ''' each of those methods checks its own permission flag, so the hotkeys obey the same rules as
    ''' the buttons.
    ''' </summary>
    Private Sub Frm_otherbrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait waits until the simulated key has been processed before the handler
            ' returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the Enter character handled stops it
    ''' from also being passed on as a typed character.
    ''' </summary>
    Private Sub Frm_otherbrand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "For Load Form Event"
    ''' <summary>
    ''' Permissions are read before ClearText, which empties both boxes and puts focus in the code
    ''' box ready for input.
    ''' </summary>
    Private Sub Frm_otherbrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ToolTip
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")

        'Check Permission
        CleckPermission()

        'Clear Text
        ClearText()
    End Sub
#End Region

#Region "For check permission"
    ''' <summary>
    ''' Looks up the row for myUserCode and this form. If no row matches, every flag keeps its True
    ''' default and all buttons stay enabled. For example, a user with no Permission entry for this
    ''' form gets full access.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand

        ' The form's Name is the Formname key, so renaming the form changes which Permission row
        ' is matched.
        Dim mySql As String = Me.Name
        Dim mySQLstr As String
        Dim myDr As OleDb.OleDbDataReader

        Try
            ' Open Connection
            With myConn
                ' The connection is closed first because an OleDbConnection's ConnectionString
                ' cannot be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb uses positional ? placeholders, so the parameter names are ignored and the
            ' AddWithValue calls must follow the order of the ? marks.
            mySQLstr = "Select * From Permission Where Personcode=? "
            mySQLstr = mySQLstr + "And Formname=?"

            ' Select
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                ' Concatenating with an empty string turns a Nothing myUserCode into an empty
                ' string rather than a null parameter value.
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", mySql)
                .Connection = myConn
                myDr = .ExecuteReader
            End With

            ' HasRows reports whether the query returned any row at all, and Read positions the
            ' reader on the first one so the columns below can be read.
            myDr.Read()

            If myDr.HasRows Then
                ' Each column is converted to Boolean implicitly. A DBNull value throws and falls
                ' to the Catch, and flags assigned before it keep their new values.
                mCanopen = myDr("Canopen")
                mCanadd = myDr("Canadd")
                mCanedit = myDr("Canedit")
                mCandelete = myDr("Candelete")
                mCanprint = myDr("Canprint")
                mCandesign = myDr("Candesign")

                ' Save stays enabled if either adding or editing is allowed, because SaveData only
                ' decides at run time which of the two applies.
                If (mCanadd = False) And (mCanedit = False) Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For Save Event"
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Try
            ' This repeats the toolbar rule so that F2 is blocked as well when both rights are
            ' missing.
            If (mCanadd = False) And (mCanedit = False) Then Exit Sub
            Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim mySQLstr As String
            Dim myDr As OleDb.OleDbDataReader

            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Select
            mySQLstr = "Select * From Other_brand Where Other_brandcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            ' If the code exists, the edit path runs; otherwise the add path runs. For example,
            ' "A01" already in the table leads to EditData, and a new "A02" leads to AddData.
            myDr.Read()

            If Not myDr.HasRows Then
                ' The reader is closed before the handoff because AddData and EditData close and
                ' reopen myConn. The Finally below closes the connection again after they return.
                myDr.Close() : AddData()
            Else
                myDr.Close() : EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The insert requires a non-empty code and a Yes answer, and runs as a single statement in a
    ''' ReadCommitted transaction that is committed straight after.
    ''' </summary>
    Private Sub AddData()
        If Not mCanadd Then Exit Sub

        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim mySQLstr As String
        Dim myTran As OleDb.OleDbTransaction = Nothing

        ' Only an empty code is rejected; a code made of spaces passes this check.
        If TxtOther_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' BeginTrans
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Insert Code 
            mySQLstr = "Insert Into Other_brand (Other_brandcode,Other_brand)"
            mySQLstr = mySQLstr + " Values (?,"
            mySQLstr = mySQLstr + "?)"

            ' Execute
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Parameters.AddWithValue("@Other_brand", TxtOther_brand.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With
            myTran.Commit()

            ' myClearText set to "Y" resets the form after a successful save; any other value
            ' leaves the saved values on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' myTran is still Nothing if the failure came before BeginTransaction. The empty
                ' inner Catch swallows that error and any rollback error, so the user sees only
                ' the original message.
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the brand name for the typed code. If the row has gone since SaveData's lookup, the
    ''' UPDATE affects zero rows and still commits with no message.
    ''' </summary>
    Private Sub EditData()
        If Not mCanedit Then Exit Sub

        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim mySQLstr As String
        Dim myTran As OleDb.OleDbTransaction = Nothing

        If TxtOther_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' BeginTrans
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Update Code
            mySQLstr = "Update Other_brand Set Other_brand=? "
            mySQLstr = mySQLstr + "Where Other_brandcode=? "

            ' Execute
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                ' The name is added first and the code second, matching the SET ? before the WHERE
                ' ?.
                .Parameters.AddWithValue("@Other_brand", TxtOther_brand.Text)
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With
            myTran.Commit()

            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' As in AddData, the rollback is wrapped so a missing transaction or a rollback
                ' failure adds no second error.
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For ClearDate Event"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Besides emptying the boxes, this returns focus to the code box, which is why Load and the
    ''' successful save and delete paths end here.
    ''' </summary>
    Private Sub ClearText()
        TxtOther_brandcode.Text = "" : TxtOther_brand.Text = ""
        TxtOther_brandcode.Focus()
    End Sub
#End Region

#Region "For Delete Event"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes only after a confirmation and a lookup that proves the code exists, so a missing
    ''' code gets a specific message instead of a silent zero-row delete.
    ''' </summary>
    Private Sub DeleteData()
        If Not mCandelete Then Exit Sub

        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim mySQLstr As String
        Dim myDr As OleDb.OleDbDataReader
        Dim myTran As OleDb.OleDbTransaction = Nothing

        If TxtOther_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Select
            mySQLstr = "Select * From Other_brand  Where Other_brandcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()

            ' which Tran can not commitTran
            If Not myDr.HasRows Then
                ' No transaction has begun yet, so the method just closes the reader and
                ' connection and returns; the Finally closes myConn once more.
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myDr.Close() : myConn.Close()
                Exit Sub
            End If
            myDr.Close()

            ' BeginTrans
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Delete
            mySQLstr = "Delete From Other_brand "
            mySQLstr = mySQLstr + "Where Other_brandcode=? "

            ' Execute
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                ' myCmd is reused from the lookup and still holds its code parameter. Without
                ' Clear, the single ? would have two values.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Other_brandcode", TxtOther_brandcode.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With
            myTran.Commit()

            ' After a delete the form is always cleared, whatever myClearText holds.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For Seek Event"
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The dialog is modal, so the code in myFormParameterStrA is loaded only after it closes.
        ' An empty value makes ShowOther_brand return without querying.
        Dim mySeek As New Frm_seekotherbrand
        mySeek.Location = New Point(159, 101)
        mySeek.ShowDialog(Me)

        ShowOther_brand(myFormParameterStrA)
    End Sub

    Private Sub TxtOther_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_brandcode.Leave
        ' Leaving the code box with text loads the matching record. An unknown code leaves the
        ' name box untouched, so the user can type a name for a new record.
        If TxtOther_brandcode.Text.Length > 0 Then ShowOther_brand(TxtOther_brandcode.Text)
    End Sub
#End Region

#Region "For Connect Event"
    ''' <summary>
    ''' Fills both boxes from the matching row. With no match, neither box changes. Setting
    ''' TxtOther_brandcode.Text here does not raise Leave, so there is no repeated lookup.
    ''' </summary>
    Private Sub ShowOther_brand(ByVal SeekCode As String)
        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim mySQLstr As String
        Dim myDr As OleDb.OleDbDataReader

        Try
            ' An empty code returns before the connection is touched. A Nothing SeekCode throws
            ' here and is reported through the Catch.
            If SeekCode.Length = 0 Then Exit Sub

            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Select Code
            mySQLstr = "Select * From Other_brand Where Other_brandcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLstr
                .Parameters.AddWithValue("@Other_brandcode", SeekCode)
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()

            If myDr.HasRows Then
                TxtOther_brandcode.Text = myDr("Other_brandcode")
                TxtOther_brand.Text = myDr("Other_brand")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For print Data"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Loads every row ordered by code into a DataSet table named "Other_brand", which is
    ''' registered with the report file. An empty table stops with a message before the report is
    ''' loaded.
    ''' </summary>
    Private Sub PrintData()
        If Not mCanprint Then Exit Sub

        Dim myDa As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        Dim myReportFilename As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySQLstr As String

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Select 
            mySQLstr = "Select * From Other_brand Order By Other_brandcode"
            myDa = New OleDb.OleDbDataAdapter(mySQLstr, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Other_brand")

            ' The cursor is reset before the message box so the wait cursor does not stay over the
            ' dialog.
            If myDs.Tables("Other_brand").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ' Load ReportFile
            myReportFilename = myReportPath & "\Rep_Otherbrand.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            myReport.Load(myReportFilename)
            ' The report is compiled before the Companyname and Printname values are assigned
            ' through its indexer, so those values go to the compiled report that Show then
            ' displays.
            myReport.Compile()

            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName

            ' Register Dataset
            myReport.RegData(myDs)

            ' Show Report
            myReport.Show()
            ' The Finally below closes the connection again and restores the cursor on every path,
            ' including errors.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For design Data"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Uses the same query and report file as PrintData but opens the designer. It has no
    ''' empty-table check and no compile step, so it works even when the table has no rows.
    ''' </summary>
    Private Sub DesignReport()
        If Not mCandesign Then Exit Sub

        Dim myDa As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        Dim myReportFilename As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySQLstr As String

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Open Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Select Data
            mySQLstr = "Select * From Other_brand Order By Other_brandcode"
            myDa = New OleDb.OleDbDataAdapter(mySQLstr, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Other_brand")

            ' Load ReportFile
            myReportFilename = myReportPath & "\Rep_Otherbrand.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            myReport.Load(myReportFilename)

            ' Register Dataset
            myReport.RegData(myDs)

            ' Show Report
            myReport.Design()
            ' The designer is opened with data already registered, so the fields from the
            ' Other_brand table are available while editing.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "For Exit Event"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closes the form, the same action as the F9 hotkey.
        Me.Close()
    End Sub
#End Region
End Class
