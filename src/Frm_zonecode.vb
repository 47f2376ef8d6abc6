' Maintains the Zonecode table, where each row holds a code and its description, through one form.
' The user types or picks a code, and the form loads, inserts, updates or deletes that row, and it
' can print or design a report of all rows. On load, the Permission row for the current user and
' this form's Name sets six flags. Each action checks its flag before doing anything, and the
' flags also disable toolbar buttons. Toolbar clicks and the keys F2 to F6 and F9 route to the
' same methods. Every database method sets up the shared myConn from myStrConn itself, closing it
' first if it is open, and closes it when done, so the methods need no particular call order.
Imports System.Data.OleDb

Public Class Frm_zonecode
    ''' <summary>
    ''' The permission flags start True, so a user with no matching Permission row keeps every
    ''' action. CleckPermission overwrites them only when a row exists.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Enter and Down move focus forward by sending a Tab keystroke, and Up sends Shift+Tab to move
    ''' backward. The function keys call the same methods as the toolbar, e.g. F3 runs DeleteData
    ''' and F9 closes the form. These calls bypass disabled toolbar buttons, so each target method
    ''' checks its own permission flag.
    ''' </summary>
    Private Sub Frm_zonecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    ''' <summary>
    ''' Marks the Enter character as handled, so the character itself is not processed further once
    ''' KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_zonecode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub Frm_zonecode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' Permissions load before ClearText and before any action can run, since every action
        ' tests the mCan flags.
        Call CleckPermission()
        ClearText()
    End Sub
    Private Sub CleckPermission()
        Dim myReader As OleDbDataReader
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Dim myFormname As String
        myFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks up the permission row for this user and this form's Name. OleDb binds the ?
            ' placeholders by position, so the two parameters must be added in this order.
            ' Appending an empty string turns a Nothing user code into an empty string.
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormname)
                myReader = .ExecuteReader()
            End With
            ' Only the first matching row is read. If there is none, the flags keep their True
            ' defaults and no button is disabled.
            myReader.Read()
            If myReader.HasRows Then
                mCanopen = myReader("Canopen")
                mCanadd = myReader("Canadd")
                mCanedit = myReader("Canedit")
                mCandelete = myReader("Candelete")
                mCanprint = myReader("Canprint")
                mCandesign = myReader("Candesign")
                ' Save stays enabled when either adding or editing is allowed, because SaveData
                ' chooses between the two only after looking up the code.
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
    ''' Chooses between insert and update by whether the typed code already exists. For example, an
    ''' existing code N01 routes to EditData, while a new code routes to AddData. The reader is
    ''' closed before the handoff, and the called method closes and reopens the connection itself;
    ''' this Finally then closes it once more.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' With both flags false, neither path could run, so the lookup is skipped. A user with
            ' only one of the two rights still reaches AddData or EditData, which checks its own
            ' flag and returns without a message.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim mySql As String
            Dim myCmd As New OleDbCommand
            Dim myReader As OleDbDataReader
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Zonecode Where Zonecode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                myReader = .ExecuteReader()
            End With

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
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the code and description inside a transaction, after an empty-code check and a
    ''' Yes/No confirmation. Answering No, or lacking add rights, returns without touching the
    ''' database.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        If TxtZonecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim result As DialogResult = MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction wraps a single insert, so a failing insert leaves nothing committed
            ' and the Catch rolls back.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Insert Into Zonecode (Zonecode,Zonedes)"
            mySql = mySql & " Values (?,"
            mySql = mySql & "?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                .Parameters.AddWithValue("@Zonedes", TxtZonedes.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Fields are cleared after a successful save only when myClearText is "Y". Otherwise
            ' the entered values stay on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' myTrans is still Nothing if the failure came before BeginTransaction, so Rollback
            ' would throw. The empty Catch swallows that, leaving only the first error message
            ' shown.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        If TxtZonecode.Text.Length = 0 Then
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
            ' Zonedes is added before Zonecode because OleDb fills the ? placeholders by position:
            ' SET comes first and WHERE second. Swapping the AddWithValue calls would write the
            ' code into the description and match the description against the key.
            mySql = "Update Zonecode Set Zonedes=? "
            mySql = mySql & "Where Zonecode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.AddWithValue("@Zonedes", TxtZonedes.Text)
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                .ExecuteNonQuery()
            End With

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
    ''' Resets both text boxes and returns focus to the code box, so the next entry starts there.
    ''' </summary>
    Private Sub ClearText()
        TxtZonecode.Text = ""
        TxtZonedes.Text = ""
        TxtZonecode.Focus()

    End Sub
