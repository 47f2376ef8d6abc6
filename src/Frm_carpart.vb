' Maintains the Car_part table, one row per Car_code holding a Car_part text, through a form with
' two text boxes, toolbar buttons and function keys. On load it reads the user's rights for this
' form from the Permission table into the m-flags, which disable toolbar buttons and make the
' matching actions return early. Saving looks the code up and routes to an insert or an update,
' delete first confirms the row exists, and leaving the code box or closing the seek dialog fills
' the boxes from the table. Each database routine closes the shared myConn, reassigns myStrConn
' and reopens it before use, then closes it again. Printing and design fill a DataSet with all
' rows and pass it to a Stimulsoft report template.
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Stimulsoft.Report
Public Class Frm_carpart

    ''' <summary>
    ''' The permission flags start True, so when no Permission row matches this user and form, every
    ''' action stays allowed; CleckPermission overwrites them when a row is found.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down both move focus forward by sending a Tab keystroke, and Up sends Shift+Tab.
    ''' The function keys call the same routines as the toolbar buttons, so the permission checks
    ''' inside those routines still apply even when a button is disabled.
    ''' </summary>
    Private Sub Frm_carpart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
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
    Private Sub Frm_carpart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so marking the Enter character handled
        ' stops it from being processed further.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_carpart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are loaded before ClearText, so the buttons are already disabled when the
        ' user can first act.
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub CleckPermission()
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim StrSql As String
        Dim myReader As OleDbDataReader
        Dim myName As String
        Dim myException As Exception
        myName = Me.Name
        Try
            ' Closing first lets the shared connection be reused whatever state an earlier routine
            ' left it in, and the connection string may only be reassigned while the connection is
            ' closed.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OLE DB uses positional ? markers, so parameters bind in the order they are added,
            ' not by their @ names.
            StrSql = "Select * From Permission Where Personcode=? "
            StrSql = StrSql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                ' Concatenating with "" turns a Nothing user code into an empty string before it
                ' is bound.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myName)
                myReader = .ExecuteReader()
            End With
            ' Read moves to the first row, and only that row's flags are used if more than one
            ' matches.
            myReader.Read()
            If myReader.HasRows Then
                mCanopen = myReader("Canopen")
                mCanadd = myReader("Canadd")
                mCanedit = myReader("Canedit")
                mCandelete = myReader("Candelete")
                mCanprint = myReader("Canprint")
                mCandesign = myReader("Candesign")
                ' Save stays enabled when either add or edit is allowed, because SaveData only
                ' chooses between the two after looking up the code.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Looks up TxtCar_code and calls AddData when no row exists or EditData when one does. For
    ''' example, code A01 absent gives the insert prompt, and A01 present gives the update prompt.
    ''' The reader is closed before either call because both routines close and reopen the shared
    ''' connection. If the chosen branch's own flag is False, that routine returns without any
    ''' message.
    ''' </summary>
    Private Sub SaveData()
        Dim str_cmd As OleDbCommand
        Dim str_sql As String
        Dim myReader As OleDbDataReader
        Dim myException As Exception
        Try
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If
            str_cmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            str_sql = "Select * From Car_part Where Car_code=? "
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            If Not myReader.HasRows Then
                myReader.Close()
                Call AddData()
            Else
                myReader.Close()
                Call EditData()
            End If
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row from the two boxes inside a ReadCommitted transaction. It checks the add
    ''' flag, a non-empty code and a Yes answer first, and an empty code only shows a message with
    ''' no database access. It does not check for an existing code itself and relies on SaveData's
    ''' lookup to route those to EditData.
    ''' </summary>
    Private Sub AddData()
        Dim str_cmd As OleDbCommand
        Dim str_sql As String
        Dim str_transaction As OleDbTransaction
        Dim myException As Exception
        If mCanadd = False Then
            Exit Sub
        End If
        str_cmd = New OleDbCommand
        If TxtCar_code.Text.Length = 0 Then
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
            str_transaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            str_sql = "Insert Into Car_part (Car_code,Car_part)"
            str_sql = str_sql & " Values (?,"
            str_sql = str_sql & "?)"
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Transaction = str_transaction
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                .Parameters.AddWithValue("@Car_part", TxtCar_part.Text)
                .ExecuteNonQuery()
            End With
            str_transaction.Commit()
            ' After a successful insert the boxes are cleared only when myClearText equals "Y";
            ' otherwise the saved values stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback has its own Try, so an error while rolling back cannot escape the
            ' Catch; the first error has already been shown.
            Try
                str_transaction.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the Car_part text of the row whose code is in TxtCar_code, using the same guards as
    ''' AddData but with the edit flag and an edit prompt.
    ''' </summary>
    Private Sub EditData()
        Dim str_cmd As OleDbCommand
        Dim str_sql As String
        Dim str_transaction As OleDbTransaction
        Dim myException As Exception
        If mCanedit = False Then
            Exit Sub
        End If
        str_cmd = New OleDbCommand
        If TxtCar_code.Text.Length = 0 Then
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
            str_transaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            str_sql = "Update Car_part Set Car_part=? "
            str_sql = str_sql & "Where Car_code=? "
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Transaction = str_transaction
                ' Car_part is added before Car_code to match the marker order, with the Set value
                ' first and the Where key second. Swapping them would bind the part text to the
                ' key.
                .Parameters.AddWithValue("@Car_part", TxtCar_part.Text)
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                .ExecuteNonQuery()
            End With
            str_transaction.Commit()
            ' As in AddData, clearing after the update depends on myClearText being "Y".
            If myClearText = "Y" Then Call ClearText()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                str_transaction.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Empties both boxes and returns focus to the code box for the next entry. Because the box is
    ''' empty, leaving it afterwards does not trigger a lookup.
    ''' </summary>
    Private Sub ClearText()
        TxtCar_code.Text = ""
        TxtCar_part.Text = ""
        TxtCar_code.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' After the flag, empty-code and Yes checks, it confirms the row exists before deleting. A
    ''' missing code then produces a not-found message instead of a delete that affects no rows.
    ''' </summary>
    Private Sub DeleteData()
        Dim str_cmd As OleDbCommand
        Dim str_sql As String
        Dim str_transaction As OleDbTransaction
        Dim myReader As OleDbDataReader
        Dim myException As Exception
        If mCandelete = False Then
            Exit Sub
        End If
        str_cmd = New OleDbCommand
        If TxtCar_code.Text.Length = 0 Then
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
            str_sql = "Select * From Car_part  Where Car_code=? "
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            ' This path leaves without starting a transaction, and the Finally block still runs on
            ' Exit Sub.
            If Not myReader.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the transaction and the delete command use the same
            ' connection.
            myReader.Close()
            str_transaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            str_sql = "Delete From Car_part "
            str_sql = str_sql & "Where Car_code=? "
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Transaction = str_transaction
                ' The lookup command object is reused, so its earlier Car_code parameter is
                ' cleared. Otherwise the delete would carry two values for its single marker.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Car_code", TxtCar_code.Text)
                .ExecuteNonQuery()
            End With
            str_transaction.Commit()
            ' After a delete the boxes are always cleared, whereas AddData and EditData clear them
            ' only when myClearText is "Y".
            Call ClearText()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                str_transaction.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens Frm_seekcarpart modally at a fixed location, then loads whatever code is in
    ''' myFormParameterStrA once the dialog returns. An empty value makes ShowCarpart return without
    ''' querying.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim frm As Frm_seekcarpart = New Frm_seekcarpart
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowCarpart(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Leaving the code box with text looks the code up, so typing an existing code fills in its
    ''' Car_part. A code with no row leaves the part box unchanged.
    ''' </summary>
    Private Sub Car_code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCar_code.Leave
        If TxtCar_code.Text.Length > 0 Then
            Call ShowCarpart(TxtCar_code.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills both boxes from the first row that matches SeekCode. When no row matches, both boxes
    ''' keep their current contents.
    ''' </summary>
    Private Sub ShowCarpart(ByVal SeekCode As String)
        Dim str_cmd As OleDbCommand
        Dim str_sql As String
        Dim myReader As OleDbDataReader
        Dim myException As Exception
        str_cmd = New OleDbCommand
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            str_sql = "Select * From Car_part Where Car_code=?"
            With str_cmd
                .CommandType = CommandType.Text
                .CommandText = str_sql
                .Connection = myConn
                .Parameters.AddWithValue("@Car_code", SeekCode)
                myReader = .ExecuteReader()
            End With
            myReader.Read()
            If myReader.HasRows Then
                TxtCar_code.Text = myReader("Car_code")
                TxtCar_part.Text = myReader("Car_part")
            End If
            myConn.Close()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Loads every Car_part row, ordered by code, into a DataSet table named Car_part. If the table
    ''' is empty it shows a message and no report. Otherwise it loads Rep_Carpart.mrt from
    ''' myReportPath, compiles it, sets the company and user variables and shows the report preview.
    ''' </summary>
    Private Sub PrintData()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim strSql As String
        Dim stiRep As StiReport
        Dim myPath As String
        Dim myException As Exception
        If mCanprint = False Then
            Exit Sub
        End If
        stiRep = New StiReport
        Try
            ' The wait cursor covers the query and report loading, and the Finally block restores
            ' the default cursor on every exit path.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Car_part Order By Car_code"
            myDataAdapter = New OleDbDataAdapter(strSql, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Car_part")
            If myDataSet.Tables("Car_part").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            myPath = myReportPath & "\Rep_Carpart.mrt"
            stiRep.ScriptLanguage = StiReportLanguageType.VB
            stiRep.Load(myPath)
            stiRep.Compile()
            ' The Companyname and Printname values are assigned after Compile, on the compiled
            ' report.
            stiRep.Item("Companyname") = myCompanyName
            stiRep.Item("Printname") = myUserName
            stiRep.RegData(myDataSet)
            stiRep.Show()
            myConn.Close()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Uses the same query and template as PrintData but opens the report designer instead. It
    ''' neither compiles the report nor sets the company and user variables, and an empty table
    ''' still opens the designer.
    ''' </summary>
    Private Sub DesignReport()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim strSql As String
        Dim stiRep As StiReport
        Dim myPath As String
        Dim myException As Exception
        If mCandesign = False Then
            Exit Sub
        End If
        stiRep = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Car_part Order By Car_code"
            myDataAdapter = New OleDbDataAdapter(strSql, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Car_part")
            myPath = myReportPath & "\Rep_Carpart.mrt"
            stiRep.ScriptLanguage = StiReportLanguageType.VB
            stiRep.Load(myPath)
            stiRep.RegData(myDataSet)
            stiRep.Design()
            myConn.Close()
        Catch myException
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, the same as pressing F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
