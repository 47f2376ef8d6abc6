' Maintains the Cardtype table, a code with its description, through one entry form that supports
' lookup, save, delete, print and report design. Each database method reopens the shared
' connection myConn from myStrConn, runs parameterised OleDb commands and closes it again, so no
' method relies on a connection another left open. Load reads the Permission row for the current
' user and form into the mCan flags. Those flags disable toolbar buttons and are checked again
' inside each action, because the function keys reach the same methods directly. Saving first
' looks the code up and then routes to an insert or an update.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Management

Public Class Frm_cardtype
    '*** Check permission ***
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Each flag starts True and only CleckPermission lowers it, so a user with no Permission row
    ''' for this form keeps every action allowed.
    ''' </summary>
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Form KeyDown
    ''' </summary>
    Private Sub Frm_cardtype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus to the next control and Up sends Shift+Tab to move back,
        ' letting the keyboard walk the fields; F2 to F6 call the same methods as the toolbar
        ' buttons, and F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' Reaches SaveData even when the Save button is disabled, which is why SaveData and
            ' the methods below repeat the permission test themselves.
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
    ''' Form KeyPress
    ''' </summary>
    Private Sub Frm_cardtype_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into a Tab in KeyDown; marking the character handled stops
        ' it from also reaching the focused control as typed input.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Form Load
    ''' </summary>
    Private Sub Frm_cardtype_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are read before ClearText so the flags and button states are set before the
        ' user can act.
        CleckPermission()
        ClearText()

    End Sub

    ''' <summary>
    ''' Reads the first Permission row matching myUserCode and this form's Name and copies its six
    ''' columns into the flags, then disables the matching toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Dim tSapp As New OleDbCommand
        Dim tSQL As String
        Dim tExe As OleDbDataReader

        Dim tSformName As String = Me.Name

        Try
            '----------------
            With myConn
                ' Closing first lets the connection string be reassigned, since an
                ' OleDbConnection's string cannot be changed while it is open; the same reopen
                ' sequence appears in every database method here.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '----------------
            tSQL = "Select * From Permission Where Personcode=? "
            tSQL = tSQL & "And Formname=?"
            Dim myRef As OleDbCommand = tSapp
            With myRef
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                ' OleDb binds the ? placeholders by position, so parameters must be added in the
                ' order they appear and their names are ignored. Appending "" turns a Nothing user
                ' code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", tSformName)
                tExe = .ExecuteReader
            End With
            '----------------
            tExe.Read()
            If tExe.HasRows Then
                ' Each column value is converted to Boolean on assignment; a Null in any column
                ' raises an error that the Catch below reports, leaving the flags after it at
                ' their earlier values.
                mCanopen = tExe("Canopen")
                mCanadd = tExe("Canadd")
                mCanedit = tExe("Canedit")
                mCandelete = tExe("Candelete")
                mCanprint = tExe("Canprint")
                mCandesign = tExe("Candesign")
                ' Add and edit share the Save button, so it is disabled only when both are denied;
                ' with Canadd False and Canedit True, Save stays enabled, and a new code then
                ' falls into AddData, which returns without inserting.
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
            '----------------
            myConn.Close()
        Catch ex As Exception
            ' Any failure here is reported, and the flags keep their defaults or whatever values
            ' were set before the error.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Save data from form to database
    ''' </summary>
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
         SaveData()
    End Sub

    ''' <summary>
    ''' Looks the entered code up in Cardtype: no row sends it to AddData, a row sends it to
    ''' EditData. For example, if code A01 already exists, F2 updates its description instead of
    ''' inserting a duplicate. An empty code is rejected by whichever of the two it reaches.
    ''' </summary>
    Private Sub SaveData()
        Try
            'check permission-------------------
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If
            'check permission-------------------
            Dim tSapp As New OleDbCommand
            Dim tSQL As String
            Dim tExe As OleDbDataReader
            '---------------
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'check exits code-------------------
            tSQL = "Select * From Cardtype Where Cardtype=? "
            Dim myRef2 As OleDbCommand = tSapp
            With myRef2
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
                tExe = .ExecuteReader
            End With
            ' The reader is closed before branching because AddData and EditData reuse myConn,
            ' closing and reopening it for their own commands.
            tExe.Read()
            If tExe.HasRows = False Then
                tExe.Close()
                AddData()
            Else
                tExe.Close()
                EditData()
            End If
            '---------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs after AddData or EditData have already closed myConn; closing an already closed
            ' connection has no effect.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row from the two text boxes after checking add permission, a non-empty code and
    ''' user confirmation; each failed check returns without touching the database. After a commit
    ''' the form is cleared only when myClearText is "Y"; otherwise the saved values stay on screen.
    ''' </summary>
    Private Sub AddData()
        'data entry:add----------------------
        If mCanadd = False Then
            Exit Sub
        End If
        '------------------------------------
        Dim tSapp As New OleDbCommand
        Dim tSQL As String
        If TxtCardtype.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '................
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '................
        Dim tTrans As OleDbTransaction = Nothing
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------
            tTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '------------------------------------
            tSQL = "Insert Into Cardtype (Cardtype,Carddes)"
            tSQL = tSQL & " Values (?,"
            tSQL = tSQL & "?)"
            Dim myCmd As OleDbCommand = tSapp
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Transaction = tTrans
                .Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
                .Parameters.AddWithValue("@Carddes", TxtCarddes.Text)
                .ExecuteNonQuery()
            End With
            '------------------------------------
            tTrans.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The inner Try ignores a failing Rollback, including the case where the error came
            ' before BeginTransaction and tTrans is still Nothing, so the original message is the
            ' only one shown.
            Try
                tTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the description of the row whose code is in TxtCardtype; the code acts as the
    ''' key and this statement never changes it.
    ''' </summary>
    Private Sub EditData()
        'data entry:edit----------------------
        If mCanedit = False Then
            Exit Sub
        End If
        '------------------------------------
        Dim tSapp As New OleDbCommand
        Dim tSQL As String
        If TxtCardtype.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '................
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '................
        Dim tTrans As OleDbTransaction = Nothing
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------
            tTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '------------------------------------
            tSQL = "Update Cardtype Set Carddes=? "
            tSQL = tSQL & "Where Cardtype=? "
            Dim myCmd As OleDbCommand = tSapp
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Transaction = tTrans
                ' Carddes is added before Cardtype because that is the order of the placeholders
                ' in the Update text; swapping them would write the code into the description and
                ' match rows on the description.
                .Parameters.AddWithValue("@Carddes", TxtCarddes.Text)
                .Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
                .ExecuteNonQuery()
            End With
            '------------------------------------
            tTrans.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                tTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Function clear text
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Empties both fields and puts focus back on the code box, ready for the next entry.
    ''' </summary>
    Private Sub ClearText()
        TxtCardtype.Text = ""
        TxtCarddes.Text = ""
        TxtCardtype.Focus()

    End Sub

    ''' <summary>
    ''' function Delete data
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
         DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the row for the entered code after checking delete permission, a non-empty code and
    ''' user confirmation. It first selects the code so that a missing row gets its own message
    ''' instead of a delete that removes nothing. It then deletes inside a transaction and clears
    ''' the form regardless of myClearText.
    ''' </summary>
    Private Sub DeleteData()
        'data entry:delete--------------------
        If mCandelete = False Then
            Exit Sub
        End If
        '------------------------------------
        Dim tSapp As New OleDbCommand
        Dim tSQL As String
        If TxtCardtype.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '................
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '................
        Dim tTrans As OleDbTransaction = Nothing
        Try
            'check exits code-------------------
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------
            tSQL = "Select * From Cardtype  Where Cardtype=? "
            Dim myRef3 As OleDbCommand = tSapp
            With myRef3
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
                ' This lookup runs outside the transaction, and its reader is closed before the
                ' delete runs because the connection cannot execute another command while a reader
                ' is open.
                Dim tExe As OleDbDataReader = .ExecuteReader
                tExe.Read()
                If tExe.HasRows = False Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tExe.Close()
                    ' The Finally block closes the connection again, since Exit Sub inside a Try
                    ' still passes through Finally.
                    myConn.Close()
                    Exit Sub
                End If
                tExe.Close()
            End With
            '------------------------------------
            tTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '------------------------------------
            tSQL = "Delete From Cardtype "
            tSQL = tSQL & "Where Cardtype=? "
            Dim myCmd As OleDbCommand = tSapp
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Transaction = tTrans
                ' tSapp still holds the @Cardtype parameter from the lookup above; clearing it
                ' stops the delete from carrying two parameters for its one placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cardtype", TxtCardtype.Text)
                .ExecuteNonQuery()
            End With
            '------------------------------------
            tTrans.Commit()
            ClearText()
            '------------------------------------
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                tTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Seek data but form Form
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' ShowDialog blocks until the search form closes, after which the code held in
        ' myFormParameterStrA is loaded into the fields.
        Dim mFind As New Frm_seekcardtype()
        mFind.Location = New Point(159, 101)
        mFind.ShowDialog(Me)
        ShowCardtype(myFormParameterStrA)
    End Sub

    Private Sub TxtCardtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardtype.Leave
        ' Leaving the code box with something typed fills in the description from the database, so
        ' an existing code shows its stored description before the user edits it.
        If TxtCardtype.Text.Length > 0 Then
            ShowCardtype(TxtCardtype.Text)
        End If
    End Sub

    ''' <summary>
    ''' Loads the row for SeekCode into both text boxes. An empty code returns at once, and a code
    ''' with no row leaves the boxes as they are, so a newly typed code keeps the user's input and
    ''' later saves as an insert.
    ''' </summary>
    Private Sub ShowCardtype(ByVal SeekCode As String)
        Dim tSapp As New OleDbCommand
        Dim tSQL As String
        Dim tExe As OleDbDataReader
      
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            '---------------
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'check exits code-------------------
            tSQL = "Select * From Cardtype Where Cardtype=?"
            Dim myRef3 As OleDbCommand = tSapp
            With myRef3
                .CommandType = CommandType.Text
                .CommandText = tSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Cardtype", SeekCode)
                tExe = .ExecuteReader
            End With
            tExe.Read()
            If tExe.HasRows Then
                ' A Null Carddes would fail to convert to text on the next line and be reported by
                ' the Catch block, leaving the code box already set.
                TxtCardtype.Text = tExe("Cardtype")
                TxtCarddes.Text = tExe("Carddes")
            End If
            '---------------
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
    ''' Fills a DataSet with every Cardtype row ordered by code, loads Rep_Cardtype.mrt from
    ''' myReportPath and shows the report in the viewer. An empty table stops with a message before
    ''' the report file is touched. The report is compiled before the Companyname and Printname
    ''' values are assigned to it.
    ''' </summary>
    Private Sub PrintData()

        If mCanprint = False Then
            Exit Sub
        End If

        Dim tAdp As OleDbDataAdapter
        Dim tDS As DataSet
        Dim tFileName As String
        Dim tReport As Stimulsoft.Report.StiReport
        Dim tsql As String

        tReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'get data from database--------
            tsql = "Select * From Cardtype Order By Cardtype"
            tAdp = New OleDbDataAdapter(tsql, myConn)
            tDS = New DataSet
            ' The rows land in a DataSet table named Cardtype, and RegData below passes the whole
            ' DataSet to the report.
            tAdp.Fill(tDS, "Cardtype")
            If tDS.Tables("Cardtype").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If
            '------------------------------
            tFileName = myReportPath & "\Rep_Cardtype.mrt"
            With tReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(tFileName)
                .Compile()
                'กำหนด Parameter ให้กับรายงาน
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                '------------------------------
                .RegData(tDS)
                .Show()
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The cursor is reset here as well as before the empty-data message, so it returns to
            ' normal on every exit path, including errors from loading or compiling the report.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same report file in the designer with the current Cardtype rows registered, so the
    ''' layout can be edited against real data. Unlike PrintData it neither compiles the report nor
    ''' stops on an empty table, and it sets no Companyname or Printname values.
    ''' </summary>
    Private Sub DesignReport()

        If mCandesign = False Then
            Exit Sub
        End If

        Dim tAdp As OleDbDataAdapter
        Dim tDS As DataSet
        Dim tFileName As String
        Dim tReport As Stimulsoft.Report.StiReport
        Dim tsql As String

        tReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'get data from database--------
            tsql = "Select * From Cardtype Order By Cardtype"
            tAdp = New OleDbDataAdapter(tsql, myConn)
            tDS = New DataSet
            tAdp.Fill(tDS, "Cardtype")
            '------------------------------
            tFileName = myReportPath & "\Rep_Cardtype.mrt"
            With tReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(tFileName)
                .RegData(tDS)
                .Design()
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same effect as F9 in the KeyDown handler.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
