' Shows, prints and deletes program log records filtered by a date range, a system event and the
' first character of an event-data choice, and lets permitted users edit the report layout. On
' load the form applies the current user's rights from the Permission table, then fills the
' system-event list and resets the filters; the combo change handlers then run the search that
' fills the grid. Search, print and delete all build the same filter. Each database routine closes
' the shared connection if it is open, reopens it, and closes it when done. Function keys F3 to F9
' reach the same actions from the form or from the grid.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class Frm_programlog

    ''' <summary>
    ''' All four flags start True, so a user with no Permission row for this form keeps every
    ''' action. CleckPermission overwrites them from the first matching row. DeleteData, PrintData
    ''' and DesignReport return silently when their flag is False, which also blocks the keyboard
    ''' shortcuts. mCanopen is only read inside CleckPermission.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    Private Sub Frm_programlog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Rights are applied before ClearText, so the toolbar state is set before the first search
        ' runs.
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' This fires at form level only while KeyPreview is on, and the grid turns that off while it
    ''' has focus. Enter and Down move focus forward, and Up moves it back by sending Shift+Tab.
    ''' </summary>
    Private Sub Frm_programlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_programlog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Return character is marked handled
        ' to stop controls from also acting on it.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Dim myFormName As String
        Dim mySQL As String
        Dim ex As Exception

        ' Permission rows are matched on the user code and this form's Name, so renaming the form
        ' makes the lookup find nothing and the all-True defaults apply.
        myFormName = Me.Name
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds the ? placeholders by position, not by parameter name, so the
            ' AddWithValue calls must stay in the same order as the placeholders.
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                myDataReader = .ExecuteReader
            End With
            ' Only the first matching row is read; HasRows tells whether the query returned any
            ' row at all.
            myDataReader.Read()
            If myDataReader.HasRows Then
                mCanopen = myDataReader.Item("Canopen")
                mCandelete = myDataReader.Item("Candelete")
                mCanprint = myDataReader.Item("Canprint")
                mCandesign = myDataReader.Item("Candesign")
                ' Buttons are only ever disabled here, never re-enabled, because the flags start
                ' True.
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        Call ShowEvent()
        ' ShowEvent runs first so the system-event list already holds its index-0 label item. The
        ' dates are set before the indexes because a change of index fires SelectedIndexChanged,
        ' which searches with whatever dates are current.
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        ComboSystemevent.SelectedIndex = 0
        ComboEventdata.SelectedIndex = 0
    End Sub

    Private Sub ShowEvent()
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Dim mySQL As String
        Dim ex As Exception

        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Grouping yields one entry per distinct Systemevent value, in sorted order.
            mySQL = "Select  Systemevent From Programlog " & _
                    " Group by Systemevent " & _
                    " Order By Systemevent "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myDataReader = .ExecuteReader
            End With
            ComboSystemevent.Items.Clear()
            ' The label item at index 0 stands for every event. SeekData, PrintData and DeleteData
            ' compare the combo text with this same literal, so the two must stay identical.
            ComboSystemevent.Items.Add("ทั้งหมด")
            While myDataReader.Read
                ComboSystemevent.Items.Add(myDataReader.Item("Systemevent"))
            End While
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' With KeyPreview off, Enter and the arrow keys stay with the grid for navigation, and
        ' GridView_KeyDown takes over the function keys.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    ''' <summary>
    ''' Removes every Programlog row matching the current filters, not the row selected in the grid,
    ''' inside one ReadCommitted transaction.
    ''' </summary>
    Private Sub DeleteData()
        Dim myTrans As OleDbTransaction
        Dim myCommand As New OleDbCommand
        Dim mySQL As String
        Dim ex As Exception
        Dim mysystemevent As String
        Dim myeventdata As String


        If mCandelete = False Then Exit Sub
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else

            Try
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    If myConn.State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                mysystemevent = ""
                ' An empty system event becomes the pattern "%", which matches any non-null
                ' Systemevent.
                If ComboSystemevent.Text = "ทั้งหมด" Then
                    mysystemevent = ""
                Else
                    mysystemevent = ComboSystemevent.Text
                End If

                ' For example, index 0 gives "%", while a choice whose text starts with "A" gives
                ' "A%", keeping only Eventdata values beginning with A.
                If ComboEventdata.SelectedIndex = 0 Then
                    myeventdata = ""
                Else
                    myeventdata = Mid(ComboEventdata.Text, 1, 1)
                End If

                ' The date bounds go into the SQL text from SeekDate, while the two text filters
                ' are passed as parameters. Between includes both end days.
                mySQL = "Delete From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & _
                " And Systemevent  Like ?" & _
                " And Eventdata  Like ? "

                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTrans
                    .Parameters.AddWithValue("@Systemevent", mysystemevent & "%")
                    .Parameters.AddWithValue("@Eventdata", myeventdata & "%")
                    .ExecuteNonQuery()
                End With
                myTrans.Commit()
                ' Reloads the event list so deleted events drop out, and resets the dates to
                ' today; the combo handlers then rerun the search.
                Call ClearText()
            Catch ex
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The rollback sits in its own Try so that a failure there does not replace the
                ' error already shown.
                Try
                    myTrans.Rollback()
                Catch
                End Try
            Finally
                Cursor.Current = Cursors.Default
                myConn.Close()
            End Try
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Uses the same filter as SeekData but queries the database again rather than reusing the rows
    ''' shown in the grid.
    ''' </summary>
    Private Sub PrintData()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mySQL As String
        Dim ReportFile As String
        Dim myReport As New StiReport
        Dim myeventdata As String
        Dim ex As Exception
        Dim mysystemevent As String

        If mCanprint = False Then Exit Sub
        mysystemevent = ""
        If ComboSystemevent.Text = "ทั้งหมด" Then
            mysystemevent = ""
        Else
            mysystemevent = ComboSystemevent.Text
        End If
        If ComboEventdata.SelectedIndex = 0 Then
            myeventdata = ""
        Else
            myeventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & _
              " And Systemevent  Like ?" & _
              " And Eventdata  Like ? " & _
              " Order by Days,Systemevent,Eventdata"
            myDataAdapter = New OleDbDataAdapter(mySQL, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Systemevent", mysystemevent & "%")
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Eventdata", myeventdata & "%")
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Programlog")

            ' An empty result stops with a warning before the template is loaded; Finally still
            ' restores the cursor and closes the connection.
            If myDataSet.Tables("Programlog").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The template file under the configured report path is shared with DesignReport.
            ReportFile = myReportPath & "\Rep_programlog.mrt"
            With myReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(ReportFile)
                ' The report is compiled before the Companyname and Printname values are assigned,
                ' so those assignments are made on the compiled report.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName

                ' The DataSet's table is named Programlog, the same name DesignReport registers,
                ' so the template sees the same data source in both paths.
                .RegData(myDataSet)
                .Show()
                myConn.Close()
            End With
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the form's function keys, because form-level KeyDown is off while the grid has
    ''' focus.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Builds the filter, fills a new DataTable and binds it as the grid's source, replacing the
    ''' previous one. An empty result just leaves the grid empty, with no message.
    ''' </summary>
    Private Sub SeekData()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myeventdata As String
        Dim mysystemevent As String
        Dim mySQL As String
        Dim ex As Exception

        mysystemevent = ""
        If ComboSystemevent.Text = "ทั้งหมด" Then
            mysystemevent = ""
        Else
            mysystemevent = ComboSystemevent.Text
        End If
        If ComboEventdata.SelectedIndex = 0 Then
            myeventdata = ""
        Else
            myeventdata = Mid(ComboEventdata.Text, 1, 1)
        End If

        mySQL = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & _
                " And Systemevent  Like ?" & _
                " And Eventdata  Like ? " & _
                " Order by Days,Systemevent,Eventdata"

        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myDataAdapter = New OleDbDataAdapter(mySQL, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Systemevent", mysystemevent & "%")
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Eventdata", myeventdata & "%")
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Programlog")
            GridControl.DataSource = myDataSet.Tables("Programlog")
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Any selection change reruns the search, including changes made by ClearText.
    ''' </summary>
    Private Sub ComboSystemevent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSystemevent.SelectedIndexChanged
        Call SeekData()
    End Sub

    Private Sub ComboEventdata_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEventdata.SelectedIndexChanged
        Call SeekData()
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the template in the designer over all Programlog rows, unfiltered and ordered by Days
    ''' then Times. The report is not compiled here and no values are assigned.
    ''' </summary>
    Private Sub DesignReport()
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mySQL As String
        Dim ReportFile As String
        Dim myReport As New StiReport
        Dim ex As Exception

        If mCandesign = False Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySQL = "Select * From Programlog Order By Days,Times"
            myDataAdapter = New OleDbDataAdapter(mySQL, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Programlog")
            ReportFile = myReportPath & "\Rep_programlog.mrt"
            With myReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(ReportFile)
                .RegData(myDataSet)
                .Design()
                myConn.Close()
            End With
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
