Imports System.Data.OleDb

''' <summary>
''' Edits one row of the Personcode table at a time, keyed by the text in TxtPersoncode. Each action
''' is gated by the permission flags below, and every database step closes and reopens the shared
''' myConn.
''' </summary>
Public Class Frm_personcode
    ''' <summary>
    ''' Each flag starts True and is overwritten only when a Permission row exists for this user and
    ''' form, so a user with no row gets every action.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' This handler runs at form level, so these keys only arrive here while a child control has
    ''' focus if the form's KeyPreview is on. The F-keys call the same methods as the toolbar
    ''' buttons, which is why each of those methods checks its own flag rather than relying on a
    ''' disabled button.
    ''' </summary>
    Private Sub Frm_personcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait sends a Tab to the focused control and waits until it is processed, so
            ' Enter and Down both move to the next control in tab order.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The leading "+" is the SendKeys code for Shift, so Up moves back one control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 goes through SaveData, which picks an insert or an update. A disabled Save button
            ' does not stop this key; the flag check inside SaveData does.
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
    Private Sub Frm_personcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the character handled keeps it from
        ' also reaching the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub Frm_personcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' The flags are read before the form is used, so every later action sees this user's
        ' rights.
        Call CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Looks up the Permission row for the logged-in user code and this form's Name, then copies
    ''' its columns into the flags. With no row, the True defaults stay. On an error, a message is
    ''' shown and any flags not yet assigned keep their defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myReader As OleDbDataReader
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Dim myFormname As String
        myFormname = Me.Name
        Try
            With myConn
                ' ConnectionString cannot be changed while the connection is open, and myConn is
                ' shared, so it is closed first and then reopened with myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb ignores parameter names and binds "?" markers by position. The two
            ' AddWithValue calls must therefore stay in the same order as the markers.
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' Concatenating with "" turns a Nothing user code into an empty string, so the
                ' query still runs and simply finds no row.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormname)
                myReader = .ExecuteReader()
            End With
            ' Read moves to the first row. If the user has several rows for this form, only the
            ' first one counts.
            myReader.Read()
            If myReader.HasRows Then
                ' Each column is converted to Boolean implicitly. A null value throws here and
                ' sends control to the Catch, with the earlier flags already overwritten.
                mCanopen = myReader("Canopen")
                mCanadd = myReader("Canadd")
                mCanedit = myReader("Canedit")
                mCandelete = myReader("Candelete")
                mCanprint = myReader("Canprint")
                mCandesign = myReader("Candesign")
                ' Save is disabled only when both rights are missing, because SaveData can lead to
                ' either an insert or an update.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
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
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

#Region "Save"
    ''' <summary>
    ''' Chooses between insert and update by checking whether the typed code already exists. A code
    ''' with no row goes to AddData and an existing one to EditData. An empty box normally finds no
    ''' row, so it reaches AddData, which rejects it with a message.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' With only one of the two rights this check passes, and the chosen method then exits
            ' quietly if its own flag is False. For example, an existing code with mCanedit False
            ' saves nothing and shows nothing.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim mySql As String
            Dim myCmd As New OleDbCommand
            Dim myReader As OleDbDataReader
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Personcode Where Personcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                myReader = .ExecuteReader()
            End With
            ' The reader is closed before AddData or EditData run, since both close and reopen the
            ' same myConn.
            myReader.Read()
            If myReader.HasRows = False Then
                myReader.Close()
                AddData()
            Else
                myReader.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' AddData and EditData already close the connection, so closing again here does
            ' nothing more. It still covers the path where the lookup itself failed.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a new person row inside a transaction, but only after checking the add right, a
    ''' non-empty code and a Yes to the confirmation.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Answering No leaves both the form and the table unchanged.
        If result = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The insert runs in a ReadCommitted transaction that is committed only after
            ' ExecuteNonQuery succeeds.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Frm_login compares Passwords with the typed text as it is, so it is stored plain.
            mySql = "Insert Into Personcode (Personcode,Personname,Passwords,Prguser)"
            ' The four markers take their values in column order: code, name, password, then the
            ' Y/N flag.
            mySql = mySql & " Values (?,?,?,?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                ' The check box is stored as "Y" or "N". ShowPersoncode reads it back by comparing
                ' with "Y", so any other stored value shows as unchecked.
                .Parameters.AddWithValue("@Prguser", IIf(ChkPrguser.Checked, "Y", "N"))
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' When myClearText is "Y", the form resets for the next entry; otherwise the saved
            ' values stay on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try because myTrans is still Nothing when the failure happens
            ' before BeginTransaction, and calling it would then throw.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the name, password and Y/N flag of the row whose code is in TxtPersoncode. The code
    ''' itself is only used to find the row and is never changed.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The Where marker comes last in the text, so the code parameter is added last below.
            ' Moving it earlier would bind the code to Personname.
            mySql = "Update Personcode Set Personname=?,Passwords=?,Prguser=? "
            mySql = mySql & "Where Personcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                .Parameters.AddWithValue("@Prguser", IIf(ChkPrguser.Checked, "Y", "N"))
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
            End With
            ' Commits once the update has run. An update that matches no row still commits, with
            ' nothing changed.
            myTrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Clear  Text"
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets every input, including the Y/N box, and puts focus back on the code box. Because that
    ''' box is now empty, leaving it later does not trigger a lookup.
    ''' </summary>
    Private Sub ClearText()
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtPasswords.Text = ""
        ChkPrguser.Checked = False
        TxtPersoncode.Focus()
    End Sub
