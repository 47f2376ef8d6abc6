' Maintains the Appointcode table through a one-record entry form. Typing a code or picking one
' from the seek form loads its description, and save, delete, clear, print and design can be run
' from the toolbar or from function keys. On load, the current user's Permission row for this form
' sets the six m-flags. These flags disable toolbar items, and the save, delete, print and design
' methods check them again, so function keys cannot get past them. Each database method reopens
' the shared myConn from myStrConn, closing it first if it is open, and closes it again when done.
Imports System.Data.OleDb
Public Class Frm_appointcode
    ''' <summary>
    ''' The permission flags start as True, so if no Permission row matches or the lookup throws,
    ''' every action stays allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down move focus forward by sending a Tab keystroke, and Up sends Shift+Tab to move
    ''' back. Other keys map to actions: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
    ''' close.
    ''' </summary>
    Private Sub Frm_appointcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData()
            If e.KeyCode = Keys.F6 Then DesignReport()
            If e.KeyCode = Keys.F9 Then Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled and
    ''' not passed on as well.
    ''' </summary>
    Private Sub Frm_appointcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_appointcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are read before ClearText, so the flags and toolbar state are set before the
        ' user can act.
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads the Permission row matching the current user code and this form's Name. OleDb
    ''' parameters bind by position, so the two AddWithValue calls must stay in the same order as
    ''' the ? placeholders. Only the first matching row is used.
    ''' </summary>
    Private Sub CleckPermission()
        Dim Cmd As OleDbCommand = New OleDbCommand
        Dim Sql As String
        Dim DbRec As OleDbDataReader
        Dim Str As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Permission Where Personcode=? "
            Sql = Sql & "And Formname=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Str)
                DbRec = .ExecuteReader
            End With
            ' Read is called before HasRows. With no matching row, HasRows is False and the field
            ' reads are skipped, leaving the defaults.
            DbRec.Read()
            If DbRec.HasRows = True Then
                mCanopen = DbRec("Canopen")
                mCanadd = DbRec("Canadd")
                mCanedit = DbRec("Canedit")
                mCandelete = DbRec("Candelete")
                mCanprint = DbRec("Canprint")
                mCandesign = DbRec("Candesign")
                ' Save is disabled only when both add and edit are denied, because SaveData can
                ' lead to either.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                ' When open is denied, only the connection is closed here; the form itself stays
                ' open.
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Chooses between insert and update by checking whether the typed code already exists. For
    ''' example, a new code "A01" with no row goes to AddData, and an existing "A01" goes to
    ''' EditData.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' Repeats the toolbar rule, because F2 reaches this method even when the save button
            ' is disabled.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim Cmd As New OleDbCommand
            Dim Sql As String
            Dim DbRec As OleDbDataReader
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Appointcode Where Appointcode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                DbRec = .ExecuteReader
            End With
            ' The reader is closed before branching, because AddData and EditData reopen the same
            ' connection and run their own commands on it.
            DbRec.Read()
            If DbRec.HasRows = False Then
                DbRec.Close()
                Call AddData()
            Else
                DbRec.Close()
                Call EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rejects an empty code and asks for confirmation before opening the connection, so answering
    ''' No touches nothing. The insert runs inside a ReadCommitted transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim DbTran As OleDbTransaction
        If TxtAppointcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            DbTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sql = "Insert Into Appointcode (Appointcode,Appointdes)"
            Sql = Sql & " Values (?,"
            Sql = Sql & "?)"

            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = DbTran
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                .Parameters.AddWithValue("@Appointdes", TxtAppointdes.Text)
                .ExecuteNonQuery()
            End With
            DbTran.Commit()
            ' The form is cleared after a successful insert only when myClearText is "Y".
            ' Otherwise the saved values stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try, so a failure there does not raise a second error out
            ' of the Catch. This includes a DbTran that was never assigned because Open or
            ' BeginTransaction threw.
            Try
                DbTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Only the description is updated; the code is the key in the Where clause. Parameters are
    ''' added description first to match the placeholder order. A code cannot be renamed here,
    ''' because a new code is routed to AddData by SaveData.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim DbTran As OleDbTransaction
        If TxtAppointcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            DbTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sql = "Update Appointcode Set Appointdes=? "
            Sql = Sql & "Where Appointcode=? "

            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = DbTran
                .Parameters.AddWithValue("@Appointdes", TxtAppointdes.Text)
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                .ExecuteNonQuery()
            End With
            DbTran.Commit()
            ' Same clearing rule as after an insert.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                DbTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Empties both boxes and puts focus back in the code box, ready for the next entry.
    ''' </summary>
    Private Sub ClearText()
        TxtAppointcode.Text = ""
        TxtAppointdes.Text = ""
        TxtAppointcode.Focus()
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Confirms the row exists before starting a transaction. An unknown code shows a warning and
    ''' returns without deleting anything.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim DbRec As OleDbDataReader
        Dim DbTran As OleDbTransaction
        If TxtAppointcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Appointcode  Where Appointcode=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                DbRec = .ExecuteReader
            End With
            DbRec.Read()
            If DbRec.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                DbRec.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before BeginTransaction, because an OleDb connection
            ' cannot run another command while a data reader is open on it.
            DbRec.Close()
            DbTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sql = "Delete From Appointcode "
            Sql = Sql & "Where Appointcode=? "

            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = DbTran
                ' Cmd is reused from the existence check, so its earlier parameter is removed.
                ' Without this, the delete would carry two positional parameters.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                .ExecuteNonQuery()
            End With
            DbTran.Commit()
            ' Unlike add and edit, a delete always clears the form, whatever myClearText holds.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                DbTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the seek form modally at a fixed position, then loads whatever code
    ''' myFormParameterStrA holds. An empty value loads nothing, because ShowAppointcode returns on
    ''' empty input.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim f As New Frm_seekappointcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Call ShowAppointcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Leaving the code box with text looks the code up, so an existing code fills in its
    ''' description before the user edits it.
    ''' </summary>
    Private Sub TxtAppointcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAppointcode.Leave
        If TxtAppointcode.Text.Length > 0 Then Call ShowAppointcode(TxtAppointcode.Text)
    End Sub

    ''' <summary>
    ''' Fills both boxes from the row matching SeekCode. If no row matches, both boxes keep their
    ''' current text, so a new code typed by the user is not wiped.
    ''' </summary>
    Private Sub ShowAppointcode(ByVal SeekCode As String)
        Dim Cmd As OleDbCommand = New OleDbCommand
        Dim Sql As String
        Dim DbRec As OleDbDataReader

        Try
            ' Empty input returns before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Appointcode Where Appointcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Appointcode", SeekCode)
                DbRec = .ExecuteReader
            End With
            DbRec.Read()
            If DbRec.HasRows = True Then
                TxtAppointcode.Text = DbRec!Appointcode
                TxtAppointdes.Text = DbRec!Appointdes
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Loads every Appointcode row, sorted by code, into a DataSet table named "Appointcode". It
    ''' stops with a warning when there are no rows. Otherwise it loads the Rep_appointcode.mrt
    ''' template from myReportPath, compiles it, sets the Companyname and Printname variables,
    ''' registers the data and shows the preview.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim MyAdapt As OleDbDataAdapter
        Dim MyDs As DataSet
        Dim Sql As String
        Dim Path As String
        Dim MyReport As New Stimulsoft.Report.StiReport
        Try
            ' The wait cursor covers the fill and report loading. Finally restores the default
            ' cursor on every path, including the empty-table exit.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Appointcode Order By Appointcode"
            MyAdapt = New OleDbDataAdapter(Sql, myConn)
            MyDs = New DataSet
            MyAdapt.Fill(MyDs, "Appointcode")
            If MyDs.Tables("Appointcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            Path = myReportPath & "\Rep_appointcode.mrt"
            MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            MyReport.Load(Path)
            MyReport.Compile()
            ' The variables are assigned through the report's indexer after Compile has run.
            MyReport("Companyname") = myCompanyName
            MyReport("Printname") = myUserName

            MyReport.RegData(MyDs)
            MyReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Uses the same query, table name and template as PrintData but opens the designer instead.
    ''' There is no empty-table check and no Compile, so the designer opens even with zero rows, and
    ''' Companyname and Printname are not set.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim MyAdapt As OleDbDataAdapter
        Dim MyDs As DataSet
        Dim Sql As String
        Dim Path As String
        Dim MyReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Appointcode Order By Appointcode"
            MyAdapt = New OleDbDataAdapter(Sql, myConn)
            MyDs = New DataSet
            MyAdapt.Fill(MyDs, "Appointcode")

            Path = myReportPath & "\Rep_appointcode.mrt"
            MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            MyReport.Load(Path)
            MyReport.RegData(MyDs)
            MyReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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
