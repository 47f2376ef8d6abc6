''' <summary>
''' Maintains the Locationcode table, a list of codes with descriptions, through one code box and
''' one description box, and prints or designs its report. On load the form reads this user's rights
''' for the form from the Permission table into the mCan fields. Those fields default to True and
''' gate both the toolbar buttons and each action method. Saving first looks the code up and then
''' calls AddData for a new code or EditData for an existing one, and deleting also checks that the
''' row exists first. Every database method closes and reopens the shared myConn with myStrConn, so
''' none relies on a connection another left open. Function keys F2 to F6 and F9 mirror the toolbar
''' actions.
''' </summary>
Public Class Frm_locationcode
    ''' <summary>
    ''' Access rights for this form, loaded by CleckPermission. Each starts True, so when the
    ''' Permission table has no row for this user and form, or the lookup fails before the row is
    ''' read, every action stays allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab, so the
    ''' form can be filled from the keyboard. The function keys call the same methods as the toolbar
    ''' buttons, and those methods check permissions themselves.
    ''' </summary>
    Private Sub Frm_locationcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Frm_locationcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into a Tab in KeyDown; marking its character handled keeps
        ' it from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_locationcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are read before ClearText so the toolbar state is set before the user can
        ' act; ClearText then leaves focus in the code box.
        CleckPermission()
        ClearText()
    End Sub

    Private Sub CleckPermission()
        Dim cmd As New OleDb.OleDbCommand
        Dim FormIDName As String = Me.Name
        Dim SQL As String
        Dim DR As OleDb.OleDbDataReader

        Try

            ' The shared connection is closed if another method left it open, then reopened with
            ' the current connection string.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the parameters below must be added in the
            ' order Personcode, then Formname; the names passed are only labels.
            SQL = "Select * From Permission Where Personcode=? "
            SQL = SQL & "And Formname=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                ' Concatenating with an empty string turns a Nothing user code into an empty
                ' string, so the parameter always gets a value.
                .Parameters.AddWithValue("Personcode", "" & myUserCode)
                .Parameters.AddWithValue("Formname", FormIDName)
                DR = .ExecuteReader
            End With

            ' Only the first matching row is used; HasRows tells whether the query returned any
            ' row at all.
            DR.Read()
            If DR.HasRows Then
                mCanopen = DR.Item("Canopen")
                mCanadd = DR.Item("Canadd")
                mCanedit = DR.Item("Canedit")
                mCandelete = DR.Item("Candelete")
                mCanprint = DR.Item("Canprint")
                mCandesign = DR.Item("Candesign")

                ' Save stays enabled if either right is present, because SaveData decides between
                ' add and edit only after looking the code up. For example, Canadd False with
                ' Canedit True keeps Save on, and AddData then returns silently for a new code.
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

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        Dim cmd As New OleDb.OleDbCommand
        Dim DR As OleDb.OleDbDataReader
        Dim SQL As String

        Try
            ' Nothing happens when neither right exists; a single missing right is checked again
            ' inside AddData or EditData.
            If mCanadd = False And mCanedit = False Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL = "Select * From Locationcode Where Locationcode=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Parameters.AddWithValue("Locationcode", TxtLocationcode.Text)
                DR = .ExecuteReader
            End With

            ' The reader is closed before AddData or EditData runs, because each of them closes
            ' and reopens myConn for its own transaction.
            DR.Read()
            If DR.HasRows = False Then
                DR.Close()
                AddData()
            Else
                DR.Close()
                EditData()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' AddData and EditData have already closed the connection by this point, and calling
            ' Close on a closed connection does nothing.
            myConn.Close()
        End Try
    End Sub

    Private Sub AddData()
        Dim cmd As New OleDb.OleDbCommand
        Dim SQL As String
        Dim Tr As OleDb.OleDbTransaction

        ' The right is checked again here because SaveData lets the call through when only the
        ' edit right is held.
        If mCanadd = False Then Exit Sub

        If TxtLocationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The insert runs in a ReadCommitted transaction that is committed only after
            ' ExecuteNonQuery succeeds.
            Tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SQL = "Insert Into Locationcode (Locationcode,Locationdes)"
            SQL = SQL & " Values (?,"
            SQL = SQL & "?)"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = Tr
                ' Values follow the ? order in the statement: code first, then description.
                .Parameters.AddWithValue("Locationcode", TxtLocationcode.Text)
                .Parameters.AddWithValue("Locationdes", TxtLocationdes.Text)
                .ExecuteNonQuery()
            End With

            Tr.Commit()

            ' The global myClearText setting decides whether a successful save empties the form;
            ' any value other than Y leaves the saved values on screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Tr is still Nothing when the failure came before BeginTransaction, for instance
            ' while opening the connection, and it is already committed if ClearText failed. The
            ' inner Try swallows whatever Rollback then raises, so only the first message is
            ' shown.
            Try
                Tr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub EditData()
        Dim cmd As New OleDb.OleDbCommand
        Dim SQL As String
        Dim Tr As OleDb.OleDbTransaction
        ' Same pattern as AddData: the edit right, an empty code and the user's confirmation are
        ' checked before any connection is opened.
        If mCanedit = False Then Exit Sub

        If TxtLocationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The SET value comes before the WHERE key, so the description parameter must be added
            ' before the code parameter. Swapping them would write the code into the description
            ' and match on the description.
            SQL = "Update Locationcode Set Locationdes=? "
            SQL = SQL & "Where Locationcode=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = Tr
                .Parameters.AddWithValue("Locationdes", TxtLocationdes.Text)
                .Parameters.AddWithValue("Locationcode", TxtLocationcode.Text)
                .ExecuteNonQuery()
            End With

            Tr.Commit()

            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Tr.Rollback()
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
    ''' Clearing both boxes and focusing the code box readies the form for a new entry. It runs
    ''' after load, from F4 and the toolbar, after a delete, and after a save when myClearText is Y.
    ''' </summary>
    Private Sub ClearText()
        TxtLocationcode.Text = ""
        TxtLocationdes.Text = ""
        TxtLocationcode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        Dim cmd As New OleDb.OleDbCommand
        Dim SQL As String
        Dim DR As OleDb.OleDbDataReader
        Dim Tr As OleDb.OleDbTransaction

        If mCandelete = False Then Exit Sub

        If TxtLocationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The row is looked up first so that a missing code gets its own warning, instead of a
            ' delete that affects no rows.
            SQL = "Select * From Locationcode  Where Locationcode=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Parameters.AddWithValue("Locationcode", TxtLocationcode.Text)
                DR = .ExecuteReader
            End With

            DR.Read()
            ' This early exit closes the reader and connection itself; the Finally block then
            ' closes the connection again.
            If DR.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                DR.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The connection cannot run the delete while this reader is still open, so it is
            ' closed before the transaction starts.
            DR.Close()

            Tr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SQL = "Delete From Locationcode "
            SQL = SQL & "Where Locationcode=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = Tr
                ' The same command object is reused, so the parameter from the lookup must be
                ' cleared; otherwise the delete would carry two parameters for its one
                ' placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("Locationcode", TxtLocationcode.Text)
                .ExecuteNonQuery()
            End With

            Tr.Commit()

            ' Delete always clears the form, unlike save, which depends on myClearText.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Tr.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The lookup dialog opens modally at a fixed position. After it closes, ShowLocationcode
        ' loads whatever code is in the global myFormParameterStrA, and an empty value loads
        ' nothing.
        Dim frm As New Frm_seeklocationcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowLocationcode(myFormParameterStrA)
    End Sub

    Private Sub TxtLocationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLocationcode.Leave
        ' Leaving the code box with text loads the matching record. When no row matches, both
        ' boxes keep what was typed, which is how a new code is entered before saving.
        If TxtLocationcode.Text.Length > 0 Then
            ShowLocationcode(TxtLocationcode.Text)
        End If
    End Sub

    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim cmd As New OleDb.OleDbCommand
        Dim SQL As String
        Dim DR As OleDb.OleDbDataReader

        Try
            ' An empty code returns before the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL = "Select * From Locationcode Where Locationcode=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Parameters.AddWithValue("Locationcode", SeekCode)
                DR = .ExecuteReader
            End With

            DR.Read()
            ' Only a found row overwrites the boxes, and the code box is rewritten with the code
            ' as stored in the table.
            If DR.HasRows Then
                TxtLocationcode.Text = DR.Item("Locationcode")
                TxtLocationdes.Text = DR.Item("Locationdes")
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
        Dim SQL As String
        Dim Adapter As OleDb.OleDbDataAdapter
        Dim DS As DataSet
        Dim ReportFile As String
        Dim stiReport As New Stimulsoft.Report.StiReport

        If mCanprint = False Then Exit Sub

        Try
            ' The wait cursor is reset in Finally, so every exit path, including the empty-table
            ' exit, restores the default cursor.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL = "Select * From Locationcode Order By Locationcode"
            Adapter = New OleDb.OleDbDataAdapter(SQL, myConn)
            DS = New DataSet()
            ' The table name given to Fill is the name under which RegData exposes the data to the
            ' report.
            Adapter.Fill(DS, "Locationcode")

            If DS.Tables("Locationcode").Rows.Count = 0 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ' The template is read from the folder in the global myReportPath; a missing file
            ' raises an error that the Catch reports.
            ReportFile = myReportPath & "\Rep_Locationcode.mrt"
            stiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            stiReport.Load(ReportFile)
            ' Compile comes before the Item assignments, so the company and user names are set on
            ' the compiled report's variables before Show renders it.
            stiReport.Compile()

            stiReport.Item("Companyname") = myCompanyName
            stiReport.Item("Printname") = myUserName
            stiReport.RegData(DS)
            stiReport.Show()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()
        Dim SQL As String
        Dim Adapter As OleDb.OleDbDataAdapter
        Dim DS As DataSet
        Dim ReportFile As String
        Dim stiReport As New Stimulsoft.Report.StiReport

        If mCandesign = False Then Exit Sub

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SQL = "Select * From Locationcode Order By Locationcode"
            Adapter = New OleDb.OleDbDataAdapter(SQL, myConn)
            DS = New DataSet()
            ' Unlike PrintData, there is no empty-table check and no Compile step. The loaded
            ' template and data go straight to the designer, and no company or user values are
            ' set.
            Adapter.Fill(DS, "Locationcode")

            ReportFile = myReportPath & "\Rep_Locationcode.mrt"
            stiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            stiReport.Load(ReportFile)
            stiReport.RegData(DS)
            stiReport.Design()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
