' Maintains the Landzone table, a code with a description, through one WinForms form. Typing a
' code or picking one in the lookup form loads its row. Saving inserts or updates depending on
' whether the code already exists, and deleting first confirms that the row is there. Each
' database step reopens the shared connection myConn from myStrConn, runs parameterized OleDb
' commands and closes it again, so no open connection carries between calls. Permission flags read
' on load disable toolbar items and are checked again inside each action, so keyboard shortcuts
' follow the same rules; printing and designing feed the whole table to a Stimulsoft template.
Imports System.Data.OleDb
Imports System.Data
Imports System.Object
Imports System.Math
Imports System.Convert
Public Class Frm_landzone

    ''' <summary>
    ''' Every flag starts True, so if the Permission table has no row for this user and form, all
    ''' actions stay allowed. CleckPermission overwrites these flags on load.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

#Region "  Set KeyDown  "
    ''' <summary>
    ''' Shortcuts mirror the toolbar: Enter and Down move focus forward by sending Tab, Up sends
    ''' Shift+Tab, and F2, F3, F4, F5 and F6 save, delete, clear, print and design, with F9 closing
    ''' the form. Save, delete, print and design still check their permission flags inside the
    ''' called method. Keys typed in child controls reach this handler only when the form's
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub Frm_landzone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_landzone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so marking it handled keeps the carriage
        ' return from also reaching the focused control as a typed character.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Permissions are applied before ClearText, so when the form first shows empty with focus in
    ''' the code box, the toolbar already reflects what the user may do.
    ''' </summary>
    Private Sub Frm_landzone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user (myUserCode) and this form's Name. When a row
    ''' exists, its six columns replace the default flags and the matching toolbar items are
    ''' disabled. With no row, the True defaults remain; on any error the message is shown and the
    ''' defaults are also kept.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myComm As New OleDbCommand
        Dim myChkForm As String = Me.Name
        Dim myAs As String
        Dim myDr As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myAs = "Select * From Permission Where Personcode=? "
            myAs = myAs & "And Formname=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                ' OleDb binds ? placeholders by position, so these two values must be added in the
                ' same order as they appear in the SQL.
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", myChkForm)
                myDr = .ExecuteReader
            End With
            ' Read moves to the first row and HasRows tells whether any matched; if several rows
            ' match, only the first is used.
            myDr.Read()
            If myDr.HasRows Then
                mCanopen = myDr("Canopen")
                mCanadd = myDr("Canadd")
                mCanedit = myDr("Canedit")
                mCandelete = myDr("Candelete")
                mCanprint = myDr("Canprint")
                mCandesign = myDr("Candesign")
                ' Save is disabled only when both add and edit are denied, because SaveData can
                ' route to either one.
                If mCanadd = False And mCanedit = False Then Me.ToolStripSave.Enabled = False
                If mCandelete = False Then Me.ToolStripDel.Enabled = False
                If mCanprint = False Then Me.ToolStripPrint.Enabled = False
                If mCandesign = False Then Me.ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub


    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Decides between insert and update by looking up the entered code. For example, a code not
    ''' yet in the table goes to AddData, while an existing code goes to EditData, which changes
    ''' only its description. The method returns at once when both add and edit are denied. If only
    ''' one is allowed, the other route returns silently inside AddData or EditData.
    ''' </summary>
    Private Sub SaveData()
        Dim myDrChk As OleDbDataReader
        Dim myComm As OleDbCommand
        Dim myAs As String
        Try
            If mCanadd = False And mCanedit = False Then Exit Sub
            myComm = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myAs = "Select * From Landzone Where Landzone=? "
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Parameters.AddWithValue("?", Me.TxtLandzone.Text)
                myDrChk = .ExecuteReader
            End With
            myDrChk.Read()
            If Not myDrChk.HasRows Then
                ' The reader is closed before branching because AddData and EditData each close
                ' and reopen myConn themselves.
                myDrChk.Close()
                AddData()
            Else
                myDrChk.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rejects an empty code with a warning and asks for a Yes/No confirmation before any database
    ''' work. It then inserts the code and description inside a ReadCommitted transaction. The
    ''' fields are cleared afterwards only when the shared setting myClearText is "Y"; otherwise
    ''' they stay on screen. On error the message is shown and a rollback is attempted, with any
    ''' error from the rollback itself ignored.
    ''' </summary>
    Private Sub AddData()
        Dim myComm As OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim myAs As String
        If mCanadd = False Then Exit Sub
        myComm = New OleDbCommand
        If Me.TxtLandzone.Text.Length = 0 Then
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
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myAs = "Insert Into Landzone (Landzone,Landdes)"
            myAs = myAs & " Values (?,"
            myAs = myAs & "?)"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("?", Me.TxtLandzone.Text)
                .Parameters.AddWithValue("?", Me.TxtLanddes.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch exc As Exception
            End Try

        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates only Landdes for the row keyed by the entered code, so the code itself cannot be
    ''' changed here. Parameters go in description first, then code, to match the ? order in the
    ''' SQL. The empty-code check, confirmation, transaction, myClearText handling and error path
    ''' work the same as in AddData.
    ''' </summary>
    Private Sub EditData()
        Dim myComm As OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim myAs As String
        If mCanedit = False Then Exit Sub
        myComm = New OleDbCommand
        If Me.TxtLandzone.Text.Length = 0 Then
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
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myAs = "Update Landzone Set Landdes=? "
            myAs = myAs & "Where Landzone=? "
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("?", Me.TxtLanddes.Text)
                .Parameters.AddWithValue("?", Me.TxtLandzone.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch exc As Exception
            End Try

        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Empties both fields and returns focus to the code box for the next entry. It runs on load,
    ''' after every delete and, depending on myClearText, after a save.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtLandzone.Text = ""
        Me.TxtLanddes.Text = ""
        Me.TxtLandzone.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the entered code after an empty-code check and a confirmation. It first
    ''' looks the row up, so a missing code gives a warning instead of a delete that affects
    ''' nothing. The fields are cleared after a successful delete regardless of myClearText.
    ''' </summary>
    Private Sub DeleteData()
        Dim myComm As OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim myAs As String
        Dim myDr As OleDbDataReader
        If mCandelete = False Then Exit Sub
        myComm = New OleDbCommand
        If Me.TxtLandzone.Text.Length = 0 Then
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
            myAs = "Select * From Landzone  Where Landzone=? "
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Parameters.AddWithValue("?", Me.TxtLandzone.Text)
                myDr = .ExecuteReader()
            End With
            myDr.Read()
            If Not myDr.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myDr.Close()
                myConn.Close()
                Exit Sub
            Else
                ' The reader must be closed before the transaction and delete run on the same
                ' connection, because an open reader blocks further commands on it.
                myDr.Close()
            End If
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myAs = "Delete From Landzone "
            myAs = myAs & "Where Landzone=? "
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Transaction = myTrans
                ' The same command object ran the lookup with one parameter already added. Without
                ' Clear, the delete would carry two values for its single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtLandzone.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch exc As Exception
            End Try

        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the lookup form modally. After it closes, the row for the code held in the shared
    ''' value myFormParameterStrA is loaded; if that value is empty, ShowLandzone does nothing.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim frm As New Frm_seeklandzone
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowLandzone(myFormParameterStrA)
    End Sub

    Private Sub TxtLandzone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLandzone.Leave
        ' Tabbing away from a non-empty code fills in the description when the code exists. An
        ' unknown code leaves both boxes as they are, so the user can go on to enter a new row.
        If Me.TxtLandzone.Text.Length > 0 Then Call ShowLandzone(Me.TxtLandzone.Text)
    End Sub

    ''' <summary>
    ''' Copies Landzone and Landdes from the first row matching SeekCode into the text boxes; with
    ''' no match, neither box changes. An empty SeekCode returns before the connection is touched.
    ''' </summary>
    Private Sub ShowLandzone(ByVal SeekCode As String)
        Dim myComm As New OleDbCommand
        Dim myAs As String
        Dim myDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myAs = "Select * From Landzone Where Landzone=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = myAs
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                Me.TxtLandzone.Text = myDr("Landzone")
                Me.TxtLanddes.Text = myDr("Landdes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Loads the whole Landzone table, ordered by code, into a DataSet table named Landzone and
    ''' registers it with the report under that name. It then loads and compiles Rep_Landzone.mrt
    ''' from myReportPath, sets Companyname and Printname, and shows the preview. An empty table
    ''' gives a warning and no report. The Finally block restores the default cursor and closes the
    ''' connection on every path.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim report As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myAs As String = "Select * From Landzone Order By Landzone"
            Dim myAdapter As New OleDbDataAdapter(myAs, myConn)
            Dim myDs As DataSet = New DataSet
            myAdapter.Fill(myDs, "Landzone")
            If myDs.Tables("Landzone").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            Dim myRepName As String = myReportPath & "\Rep_Landzone.mrt"
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(myRepName)
            report.Compile()
            report.Item("Companyname") = myCompanyName
            report.Item("Printname") = myUserName

            report.RegData(myDs)
            report.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer with the current rows registered, so
    ''' fields can be laid out against real data. Unlike PrintData, it does not compile the report,
    ''' set the company and printer values, or stop on an empty table.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim report As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myAs As String = "Select * From Landzone Order By Landzone"
            Dim myAdapter As New OleDbDataAdapter(myAs, myConn)
            Dim myDs As DataSet = New DataSet
            myAdapter.Fill(myDs, "Landzone")

            Dim myRepName As String = myReportPath & "\Rep_Landzone.mrt"
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(myRepName)
            report.RegData(myDs)
            report.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving, the same as pressing F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
