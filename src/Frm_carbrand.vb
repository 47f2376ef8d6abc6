' Maintains the Car_brand table (a code plus a brand name) through a form whose actions are
' granted per user by rows in the Permission table. On load the permission flags are read and
' matching toolbar buttons disabled; each action routine checks its flag again, because the
' function keys in KeyDown reach the same routines. SaveData chooses between AddData and EditData
' by testing whether the typed code already exists, and ShowCar_brand fills the form from a typed
' or looked-up code. Every routine closes, reconfigures and reopens the shared myConn itself and
' closes it when done, so no routine relies on the connection staying open between calls.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports Stimulsoft.Base
Public Class Frm_carbrand
    ''' <summary>
    ''' All six flags start True, so a user with no Permission row for this form keeps every action;
    ''' CleckPermission only lowers them when a row is found.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    '----------------------------------------------------------------------------------------------------
    Private Sub Frm_carbrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus to the next control by sending Tab, so data entry can
        ' flow field to field from the keyboard.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The "+" prefix is the SendKeys code for Shift, so Up moves focus backwards with
            ' Shift+Tab.
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' Function keys call the action routines directly rather than the toolbar buttons,
            ' which is why each routine repeats its own permission check instead of relying on a
            ' disabled button.
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub Frm_carbrand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab; marking the Enter character handled keeps
        ' it from also reaching the focused control.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub Frm_carbrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are loaded before ClearText so the toolbar state is settled by the time the
        ' form is first shown empty.
        Call CleckPermission()
        Call ClearText()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub CleckPermission()
        Dim mCmd As New OleDbCommand
        Dim mFormname As String
        Dim mSqlStr As String
        Dim mDrTemp As OleDbDataReader

        ' The form's Name is the key in the Permission table, so renaming the form changes which
        ' permission row applies.
        mFormname = Me.Name

        Try
            With myConn
                ' The shared connection may have been left open elsewhere, so it is closed before
                ' its connection string is reassigned, since the string cannot be changed on an
                ' open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses positional "?" markers, so the values below must be added in the same
            ' order as the markers; the "@" names are not used for matching.
            mSqlStr = "Select * From Permission Where Personcode=? "
            mSqlStr = mSqlStr & "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                .Connection = myConn
                mDrTemp = .ExecuteReader
            End With
            mDrTemp.Read()
            ' Only the first matching row is read; the Item values come back as Object and are
            ' converted to Boolean on assignment.
            If mDrTemp.HasRows Then
                mCanopen = mDrTemp.Item("Canopen")
                mCanadd = mDrTemp.Item("Canadd")
                mCanedit = mDrTemp.Item("Canedit")
                mCandelete = mDrTemp.Item("Candelete")
                mCanprint = mDrTemp.Item("Canprint")
                mCandesign = mDrTemp.Item("Candesign")

                ' Save stays enabled when either add or edit is allowed, because SaveData can
                ' route to either one; it is disabled only when both are denied.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = False Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub SaveData()
        Dim mSqlStr As String
        Dim mCmd As OleDbCommand
        Dim mDrTemp As OleDbDataReader

        Try
            ' Same rule as the Save button: the routine only proceeds when at least one of add or
            ' edit is permitted, so an F2 press cannot get around a disabled button.
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If
            mCmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' An existence check decides the branch: for example a typed code that has no row goes
            ' to AddData, while one already stored goes to EditData.
            mSqlStr = "Select * From Car_brand Where Car_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Connection = myConn
                mDrTemp = .ExecuteReader
            End With
            mDrTemp.Read()
            ' The reader is closed before branching because AddData and EditData close and reopen
            ' the same shared connection themselves.
            If mDrTemp.HasRows = False Then
                mDrTemp.Close()
                Call AddData()
            Else
                mDrTemp.Close()
                Call EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub AddData()
        Dim mTrans As OleDbTransaction
        Dim mSqlStr As String
        Dim mCmd As OleDbCommand

        ' Checked again here because SaveData lets through users who may edit but not add.
        If mCanadd = False Then
            Exit Sub
        End If
        mCmd = New OleDbCommand
        ' An empty code is rejected before the confirmation prompt, so nothing is written with a
        ' blank key.
        If TxtCar_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The insert runs inside a ReadCommitted transaction on the freshly opened connection;
            ' the command must be given this transaction explicitly.
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Values are added code first, then brand, matching the column list and the two
            ' markers.
            mSqlStr = "Insert Into Car_brand (Car_brandcode,Car_brand)"
            mSqlStr = mSqlStr & " Values (?,"
            mSqlStr = mSqlStr & "?)"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Parameters.AddWithValue("@Car_brand", TxtCar_brand.Text)
                .Connection = myConn
                .Transaction = mTrans
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' The shared myClearText setting decides whether the form is emptied after a
            ' successful save; any other value leaves the saved values on screen.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is attempted in its own Try so a second failure is ignored, including the
            ' case where the error came before BeginTransaction and mTrans is still Nothing.
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub EditData()
        Dim mTrans As OleDbTransaction
        Dim mSqlStr As String
        Dim mCmd As OleDbCommand

        ' Reached from SaveData only when the code already exists, so users who may add but not
        ' edit end here without a message.
        If mCanedit = False Then
            Exit Sub
        End If
        mCmd = New OleDbCommand
        If TxtCar_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Parameter order is the reverse of AddData: the new brand name fills the Set marker
            ' first, then the code fills the Where marker.
            mSqlStr = "Update Car_brand Set Car_brand=? "
            mSqlStr = mSqlStr & "Where Car_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Car_brand", TxtCar_brand.Text)
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Connection = myConn
                .Transaction = mTrans
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ClearText()
        ' Both fields are emptied and focus returns to the code box, ready for the next entry.
        TxtCar_brandcode.Text = ""
        TxtCar_brand.Text = ""
        TxtCar_brandcode.Focus()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub DeleteData()
        Dim mTrans As OleDbTransaction
        Dim mSqlStr As String
        Dim mCmd As OleDbCommand
        Dim mDrTemp As OleDbDataReader


        ' Checked here as well as on the toolbar, since F3 calls this routine directly.
        If mCandelete = False Then
            Exit Sub
        End If
        mCmd = New OleDbCommand
        If TxtCar_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The row is looked up first so a missing code gets its own message instead of a
            ' delete that silently affects nothing.
            mSqlStr = "Select * From Car_brand  Where Car_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Connection = myConn
                mDrTemp = .ExecuteReader
            End With
            mDrTemp.Read()
            ' On this early exit the reader and connection are closed explicitly before returning;
            ' the Finally block closes the connection again harmlessly.
            If mDrTemp.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mDrTemp.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before a transaction is started or another command is run
            ' on the same connection.
            mDrTemp.Close()
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSqlStr = "Delete From Car_brand "
            mSqlStr = mSqlStr & "Where Car_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                ' The same command object from the lookup is reused, so its old parameter is
                ' cleared first; otherwise the delete would carry two values for one marker.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_brandcode", TxtCar_brandcode.Text)
                .Connection = myConn
                .Transaction = mTrans
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' Unlike add and edit, a successful delete always clears the form regardless of
            ' myClearText.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim mSeekCar_brandKey As New Frm_seekcarbrand
        ' The lookup dialog is shown modally at a fixed position, so the next line runs only after
        ' it closes.
        mSeekCar_brandKey.Location = New Point(159, 101)
        mSeekCar_brandKey.ShowDialog(Me)

        ' The chosen code is taken from the shared myFormParameterStrA after the dialog returns;
        ' an empty value is ignored by ShowCar_brand.
        Call ShowCar_brand(myFormParameterStrA)
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub TxtCar_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCar_brandcode.Leave
        ' Leaving the code box loads the matching record, so an existing code is shown before the
        ' user edits and saves it.
        If TxtCar_brandcode.Text.Length > 0 Then
            Call ShowCar_brand(TxtCar_brandcode.Text)
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ShowCar_brand(ByVal SeekCode As String)
        Dim mSqlStr As String
        Dim mCmd As New OleDbCommand
        Dim mDrTemp As OleDbDataReader

        Try
            ' An empty code returns at once; the Try has no Finally, so this exit leaves the
            ' connection untouched.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSqlStr = "Select * From Car_brand Where Car_brandcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Parameters.AddWithValue("@Car_brandcode", SeekCode)
                .Connection = myConn
                mDrTemp = .ExecuteReader
            End With
            ' When no row matches, both fields keep their current text, so a new code can be typed
            ' and saved with whatever brand name is entered.
            mDrTemp.Read()
            If mDrTemp.HasRows Then
                ' The "!" operator reads the column by name through the reader's default Item
                ' property.
                TxtCar_brandcode.Text = mDrTemp!Car_brandcode
                TxtCar_brand.Text = mDrTemp!Car_brand
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub PrintData()
        Dim mTitleName As String
        Dim mSqlStr As String
        Dim mDs As DataSet
        Dim mDa As OleDbDataAdapter
        Dim report As StiReport

        ' Checked here because F5 reaches this routine even when the Print button is disabled.
        If mCanprint = False Then
            Exit Sub
        End If
        report = New StiReport
        Try
            ' The wait cursor is reset in Finally, so it is restored on the empty-data exit and on
            ' errors as well.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The whole table is loaded in code order into a DataSet table named Car_brand, the
            ' name the report template's data source is expected to match.
            mSqlStr = "Select * From Car_brand Order By Car_brandcode"
            mDa = New OleDbDataAdapter(mSqlStr, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Car_brand")
            ' Printing stops with a message when the table has no rows, since an empty report
            ' would be shown otherwise.
            If mDs.Tables("Car_brand").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            ' The template file is looked up in the shared myReportPath folder under a fixed file
            ' name.
            mTitleName = myReportPath & "\Rep_Carbrand.mrt"
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mTitleName)
            ' The report is compiled before Companyname and Printname are set, because these
            ' values are assigned through the indexer of the compiled report.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            ' The DataSet is registered as the report's data, then the preview window opens.
            report.RegData(mDs)
            report.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub DesignReport()
        Dim mTitleName As String
        Dim mSqlStr As String
        Dim mDs As DataSet
        Dim mDa As OleDbDataAdapter
        Dim report As StiReport

        ' Same rule as the other actions: F6 calls this directly, so the design flag is checked
        ' here too.
        If mCandesign = False Then
            Exit Sub
        End If
        report = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Design loads the same data as printing but has no empty-table check, so the template
            ' can be edited even when there are no rows.
            mSqlStr = "Select * From Car_brand Order By Car_brandcode"
            mDa = New OleDbDataAdapter(mSqlStr, myConn)
            mDs = New DataSet
            mDa.Fill(mDs, "Car_brand")

            mTitleName = myReportPath & "\Rep_Carbrand.mrt"
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mTitleName)
            ' The report is not compiled here; the designer works on the loaded template with the
            ' registered data available for preview.
            report.RegData(mDs)
            report.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closes the form, the same action as F9 in KeyDown.
        Me.Close()
    End Sub
End Class