#End Region

#Region "DeleteData "
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row for the typed code after checking the delete right, a non-empty code, a Yes
    ''' answer and that the row exists. Unlike saving, it always clears the form afterwards.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        Dim myReader As OleDbDataReader
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Personcode Where Personcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            ' A missing code gets its own message and an early exit before any transaction starts.
            If myReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the same connection and command are reused for the
            ' transaction and the delete.
            myReader.Close()
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Delete From Personcode "
            mySql = mySql & "Where Personcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                ' The command still holds the lookup's code parameter. Without clearing it, the
                ' delete would carry two values for its single marker.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Opens the seek dialog modally, then loads whatever code is in myFormParameterStrA. An empty
    ''' value makes ShowPersoncode return without touching the fields.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim value As New Frm_seekpersoncode
        value.Location = New Point(159, 101)
        value.ShowDialog(Me)
        Call ShowPersoncode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Leaving the code box with text in it fills in the stored details for that code, so an
    ''' existing code shows its data before anything is saved.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text.Length > 0 Then
            Call ShowPersoncode(TxtPersoncode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills the form from the row matching SeekCode. When no row matches, the other fields keep
    ''' their current values, so they still hold whatever was shown for the previous code.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim myReader As OleDbDataReader
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Personcode Where Personcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            If myReader.HasRows Then
                TxtPersoncode.Text = myReader("Personcode")
                ' Concatenating with "" turns a null column into an empty string, so a row with no
                ' name or password clears those boxes instead of throwing.
                TxtPersonname.Text = myReader("Personname") & ""
                TxtPasswords.Text = myReader("Passwords") & ""
                ChkPrguser.Checked = (myReader("Prguser") & "" = "Y")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

#Region "Print"
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Prints the list of all persons through the Rep_personcode report in myReportPath. It stops
    ''' with a message when the table has no rows.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myRptName As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySql As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The list leaves the passwords out.
            mySql = "Select Personcode,Personname,Prguser From Personcode Order By Personcode"
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            ' The table name "Personcode" given to Fill is the name the report sees after RegData,
            ' so it has to match the data source inside the .mrt file.
            myAdapter.Fill(myDs, "Personcode")
            If myDs.Tables("Personcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            myRptName = myReportPath & "\Rep_personcode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myRptName)
            ' The report is compiled before the Companyname and Printname variables are set,
            ' because the indexer writes into the compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The cursor is reset here too, so an error while loading or compiling does not leave
            ' the wait cursor showing.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Design"
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same report in the designer with the same three columns. Unlike printing, there is
    ''' no empty-table check and no compile step, so the designer opens whether or not rows exist.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myRptName As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySql As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select Personcode,Personname,Prguser From Personcode Order By Personcode"
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myAdapter.Fill(myDs, "Personcode")
            myRptName = myReportPath & "\Rep_personcode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myRptName)
            myReport.RegData(myDs)
            myReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
End Class