#End Region


#Region "DeleteData "
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row for the typed code after confirmation. It first checks that the row exists,
    ''' so a missing code gives a not-found message instead of a delete that affects nothing.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myTrans As OleDbTransaction = Nothing
        Dim myReader As OleDbDataReader
        If TxtZonecode.Text.Length = 0 Then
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
            mySql = "Select * From Zonecode  Where Zonecode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            If myReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before BeginTransaction and the delete can run on the same
            ' connection.
            myReader.Close()
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Delete From Zonecode "
            mySql = mySql & "Where Zonecode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                ' myCmd still holds the @Zonecode parameter from the existence query. Clearing it
                ' avoids binding two positional parameters to the single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Unlike save, delete always clears the fields, whatever myClearText holds.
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
    ''' Opens the search form modally, then loads whatever code myFormParameterStrA holds once it
    ''' closes. An empty value makes ShowZonecode return without a query.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim value As New Frm_seekzonecode
        value.Location = New Point(159, 101)
        value.ShowDialog(Me)
        Call ShowZonecode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Leaving the code box with text looks the code up. A found row overwrites both boxes with the
    ''' stored values, while an unknown code leaves the typed description in place for a new entry.
    ''' </summary>
    Private Sub TxtAccmaincode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        If TxtZonecode.Text.Length > 0 Then
            Call ShowZonecode(TxtZonecode.Text)
        End If
    End Sub
    Private Sub ShowZonecode(ByVal SeekCode As String)
        Dim myReader As OleDbDataReader
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Try
            ' Returns before any connection is opened when the code is empty, as can happen on the
            ' search path.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Zonecode Where Zonecode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Zonecode", SeekCode)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            ' Only the first row is used. With no match, both boxes keep their current text.
            If myReader.HasRows Then
                TxtZonecode.Text = myReader("Zonecode")
                TxtZonedes.Text = myReader("Zonedes")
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
    ''' Loads all zones, ordered by code, into a DataSet table named Zonecode. The template
    ''' Rep_zonecode.mrt under myReportPath is then loaded, compiled and previewed with that data.
    ''' An empty table stops with a message before the template is loaded.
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

            mySql = "Select * From Zonecode Order By Zonecode"
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myAdapter.Fill(myDs, "Zonecode")

            If myDs.Tables("Zonecode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The Finally also resets the cursor and closes the connection again. Calling
                ' Close on an OleDbConnection that is already closed has no effect.
                myConn.Close()
                Exit Sub
            End If
            myRptName = myReportPath & "\Rep_zonecode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myRptName)
            ' The template is compiled first, and Companyname and Printname are then set on the
            ' compiled report before RegData supplies the rows.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            myReport.Show()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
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
    ''' Opens the same template in the report designer with the same data registered. Unlike
    ''' PrintData, it does not stop on an empty table, and it neither compiles the report nor sets
    ''' the company and user values.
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
            mySql = "Select * From Zonecode Order By Zonecode"
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myAdapter.Fill(myDs, "Zonecode")
            myRptName = myReportPath & "\Rep_zonecode.mrt"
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
    ''' <summary>
    ''' Closes the form, the same as pressing F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
End Class
