Imports System.Data.OleDb
Public Class Frm_accessorycode
    ' ประกาศตัวแปรสำหรับตรวจสอบสิทธิ์การใช้งาน
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down are turned into Tab and Up into Shift+Tab, so the user can move through the
    ''' fields from the keyboard. The function keys repeat the toolbar: F2 saves, F3 deletes, F4
    ''' clears, F5 prints, F6 designs and F9 closes. Each of those methods checks its own permission
    ''' flag.
    ''' </summary>
    Private Sub Frm_accessorycode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' เมื่อกดปุ่ม Enter หรือลูกศรลง ให้เลื่อนไปช่องต่อไป สำหรับปุ่ม ลูกศรขึ้น ให้เลี่อนกลับไปช่องก่อนหน้า
        If e.KeyCode = Keys.Enter Then
            ' SendWait waits until the simulated Tab has been processed before the shortcut checks
            ' below run.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        ' จัดการการกดปุ่มลัด
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()

    End Sub

    Private Sub Frm_accessorycode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ป้องกันเสียง DING เวลากดปุ่ม Enter
        If Asc(e.KeyChar) = Keys.Enter Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Permissions are read before ClearText, so the toolbar buttons are disabled before the user
    ''' starts typing. ClearText then leaves focus in the code box.
    ''' </summary>
    Private Sub Frm_accessorycode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        Call CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's Name, copies its six
    ''' flags into the fields, and disables the toolbar buttons the user may not use. Save is
    ''' disabled only when both add and edit are denied, because SaveData can lead to either.
    ''' </summary>
    Private Sub CleckPermission()
        ' * ตรวจสอบสิทธิ์
        Dim sql As String = ""
        Dim mForm As String = Me.Name
        Dim Cmd As New OleDbCommand
        Dim MyReader As OleDbDataReader
        Try
            ' เปิดฐานข้อมูล
            With myConn
                ' The shared connection is closed first because its ConnectionString can be
                ' changed only while it is closed. Every database method in this class repeats
                ' this close-and-reopen step.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OLE DB binds ? placeholders by position, so the parameter names below do not matter.
            ' The order of the AddWithValue calls must match the order of the ? marks.
            sql = "Select * From Permission Where Personcode=? "
            sql = sql & "And Formname=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mForm)
                MyReader = .ExecuteReader
            End With
            ' Read moves to the first returned row so the column reads below work, and HasRows
            ' tells whether any row came back. Only the first matching row is used.
            MyReader.Read()
            If MyReader.HasRows Then
                mCanopen = CBool(MyReader("Canopen"))
                mCanadd = CBool(MyReader("Canadd"))
                mCanedit = CBool(MyReader("Canedit"))
                mCandelete = CBool(MyReader("Candelete"))
                mCanprint = CBool(MyReader("Canprint"))
                mCandesign = CBool(MyReader("Candesign"))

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

                ' A denied open right closes the connection at this point, but the form stays
                ' open. No other method in this class checks mCanopen.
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

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between insert and update by checking whether the typed code already exists. No row
    ''' leads to AddData, and a row leads to EditData. Each of those reopens the shared connection
    ''' itself, and the Finally here closes whatever state they leave.
    ''' </summary>
    Private Sub SaveData()
        Dim sql As String = ""
        Dim Cmd As OleDbCommand
        Dim MyReader As OleDbDataReader
        ' ตรวจสอบการบันทึก เพิ่ม หรือ แก้ไข ข้อมูล
        Try

            ' Returns without a message when neither add nor edit is allowed. A user with only one
            ' of the two rights passes this check and is stopped inside AddData or EditData
            ' instead.
            If mCanadd = False And mCanedit = False Then Return
            ' ตรวจสอบก่อนว่าจะทำการเพิ่ม หรือแก้ไข ข้อมูล
            Cmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Accessorycode Where Accscode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Accscode", TxtAccscode.Text)
                MyReader = .ExecuteReader
            End With
            ' For example, code A01 not yet in the table gives HasRows False, so the record is
            ' inserted; A01 already present takes the update path. The reader is closed before
            ' branching because the next method reuses the same connection object.
            MyReader.Read()
            If MyReader.HasRows = False Then
                MyReader.Close()
                AddData()
            Else
                MyReader.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new row from the three text boxes inside a transaction. Before that it checks the
    ''' add right, a non-empty code and a Yes answer to the confirmation. The count goes in as the
    ''' text box string.
    ''' </summary>
    Private Sub AddData()
        Dim sql As String = ""
        Dim Cmd As OleDbCommand
        ' MyTrans starts as Nothing, so the Catch can attempt a rollback even when the failure
        ' happened before BeginTransaction. The error that rollback then raises is swallowed by
        ' the inner empty Catch.
        Dim MyTrans As OleDbTransaction = Nothing
        ' เพิ่มข้อมูลใหม่
        If mCanadd = False Then Return
        Cmd = New OleDbCommand

        If TxtAccscode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The placeholders are in the order Accscode, Accsdes, Accscount, which matches the
            ' AddWithValue order below.
            sql = "Insert Into Accessorycode (Accscode,Accsdes,Accscount)"
            sql = sql & " Values (?,"
            sql = sql & "?,"
            sql = sql & "?)"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = MyTrans
                .Parameters.AddWithValue("@Accscode", TxtAccscode.Text)
                .Parameters.AddWithValue("@Accsdes", TxtAccsdes.Text)
                .Parameters.AddWithValue("@Accscount", TxtAccscount.Text)
                .ExecuteNonQuery()
            End With
            MyTrans.Commit()
            ' myClearText comes from outside this class. Only the value "Y" empties the form after
            ' a successful insert.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the description and count for the typed code inside a transaction, after checking
    ''' the edit right, a non-empty code and confirmation. If no row has that code, the update
    ''' changes nothing and no message is shown.
    ''' </summary>
    Private Sub EditData()
        Dim sql As String = ""
        Dim Cmd As OleDbCommand
        Dim MyTrans As OleDbTransaction = Nothing
        ' แก้ไขข้อมูล จาก รหัสที่บอก

        If mCanedit = False Then Return
        Cmd = New OleDbCommand

        If TxtAccscode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The code parameter is added last because its ? comes last in the statement.
            ' Reordering the AddWithValue calls would bind the values to the wrong columns.
            sql = "Update Accessorycode Set Accsdes=?,"
            sql = sql & " Accscount=? "
            sql = sql & "Where Accscode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = MyTrans
                .Parameters.AddWithValue("@Accsdes", TxtAccsdes.Text)
                .Parameters.AddWithValue("@Accscount", TxtAccscount.Text)
                .Parameters.AddWithValue("@Accscode", TxtAccscode.Text)
                .ExecuteNonQuery()
            End With
            MyTrans.Commit()
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                MyTrans.Rollback()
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
    ''' Clears the three fields and puts focus back in the code box, ready for the next lookup or
    ''' entry. It runs on load, on F4, after every delete, and after a save when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()
        ' เคลียร์ข้อความในฟอร์ม
        TxtAccscode.Text = ""
        TxtAccsdes.Text = ""
        TxtAccscount.Text = ""
        TxtAccscode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the typed code after checking the delete right, a non-empty code,
    ''' confirmation, and that the row exists. The existence check runs before the transaction
    ''' starts; only the delete itself is inside it.
    ''' </summary>
    Private Sub DeleteData()
        Dim sql As String = ""
        Dim Cmd As OleDbCommand
        Dim MyReader As OleDbDataReader
        Dim MyTrans As OleDbTransaction = Nothing
        ' ลบข้อมูล จาก รหัสที่บอก
        If mCandelete = False Then Return
        Cmd = New OleDbCommand

        If TxtAccscode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Accessorycode " _
                    & " Where Accscode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Accscode", TxtAccscode.Text)
                MyReader = .ExecuteReader
            End With
            ' When no row matches, the method reports it and returns early. The Finally still runs
            ' and closes the connection a second time.
            MyReader.Read()
            If MyReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MyReader.Close()
                myConn.Close()
                Return
            Else
                MyReader.Close()
            End If

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            sql = "Delete From Accessorycode "
            sql = sql & "Where Accscode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = MyTrans
                ' The same command object was used for the existence query, so its earlier
                ' parameter is cleared first. Without this the delete would carry two parameters
                ' for its one placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Accscode", TxtAccscode.Text)
                .ExecuteNonQuery()
            End With

            MyTrans.Commit()

            ' Unlike add and edit, a successful delete clears the form whatever myClearText holds.
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the search dialog modally, then loads the code that sits in the shared
    ''' myFormParameterStrA once the dialog closes. ShowAccessorycode returns at once if that string
    ''' is empty.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim MyForm As New Frm_seekaccessorycode
        MyForm.Location = New Point(159, 101)
        MyForm.ShowDialog(Me)
        Call ShowAccessorycode(myFormParameterStrA)
    End Sub

    ' ค้นหาข้อมูล และ แสดงลงบนฟอร์ม
    Private Sub TxtAccscode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccscode.Leave
        ' Leaving the code box with any text in it starts a lookup. Typing an existing code
        ' therefore fills the other two fields before the user reaches them.
        If TxtAccscode.Text.Length > 0 Then Call ShowAccessorycode(TxtAccscode.Text)
    End Sub

    ''' <summary>
    ''' Fills the form from the row whose code equals SeekCode. If no row matches, the text boxes
    ''' keep what they already hold, so a new code can be typed and later saved as an insert.
    ''' </summary>
    Private Sub ShowAccessorycode(ByVal SeekCode As String)
        Dim sql As String = ""
        Dim Cmd As New OleDbCommand
        Dim MyReader As OleDbDataReader
        Try

            If SeekCode.Length = 0 Then Return

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Accessorycode Where Accscode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Accscode", SeekCode)
                MyReader = .ExecuteReader
            End With
            MyReader.Read()
            If MyReader.HasRows Then
                ' Each column value is converted to String implicitly when it is assigned to a
                ' text box.
                TxtAccscode.Text = MyReader("Accscode")
                TxtAccsdes.Text = MyReader("Accsdes")
                TxtAccscount.Text = MyReader("Accscount")
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Loads every Accessorycode row, ordered by code, into a DataSet table named Accessorycode. It
    ''' then loads and compiles the Stimulsoft template, sets the company and user name variables,
    ''' registers the data and shows the preview. An empty table stops with a message instead of
    ''' opening the report.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Return
        Dim ReportName As String
        Dim Adapter As OleDbDataAdapter
        Dim DataSetReport As DataSet
        Dim sql As String
        Dim Report As New Stimulsoft.Report.StiReport

        Try
            ' The wait cursor covers the data fill and the compile. The Finally restores it on
            ' every exit path, including the early return for an empty table.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Accessorycode Order By Accscode"
            Adapter = New OleDbDataAdapter(sql, myConn)
            DataSetReport = New DataSet
            Adapter.Fill(DataSetReport, "Accessorycode")

            If DataSetReport.Tables("Accessorycode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close() : Return
            End If
            ' myReportPath is treated as a folder, and the template file name is joined to it with
            ' a backslash.
            ReportName = myReportPath & "\Rep_Accessorycode.mrt"

            With Report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(ReportName)
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .RegData(DataSetReport)
                .Show()
            End With
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer with the current data registered. Unlike
    ''' PrintData, it does not stop on an empty table and does not compile the report or set the
    ''' company and user variables.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Return
        Dim ReportName As String
        Dim Adapter As OleDbDataAdapter
        Dim DataSetReport As DataSet
        Dim sql As String
        Dim Report As New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Accessorycode Order By Accscode"
            Adapter = New OleDbDataAdapter(sql, myConn)
            DataSetReport = New DataSet
            Adapter.Fill(DataSetReport, "Accessorycode")

            ReportName = myReportPath & "\Rep_Accessorycode.mrt"

            With Report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(ReportName)
                .RegData(DataSetReport)
                .Design()
            End With
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, the same as F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
