' Maintains the Other_part table through a single-record entry form with a code box and a
' description box. Records are looked up by code, and saving inserts or updates depending on
' whether the code already exists. Permission flags are loaded once at form load from the
' Permission table. They gate every save, delete, print and design action and disable the matching
' toolbar buttons. Each database routine closes the shared myConn, sets myStrConn on it, reopens
' it for its own work and closes it again, so no routine relies on another leaving it open.
' Reports come from a Stimulsoft template under myReportPath, filled with the whole table ordered
' by code.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_otherpart
    ''' <summary>
    ''' The permission flags start as True. If the Permission table has no row for this user and
    ''' form, every action stays allowed. CleckPermission overwrites the flags when a row exists.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. F2 to F6
    ''' run the same routines as the toolbar buttons, and F9 closes the form.
    ''' </summary>
    Private Sub Frm_otherpart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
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

    Private Sub Frm_otherpart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter has already become a Tab in KeyDown. Marking its character handled here stops the
        ' focused control from also processing it as typed input.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_otherpart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are read before the fields are cleared, so the flags and disabled buttons
        ' are in place before any shortcut key can reach a data routine.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub CleckPermission()
        Dim SqlPm As New OleDbCommand
        Dim SqlStr As String
        Dim Dr As OleDbDataReader
        Dim FormName As String = Me.Name
        Try
            With myConn
                ' Any open state left by another routine is closed first, so the connection string
                ' can be reassigned and the connection opened fresh.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The row is matched on both the logged-in user code and this form's Name, so each
            ' user has a separate permission row per form. OleDb binds the ? markers by position,
            ' so the two parameters below must stay in this order.
            SqlStr = "Select * From Permission Where Personcode=? "
            SqlStr = SqlStr & "And Formname=?"
            With SqlPm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", FormName)
                Dr = .ExecuteReader
            End With
            ' Read moves to the first row. HasRows is True only when a matching row exists, and
            ' only the first such row is used.
            Dr.Read()
            If Dr.HasRows Then
                ' Each column is converted to Boolean on assignment. A null in one of them raises
                ' an exception that lands in the Catch, leaving the flags already assigned and the
                ' rest at True.
                mCanopen = Dr("Canopen")
                mCanadd = Dr("Canadd")
                mCanedit = Dr("Canedit")
                mCandelete = Dr("Candelete")
                mCanprint = Dr("Canprint")
                mCandesign = Dr("Candesign")
                ' Save is disabled only when adding and editing are both forbidden, since SaveData
                ' can route to either.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any error the message is shown and the connection closed, and the flags keep
            ' whatever values they held at that point.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' SaveData looks up the typed code and calls AddData when no row has it and EditData when one
    ''' does. For example, if code A01 is stored, F2 updates its description, while a new code B02
    ''' is inserted.
    ''' </summary>
    Private Sub SaveData()
        Dim SqlCm As OleDbCommand
        Dim SqlStr As String
        Dim Dr As OleDbDataReader
        Try
            If mCanadd = False And mCanedit = False Then Exit Sub
            SqlCm = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlStr = "Select * From Other_part Where Other_code=? "
            With SqlCm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtOther_code.Text)
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Not Dr.HasRows Then
                ' The reader is closed before branching because AddData and EditData close and
                ' reopen the same shared connection.
                Dr.Close()
                AddData()
            Else
                Dr.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub AddData()
        Dim SqlStr As String
        Dim SqlCm As OleDbCommand
        Dim Mytrans As OleDbTransaction

        ' Adding is checked again here because SaveData only stops when both add and edit are
        ' forbidden. A user with edit rights but no add rights reaches this point with a new code
        ' and returns silently.
        If mCanadd = False Then Exit Sub
        SqlCm = New OleDbCommand
        ' An empty code is refused before any confirmation is asked. The description may be empty.
        If TxtOther_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The insert runs inside a ReadCommitted transaction that is committed only after
            ' ExecuteNonQuery succeeds. Any failure goes to the Catch, which rolls it back.
            Mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SqlStr = "Insert Into Other_part (Other_code,Other_part)"
            SqlStr = SqlStr & " Values (?,"
            SqlStr = SqlStr & "?)"
            With SqlCm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = Mytrans
                .Parameters.AddWithValue("?", TxtOther_code.Text)
                .Parameters.AddWithValue("?", TxtOther_part.Text)
                .ExecuteNonQuery()
            End With
            Mytrans.Commit()
            ' The form is cleared after a successful save only when the shared setting myClearText
            ' is "Y". Otherwise the saved values stay on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failing Rollback is swallowed so the user sees only the message for the original
            ' error.
            Try
                Mytrans.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        Dim SqlStr As String
        Dim SqlCm As OleDbCommand
        Dim Mytrans As OleDbTransaction

        If mCanedit = False Then Exit Sub
        SqlCm = New OleDbCommand
        If TxtOther_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Editing asks its own confirmation. Answering No leaves both the record and the form
        ' unchanged.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SqlStr = "Update Other_part Set Other_part=? "
            SqlStr = SqlStr & "Where Other_code=? "
            With SqlCm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = Mytrans
                ' OleDb binds ? markers by position, so the description must come first to fill
                ' Set and the code second to fill Where. That is the reverse of the order in
                ' AddData.
                .Parameters.AddWithValue("?", TxtOther_part.Text)
                .Parameters.AddWithValue("?", TxtOther_code.Text)
                .ExecuteNonQuery()
            End With
            Mytrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Mytrans.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtOther_code.Text = ""
        TxtOther_part.Text = ""
        TxtOther_code.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim SqlStr As String
        Dim SqlCm As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim Mytrans As OleDbTransaction

        If mCandelete = False Then Exit Sub
        SqlCm = New OleDbCommand
        If TxtOther_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The code is looked up first, so a missing record gets its own message instead of a
            ' delete that affects no rows.
            SqlStr = "Select * From Other_part  Where Other_code=? "
            With SqlCm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtOther_code.Text)
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Not Dr.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Dr.Close()
                myConn.Close()
                Exit Sub
            End If
            Dr.Close()
            Mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SqlStr = "Delete From Other_part "
            SqlStr = SqlStr & "Where Other_code=? "
            With SqlCm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = Mytrans
                ' SqlCm still carries the code parameter from the lookup. Clearing it gives the
                ' Delete exactly one positional parameter.
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtOther_code.Text)
                .ExecuteNonQuery()
            End With
            Mytrans.Commit()
            ' Unlike add and edit, a successful delete always clears the form, whatever
            ' myClearText holds.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Mytrans.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The search dialog is modal at a fixed screen position, so ShowOtherpart runs only after
        ' it closes. It uses the value left in the shared myFormParameterStrA, and an empty value
        ' makes ShowOtherpart return without querying.
        Dim FsF As New Frm_seekotherpart
        FsF.Location = New Point(159, 101)
        FsF.ShowDialog(Me)
        ShowOtherpart(myFormParameterStrA)
    End Sub

    Private Sub TxtOther_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_code.Leave
        ' Leaving the code box loads the matching record, so a following save sees an existing
        ' code and updates it.
        If TxtOther_code.Text.Length > 0 Then
            ShowOtherpart(TxtOther_code.Text)
        End If
    End Sub

    Private Sub ShowOtherpart(ByVal SeekCode As String)
        Dim SqlPm As New OleDbCommand
        Dim SqlStr As String
        Dim Dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlStr = "Select * From Other_part Where Other_code=?"
            With SqlPm
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                Dr = .ExecuteReader
            End With
            Dr.Read()
            ' When no row matches, both boxes keep what the user typed, so a new code can be
            ' entered and then saved as an insert.
            If Dr.HasRows Then
                TxtOther_code.Text = Dr("Other_code")
                TxtOther_part.Text = Dr("Other_part")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    Private Sub PrintData()
        Dim SqlStr As String
        Dim MyAp As OleDb.OleDbDataAdapter
        Dim MyDs As DataSet
        Dim ReportFile As String
        Dim MyReport As StiReport


        If mCanprint = False Then Exit Sub
        MyReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The report always lists the whole table sorted by code, whatever is shown on the
            ' form.
            SqlStr = "Select * From Other_part Order By Other_code"
            MyAp = New OleDbDataAdapter(SqlStr, myConn)
            MyDs = New DataSet
            MyAp.Fill(MyDs, "Other_part")

            ' An empty table stops printing with a message before the template is loaded.
            If MyDs.Tables("Other_part").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ReportFile = myReportPath + "\Rep_Otherpart.mrt"
            MyReport.ScriptLanguage = StiReportLanguageType.Vb
            MyReport.Load(ReportFile)
            ' The template is compiled before the Companyname and Printname variables are set on
            ' it. The data it receives is the DataSet whose table Fill named Other_part.
            MyReport.Compile()
            MyReport("Companyname") = myCompanyName
            MyReport("Printname") = myUserName
            MyReport.RegData(MyDs)
            MyReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor set at the start is restored here on every path, including errors
            ' and the empty-table exit.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    Private Sub DesignReport()
        Dim SqlStr As String
        Dim MyAp As OleDb.OleDbDataAdapter
        Dim MyDs As DataSet
        Dim ReportFile As String
        Dim MyReport As StiReport

        If mCandesign = False Then Exit Sub
        MyReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlStr = "Select * From Other_part Order By Other_code"
            MyAp = New OleDbDataAdapter(SqlStr, myConn)
            MyDs = New DataSet
            ' Unlike PrintData, there is no empty-table check and no Compile step. The loaded
            ' template and the registered data go straight into the designer.
            MyAp.Fill(MyDs, "Other_part")

            ReportFile = myReportPath + "\Rep_Otherpart.mrt"
            MyReport.ScriptLanguage = StiReportLanguageType.Vb
            MyReport.Load(ReportFile)
            MyReport.RegData(MyDs)
            MyReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This does the same as the F9 shortcut.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
