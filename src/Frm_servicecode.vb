' Maintains rows of the Servicecode table (code, description, price) through a single-record entry
' form, with save, delete, clear, print and report-design actions reachable from both toolbar
' buttons and function keys. On load, the current user's permission flags for this form are read
' from the Permission table. Those flags disable toolbar items and are also checked again inside
' each action routine, so the keyboard shortcuts are gated as well. Every database action reopens
' the shared connection myConn from myStrConn, runs a query with positional ? placeholders, and
' closes the connection before it returns. Saving first looks up the code and then routes to
' insert or update, while leaving the code box or picking from the seek dialog fills the form from
' the matching row.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports System.Windows.Forms


Public Class Frm_servicecode
    ''' <summary>
    ''' The six permission flags start as True, so when no Permission row exists for this user and
    ''' form every action stays allowed; CleckPermission overwrites them only when it finds a row.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move back. F2
    ''' through F6 and F9 call the same routines as the toolbar buttons, so permission checks inside
    ''' those routines apply here too.
    ''' </summary>
    Private Sub Frm_servicecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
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
    ''' Enter (character code 13) is marked handled because KeyDown has already turned it into a
    ''' Tab, so the carriage return is not also delivered to the focused control.
    ''' </summary>
    Private Sub Frm_servicecode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ClearText runs last so the form opens empty with focus in the code box.
    ''' </summary>
    Private Sub Frm_servicecode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' The Permission row is matched on both the user code and Me.Name, so renaming the form
    ''' changes which row applies. Prefixing "" to myUserCode turns a Nothing value into an empty
    ''' string parameter.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCmd As New OleDbCommand
        Dim mFormName As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mySQL As String = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
            End With
            Dim mRECSEL As OleDbDataReader = mCmd.ExecuteReader
            ' Read advances to the first matching row, so if several rows match, only the first
            ' one is used.
            mRECSEL.Read()
            If mRECSEL.HasRows Then
                mCanopen = mRECSEL.Item("Canopen")
                mCanadd = mRECSEL.Item("Canadd")
                mCanedit = mRECSEL.Item("Canedit")
                mCandelete = mRECSEL.Item("Candelete")
                mCanprint = mRECSEL.Item("Canprint")
                mCandesign = mRECSEL.Item("Candesign")
                ' Save is disabled only when both add and edit are denied, because one Save action
                ' covers insert and update. When just one of them is denied, AddData or EditData
                ' exits silently instead.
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
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()

        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' The choice between insert and update depends on whether the row exists. For example, code
    ''' A01 with no row goes to AddData, and an existing A01 goes to EditData. The reader is closed
    ''' before branching because both targets close and reopen the same myConn.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' This returns only when both rights are missing; the finer check happens in the
            ' routine that is chosen.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim mCmd As New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim Str As String = "Select * From Servicecode Where Servicecode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Servicecode", TxtServicecode.Text)
            End With

            Dim mRecs As OleDbDataReader = mCmd.ExecuteReader
            mRecs.Read()
            If Not mRecs.HasRows Then
                mRecs.Close()
                AddData()
            Else
                mRecs.Close()
                EditData()
            End If
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The order is: add permission, then a non-empty code (with a warning if empty), then a Yes/No
    ''' confirmation, and only then the database work. Declining the prompt leaves the form and
    ''' table unchanged.
    ''' </summary>
    Private Sub AddData()
        Dim mCmd As New OleDbCommand
        Dim mTrans As OleDbTransaction
        If mCanadd = False Then Exit Sub
        If TxtServicecode.Text.Length = 0 Then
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

            ' The single INSERT runs in a ReadCommitted transaction. On failure the catch shows
            ' the error and attempts Rollback, and any error from Rollback itself is swallowed so
            ' only the first message appears.
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim Str As String = "Insert Into Servicecode (Servicecode,Servicedes,Price)"
            Str = Str & " Values (?,"
            Str = Str & "?,"
            Str = Str & "?)"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.AddWithValue("@Servicecode", TxtServicecode.Text)
                .Parameters.AddWithValue("@Servicedes", TxtServicedes.Text)
                ' TxtPrice.Value is passed as a numeric value, not text, so the Price column
                ' receives the control's number directly.
                .Parameters.AddWithValue("@Price", TxtPrice.Value)
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' The global myClearText set to "Y" clears the form after a successful insert; any
            ' other value keeps the entered values on screen.
            If myClearText = "Y" Then ClearText()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' This routine mirrors AddData but rewrites description and price for the existing code. The
    ''' code acts as the key and cannot be changed through this path.
    ''' </summary>
    Private Sub EditData()
        Dim mCmd As New OleDbCommand
        Dim mTrans As OleDbTransaction
        If mCanedit = False Then Exit Sub
        If TxtServicecode.Text.Length = 0 Then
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

            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim Str As String = "Update Servicecode Set Servicedes=?,"
            Str = Str & " Price=? "
            Str = Str & "Where Servicecode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = mTrans
                ' Parameters are added in the order Servicedes, Price, Servicecode because OleDb
                ' binds ? placeholders by position, not by name. Reordering these calls without
                ' reordering the SQL would put values into the wrong columns.
                .Parameters.AddWithValue("@Servicedes", TxtServicedes.Text)
                .Parameters.AddWithValue("@Price", TxtPrice.Value)
                .Parameters.AddWithValue("@Servicecode", TxtServicecode.Text)
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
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
    ''' This resets the form to a blank code and description and a price of 0, then focuses the code
    ''' box. An existing code typed there is loaded again on Leave.
    ''' </summary>
    Private Sub ClearText()
        TxtServicecode.Text = ""
        TxtServicedes.Text = ""
        TxtPrice.Value = 0
        TxtServicecode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' The steps run in order: permission, non-empty code, confirmation, an existence check that
    ''' warns and stops when no row matches, and then the DELETE in a transaction. The form is
    ''' cleared only after a commit.
    ''' </summary>
    Private Sub DeleteData()
        Dim mCmd As New OleDbCommand
        Dim mTrans As OleDbTransaction
        If mCandelete = False Then Exit Sub
        If TxtServicecode.Text.Length = 0 Then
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
            Dim Str As String = "Select * From Servicecode " & " Where Servicecode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Servicecode", TxtServicecode.Text)
            End With

            Dim mRecs As OleDbDataReader = mCmd.ExecuteReader
            mRecs.Read()
            If Not mRecs.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mRecs.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before starting the transaction and reusing mCmd, because
            ' an OleDb connection cannot run another command while a reader is open on it.
            mRecs.Close()
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Str = "Delete From Servicecode "
            Str = Str & "Where Servicecode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = mTrans
                ' mCmd still holds the Servicecode parameter from the existence check. Without
                ' Clear, the DELETE would carry two values for its single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Servicecode", TxtServicecode.Text)
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ClearText()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The seek form is shown modally at a fixed point, and after it closes myFormParameterStrA is
    ''' passed to ShowServicecode. An empty value there makes ShowServicecode return without
    ''' querying.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim FormSeek As New Frm_seekservicecode
        FormSeek.Location = New System.Drawing.Point(159, 101)
        FormSeek.ShowDialog(Me)
        ShowServicecode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Tabbing away from a typed code fills description and price from the table. An unknown code
    ''' leaves the other fields as they were, so a following save inserts them under the new code.
    ''' </summary>
    Private Sub TxtServicecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtServicecode.Leave
        If TxtServicecode.Text.Length > 0 Then ShowServicecode(TxtServicecode.Text)
    End Sub
    ''' <summary>
    ''' This fills the three boxes from the first row matching SeekCode and leaves them unchanged
    ''' when nothing matches. An empty SeekCode exits before the connection is touched.
    ''' </summary>
    Private Sub ShowServicecode(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim Str As String = "Select * From Servicecode Where Servicecode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Servicecode", SeekCode)
            End With
            Dim mRecs As OleDbDataReader = mCmd.ExecuteReader
            mRecs.Read()
            If mRecs.HasRows Then
                TxtServicecode.Text = mRecs.Item("Servicecode")
                TxtServicedes.Text = mRecs.Item("Servicedes")
                TxtPrice.Value = mRecs.Item("Price")
            End If
            myConn.Close()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#Region "Report"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' All rows, ordered by code, are loaded into a DataSet table named Servicecode, which RegData
    ''' then registers with the report. An empty table shows a warning and stops before the template
    ''' file is opened.
    ''' </summary>
    Private Sub PrintData()
        Dim rpt As New StiReport
        If mCanprint = False Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myTAB As String = "Select * From Servicecode Order By Servicecode"
            Dim myDA As New OleDbDataAdapter(myTAB, myConn)
            Dim myDs As New DataSet()
            myDA.Fill(myDs, "Servicecode")
            If myDs.Tables("Servicecode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The template is read from myReportPath, so a missing Rep_Servicecode.mrt surfaces as
            ' the generic warning from the catch.
            Dim ReportFile As String = myReportPath & "\Rep_Servicecode.mrt"
            rpt.ScriptLanguage = StiReportLanguageType.VB
            rpt.Load(ReportFile)
            ' Compile runs before the Companyname and Printname values are assigned through Item,
            ' so they are set on the compiled report instance that Show displays.
            rpt.Compile()

            rpt.Item("Companyname") = myCompanyName
            rpt.Item("Printname") = myUserName
            rpt.RegData(myDs)
            rpt.Show()
            myConn.Close()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' This routine uses the same query and template as PrintData but opens the designer. It does
    ''' not check for empty data and does not compile, so the designer can open even when the table
    ''' has no rows.
    ''' </summary>
    Private Sub DesignReport()
        Dim rpt As New StiReport
        If mCandesign = False Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myTAB As String = "Select * From Servicecode Order By Servicecode"
            Dim myDA As New OleDbDataAdapter(myTAB, myConn)
            Dim myDs As New DataSet()
            myDA.Fill(myDs, "Servicecode")
            Dim ReportFile As String = myReportPath & "\Rep_Servicecode.mrt"
            rpt.ScriptLanguage = StiReportLanguageType.VB
            rpt.Load(ReportFile)
            rpt.RegData(myDs)
            rpt.Design()
            myConn.Close()
        Catch myErr As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The toolbar Exit does the same as F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
