' Runs a Windows Forms maintenance screen for the Electronic_part table, where each row is keyed
' by Electronic_code. All database work goes through a shared OleDb connection, myConn, and
' connection string, myStrConn, that are defined outside this form; each routine opens the
' connection fresh and closes it when done. On load, the user's Permission row for this form sets
' six flags that gate saving, deleting, printing and report design, and disable the matching
' toolbar buttons. Saving looks up the code and then routes to an insert or an update. A record is
' loaded when the code box loses focus or after the seek dialog returns a code through
' myFormParameterStrA.
Imports System.Data.OleDb
Public Class Frm_electronicpart
    ''' <summary>
    ''' Every permission flag starts as True, so if no Permission row exists for this user and form,
    ''' all actions stay allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True


    Private Sub Frm_electronicpart_KeyDown(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send a Tab to move to the next control, and Up sends Shift+Tab to
        ' move back; the function keys mirror the toolbar buttons.
        Select Case e.KeyCode ' เมื่อกดปุ่ม

            Case Keys.Enter '-------------------Enter เคอร์เซอร์วิ่ง
                SendKeys.SendWait("{Tab}")
            Case Keys.Down '-------------------เปลี่ยน Cell ลง
                SendKeys.SendWait("{Tab}")
            Case Keys.Up '-------------------เปลี่ยน Cell ขึ้น
                SendKeys.SendWait("+{Tab}")
            Case Keys.F2 '-------------------save
                SaveData()
            Case Keys.F3 '-------------------delete
                DeleteData()
            Case Keys.F4 '-------------------clear
                ClearText()
            Case Keys.F5 '-------------------print
                PrintData()
            Case Keys.F6 '-------------------design
                DesignReport()
            Case Keys.F9 '-------------------Exit
                Me.Close()

        End Select
    End Sub
    Private Sub Frm_electronicpart_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Once KeyDown has turned Enter into a Tab, this stops the Enter character itself from
        ' reaching the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    'เมื่อ เปิดหน้ามา 
    Private Sub Frm_electronicpart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are loaded before ClearText so the toolbar state is set before the user
        ' starts typing.
        CleckPermission()
        ClearText()
    End Sub
    ' เป็นการเช็คสิทธิ์ของผู้ใช้
    Private Sub CleckPermission()
        Dim Cm As New OleDbCommand
        Dim RsPs As OleDbDataReader
        Dim CurrentFile As String = Me.Name
        Dim Str As String

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                ' The user code comes from myUserCode and the form name from Me.Name, so the
                ' Permission table has to store the form's design name exactly.
                Str = "Select * From Permission Where Personcode=? "
                Str = Str & "And Formname=?"

                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Parameters.AddWithValue("@Personcode", myUserCode)
                    .Parameters.AddWithValue("@Formname", CurrentFile)
                    RsPs = .ExecuteReader
                End With
                ' Only the first matching Permission row is read, so any further rows for the same
                ' user and form are ignored.
                RsPs.Read()

                If RsPs.HasRows Then
                    mCanopen = CBool(RsPs("Canopen"))
                    mCanadd = CBool(RsPs("Canadd"))
                    mCanedit = CBool(RsPs("Canedit"))
                    mCandelete = CBool(RsPs("Candelete"))
                    mCanprint = CBool(RsPs("Canprint"))
                    mCandesign = CBool(RsPs("Candesign"))
                    ' Save is disabled only when both adding and editing are denied, because a
                    ' single Save action covers both.
                    If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                    If mCandelete = False Then ToolStripDel.Enabled = False
                    If mCanprint = False Then ToolStripPrint.Enabled = False
                    If mCandesign = False Then ToolStripDesign.Enabled = False
                    If mCanopen = False Then myConn.Close()

                End If
            End With
            myConn.Close()

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try

    End Sub


    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Dim Cm As New OleDbCommand
        Dim Rs As OleDbDataReader

        Dim Str As String
        Try

            With myConn
                ' The flag check runs before the connection is touched. If either add or edit is
                ' allowed, control goes on, and AddData or EditData checks its own flag.
                If Not mCanadd And Not mCanedit Then Exit Sub
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                Str = "Select * From Electronic_part " & _
                "Where Electronic_code=? "

                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    ' OleDb binds parameters by position to each ?, not by name, so the names
                    ' given here are only labels.
                    .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                    Rs = .ExecuteReader
                End With
                Rs.Read()
                ' The reader is closed before AddData or EditData runs, because each of them
                ' closes and reopens the same shared connection. After they return, the Finally
                ' block below closes it once more.
                If Not Rs.HasRows Then '------เพิ่ม
                    Rs.Close()
                    AddData()
                Else
                    Rs.Close()
                    EditData()
                End If




            End With
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()

        End Try ' จบส่วนจัดการ Error 



    End Sub

    'เพิ่มข้อมูล
    Private Sub AddData()
        Dim Str As String
        Dim Cm As New OleDbCommand
        Dim myTrans As OleDbTransaction

        ' This check is needed even after SaveData's check. For example, with Canadd False and
        ' Canedit True, a new code passes SaveData and reaches here, then exits without saving or
        ' showing any message.
        If Not mCanadd Then Exit Sub

        If TxtElectronic_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The confirmation prompt appears while SaveData still holds the connection open. That is
        ' harmless only because this routine closes and reopens the connection itself.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                ' The insert runs inside a ReadCommitted transaction, so a failure rolls it back
                ' in the Catch block.
                myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                Str = "Insert Into Electronic_part (Electronic_code,Electronic_part)"
                Str = Str & " Values (?,"

                Str = Str & "?)"
                '==ทำคำสั่ง
                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTrans
                    ' Values are added in the same order as the column list: code first, then part
                    ' text.
                    .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                    .Parameters.AddWithValue("@Electronic_part", TxtElectronic_part.Text)
                    .ExecuteNonQuery()
                End With
                myTrans.Commit() 'ยืนยันการทำรายการ
                ' The fields are cleared after a successful insert only when the shared
                ' myClearText setting is "Y"; otherwise the saved values stay on screen.
                If myClearText = "Y" Then ClearText()
            End With
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback sits in its own Try because myTrans is still Nothing if the failure
                ' happened before BeginTransaction. Errors from the rollback are swallowed so the
                ' original message is the only one shown.
                myTrans.Rollback()
            Catch

            End Try

        Finally
            myConn.Close()

        End Try

    End Sub

    '=============Update ข้อมูล
    Private Sub EditData()
        Dim Str As String
        Dim Cm As New OleDbCommand
        Dim myTrans As OleDbTransaction

        If Not mCanedit Then Exit Sub

        If TxtElectronic_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                Str = "Update Electronic_part Set Electronic_part=? "

                Str = Str & "Where Electronic_code=? "
                '==ทำคำสั่ง
                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTrans
                    ' The part text is added first and the code second, because positional binding
                    ' must follow the SET placeholder and then the WHERE placeholder.
                    .Parameters.AddWithValue("@Electronic_part", TxtElectronic_part.Text)
                    .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                    .ExecuteNonQuery()
                End With
                myTrans.Commit() 'ยืนยันการทำรายการ
                ' This follows the same myClearText rule as AddData after a successful update.
                If myClearText = "Y" Then ClearText()
            End With
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try

        Finally
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Focus returns to the code box so the next entry starts from the key field.
    ''' </summary>
    Private Sub ClearText()
        TxtElectronic_code.Text = ""
        TxtElectronic_part.Text = ""
        TxtElectronic_code.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        Dim Cm As New OleDbCommand
        Dim Rs As OleDbDataReader
        Dim myTrans As OleDbTransaction
        Dim Str As String

        ' Delete has its own permission check, because F3 reaches this routine even when the
        ' toolbar button is disabled.
        If Not mCandelete Then Exit Sub
        '=============เช็คการป้อนรายละเอียด
        If TxtElectronic_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If ' ต้องไม่ลบข้อมูล

        Try
            With myConn '-----------ถ้าต้องการลบข้อมูล
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                Str = "Select * From Electronic_part  " & _
                "Where Electronic_code=? "
                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                    Rs = .ExecuteReader
                End With
                ' An existence check runs first, so deleting an unknown code shows a message
                ' instead of quietly affecting no rows.
                Rs.Read()
                '============ตรวจสอบดูว่ามีข้อมูลไหม
                If Not Rs.HasRows Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Rs.Close()
                    ' The connection is closed here as well as in Finally, which closes it again
                    ' harmlessly on this early exit.
                    myConn.Close()
                    Exit Sub
                End If
                ' The reader must be closed before a transaction and a second command can run on
                ' the same connection.
                Rs.Close()
                '=============ถ้ามีข้อมูลทำการลบข้อมูล
                myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                Str = "Delete From Electronic_part " & _
                "Where Electronic_code=? "
                'คำสั่งลบ
                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTrans
                    ' The same command object held the code parameter from the SELECT. Without
                    ' Clear it would carry two parameters for the single placeholder.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Electronic_code", TxtElectronic_code.Text)
                    .ExecuteNonQuery()
                End With
                myTrans.Commit()
                ' After a successful delete the fields are always cleared, whatever myClearText is
                ' set to.
                ClearText() ' เคลียข้อมูล
            End With
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try

        Finally
            myConn.Close()

        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim frmS As New Frm_seekelectronicpart

        ' The seek dialog opens modally at a fixed position relative to the screen's form layout.
        frmS.Location = New Point(159, 101)
        frmS.ShowDialog(Me)
        ' After the dialog closes, this reads the shared myFormParameterStrA. An empty value makes
        ' ShowElectronicpart return without changes, and a Nothing value raises an error inside
        ' its Try, which ends in the warning message.
        ShowElectronicpart(myFormParameterStrA)

    End Sub

    Private Sub TxtElectronic_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_code.Leave
        ' Leave also fires when Enter is turned into a Tab, so typing an existing code and
        ' pressing Enter loads its record. A later Save then becomes an update.
        If TxtElectronic_code.Text.Length > 0 Then
            ShowElectronicpart(TxtElectronic_code.Text)
        End If
    End Sub

    '====================Show ข้อมูล
    Private Sub ShowElectronicpart(ByVal SeekCode As String)
        Dim Cm As New OleDbCommand
        Dim Rs As OleDbDataReader
        Dim Str As String

        Try

            ' This guard sits inside the Try, so a Nothing SeekCode is reported through the Catch
            ' block rather than crashing the form.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

                Str = "Select * From Electronic_part Where Electronic_code=?"

                With Cm
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Parameters.AddWithValue("@Electronic_code", SeekCode)
                    Rs = .ExecuteReader
                End With
                Rs.Read()
                ' When no row matches, both text boxes are left as they are: the typed code stays,
                ' and the part text keeps whatever it already held.
                If Rs.HasRows Then
                    TxtElectronic_code.Text = Rs("Electronic_code")
                    ' A null Electronic_part value cannot convert to String, so it would land in
                    ' the Catch block and leave the part box unchanged.
                    TxtElectronic_part.Text = Rs("Electronic_part")
                End If
                myConn.Close()

            End With
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try ' จบส่วนจัดการ Error 

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    '---ต้อง Imports System.Data.OleDb
    Private Sub PrintData()
        ' The permission check comes before the report object and the wait cursor are set up, so a
        ' denied user sees nothing happen.
        If Not mCanprint Then Exit Sub
        Dim Report As New Stimulsoft.Report.StiReport
        Dim Str As String
        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()


                Str = "Select * From Electronic_part Order By Electronic_code"
                Dim dsx As New OleDbDataAdapter(Str, myConn)
                Dim ds As New DataSet
                ' The DataSet table is named Electronic_part, and that name is registered with the
                ' report below, so it must match the data source used in the report file.
                dsx.Fill(ds, "Electronic_part")
                ' An empty table stops printing with a warning instead of opening a blank report.
                If ds.Tables("Electronic_part").Rows.Count = 0 Then

                    Cursor.Current = Cursors.Default
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub

                End If

                ' The report layout file is looked up under the shared myReportPath folder.
                Dim rFile As String = myReportPath & "\Rep_Electronicpart.mrt"

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

                Report.Load(rFile)
                ' The report is compiled before the Companyname and Printname variables are set,
                ' so the values go to the compiled report that Show displays.
                Report.Compile()

                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report.RegData(ds)

                Report.Show()
                myConn.Close()

            End With

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset in Finally, so it is restored after the early exit for
            ' empty data and after errors as well.
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()
        If Not mCandesign Then Exit Sub
        Dim Report As New Stimulsoft.Report.StiReport
        Dim Str As String
        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()


                ' Design uses the same query and report file as PrintData. It does not check for
                ' an empty table, does not compile, and sets no variables, so the designer opens
                ' with raw data only.
                Str = "Select * From Electronic_part Order By Electronic_code"
                Dim dsx As New OleDbDataAdapter(Str, myConn)
                Dim ds As New DataSet
                dsx.Fill(ds, "Electronic_part")

                Dim rFile As String = myReportPath & "\Rep_Electronicpart.mrt"

                Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

                Report.Load(rFile)
                Report.RegData(ds)

                ' Design opens the Stimulsoft designer on the loaded layout. The connection is
                ' closed afterwards here and again in Finally.
                Report.Design()
                myConn.Close()

            End With

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' This does the same as F9 in the KeyDown handler.
        Me.Close()
    End Sub

End Class
