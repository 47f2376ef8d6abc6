' Builds service reports over View_service for a chosen date range, in one of six modes picked by
' RadioButton1 to RadioButton6: by day, by service code, by status, by contract, and totals summed
' per service code or per contract. Load first reads the user's Permission row into the three flag
' fields, then ClearText resets the controls to the day mode, and each radio click handler shows
' only the inputs its mode uses. The seek buttons open a lookup dialog and pass
' myFormParameterStrA to ShowData, which fills a code box and mDes. PrintData and DesignReport
' both branch on the checked radio button to pick the .mrt file and the query. All database work
' shares the module-level myConn, which each method reopens with myStrConn and closes at its end.
Imports System.Data.OleDb
Public Class Frm_repservice
    ''' <summary>
    ''' Permission flags for this form. They start True, so every action stays allowed when
    ''' CleckPermission finds no matching Permission row. When a row is found, they are overwritten
    ''' from its Canopen, Canprint and Candesign columns.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Description of the last code looked up by ShowData: the service description, or title plus
    ''' name for a contract. PrintData appends it to the ShowCondition caption in the
    ''' by-service-code and by-contract modes. It is empty when the lookup found nothing or the
    ''' column was blank.
    ''' </summary>
    Dim mDes As String
    Private Sub Frm_repservice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        ToolTip.SetToolTip(BtnSeek2, "ค้นหารหัส")
        ' Permissions are read before ClearText, so the toolbar buttons are already disabled when
        ' the form first shows in its default mode.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_repservice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down send Tab to move focus to the next control, and Up sends Shift+Tab to
        ' move back, so the entry fields can be walked with the keyboard.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys mirror the toolbar: F4 clears, F5 prints, F6 designs and F9 closes.
            ' PrintData and DesignReport check their own permission flags, so a disabled toolbar
            ' button can't be bypassed from here.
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
                Close()
            End If
        End If
    End Sub
    Private Sub Frm_repservice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character handled stops it reaching the focused control after KeyDown
        ' has already turned the key into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the by-day mode, where only the two date pickers are shown and both are
    ''' set to today. Both code boxes are emptied so that a code left from another mode can't reach
    ''' a later query.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
        TxtCode1.Focus()
        ComboStatus.Visible = False
        ' Index 0 makes sure ComboStatus has text, since PrintData takes its first character as
        ' the status parameter.
        ComboStatus.SelectedIndex = 0
    End Sub
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' The contract modes (RadioButton4, RadioButton6) open the contract lookup, and the
        ' service-total mode (RadioButton5) opens the service-code lookup. After the modal dialog
        ' closes, whatever is in myFormParameterStrA is passed to ShowData, which ignores an empty
        ' value.
        If RadioButton4.Checked = True Or RadioButton6.Checked = True Then
            Dim FormSeek As New Frm_seekarcard
            FormSeek.Location = New Point(159, 101)
            FormSeek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
        End If
        If RadioButton5.Checked = True Then
            Dim FormSeek As New Frm_seekservicecode
            FormSeek.Location = New Point(159, 101)
            FormSeek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
        End If
    End Sub
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        ' BtnSeek2 is visible only in the by-service-code mode, where ShowData writes its result
        ' to TxtCode2.
        If RadioButton2.Checked = True Then
            Dim FormSeek As New Frm_seekservicecode
            FormSeek.Location = New Point(159, 101)
            FormSeek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the table that matches the checked radio button. It writes the stored
    ''' code back to TxtCode1 or TxtCode2 and puts the description in mDes. When no row matches, the
    ''' text boxes keep their contents and mDes stays empty.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim Command As New OleDbCommand
        Dim Sql As String
        Try
            ' An empty code returns before the connection is touched, so nothing is queried when
            ' the lookup produced no value.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            ' myConn is shared with the other methods, so it is closed if still open and then
            ' reopened with myStrConn to start from a known state.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Cleared first so that a description from an earlier lookup never survives a lookup
            ' that finds no row.
            mDes = ""
            If RadioButton2.Checked = True Then
                Sql = "Select * From Servicecode Where Servicecode=?"
                With Command
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                    .Connection = myConn
                    Dim myReader As OleDbDataReader
                    myReader = .ExecuteReader
                    ' Read is called before HasRows is tested. With no row, Read returns False,
                    ' HasRows is False and the fields are left alone.
                    myReader.Read()
                    If myReader.HasRows Then
                        TxtCode2.Text = myReader.Item("Servicecode")
                        ' Appending an empty string turns a DBNull description into an empty
                        ' string, so the comparison does not fail on a null column.
                        If myReader.Item("Servicedes") & "" <> "" Then
                            mDes = myReader.Item("Servicedes")
                        Else
                            mDes = ""
                        End If
                    End If
                    myReader.Close()
                End With
            End If
            ' RadioButton4 and RadioButton6 both look up Arcardhead by Contractno and write the
            ' result to TxtCode1.
            If RadioButton4.Checked = True Or RadioButton6.Checked = True Then
                Sql = "Select * From Arcardhead Where Contractno=?"
                With Command
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                    .Connection = myConn
                    Dim myReader As OleDbDataReader
                    myReader = .ExecuteReader
                    myReader.Read()
                    If myReader.HasRows Then
                        TxtCode1.Text = myReader.Item("Contractno")
                        ' The contract description is Artitle and Arname joined by a space, built
                        ' only when Arname is non-empty. For example, Artitle "T" and Arname "N"
                        ' give "T N".
                        If myReader.Item("Arname") & "" <> "" Then
                            mDes = myReader.Item("Artitle") & " " & myReader.Item("Arname")
                        Else
                            mDes = ""
                        End If
                    End If
                    myReader.Close()
                End With
            End If
            ' RadioButton5 reuses the service-code query but writes to TxtCode1 instead of
            ' TxtCode2.
            If RadioButton5.Checked = True Then
                Sql = "Select * From Servicecode Where Servicecode=?"
                With Command
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                    .Connection = myConn
                    Dim myReader As OleDbDataReader
                    myReader = .ExecuteReader
                    myReader.Read()
                    If myReader.HasRows Then
                        TxtCode1.Text = myReader.Item("Servicecode")
                        If myReader.Item("Servicedes") & "" <> "" Then
                            mDes = myReader.Item("Servicedes")
                        Else
                            mDes = ""
                        End If
                    End If
                    myReader.Close()
                End With
            End If
            ' The connection is closed here on success and in the Catch on failure. A failed query
            ' shows the exception text in a warning box instead of propagating.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Builds the filtered query and report for the checked mode, fills a DataSet and shows the
    ''' report preview. Returns silently when printing is not permitted.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then
            Exit Sub
        End If
        Try
            Dim MyreportReport As New Stimulsoft.Report.StiReport
            Dim ReportName As String
            Dim MyCommand As New OleDbCommand
            Dim sql As String
            Dim DATA_TABLE As String
            ' Values for the ? placeholders, added in the same order as the placeholders appear in
            ' sql. The order matters because OleDb binds parameters by position, not by name.
            Dim ParamValues As New List(Of String)
            ' The wait cursor is restored in Finally on every path, including the empty-result
            ' exit.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every mode filters Days between the two pickers. The dates pass through SeekDate and
            ' are concatenated into the SQL text, while codes and status are passed as parameters.
            If RadioButton1.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebyday.mrt")
                sql = "Select * From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                sql = sql & " Order By Days"
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                ' The layout is loaded and compiled before the report's named values Companyname,
                ' Printname and ShowCondition are set.
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                ' ShowCondition is the caption describing the filter. It is built from the
                ' pickers' displayed text, not from the DateTime values used in the query.
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
            End If
            If RadioButton2.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebycode.mrt")
                sql = "Select * From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' The service code comes from TxtCode2, the box ShowData fills in this mode.
                sql = sql & " And Servicecode =? "
                ParamValues.Add(TxtCode2.Text)
                sql = sql & " Order By Days"
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสการติดตาม : " & TxtCode2.Text & "  : " & mDes
            End If
            If RadioButton3.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebystatus.mrt")
                sql = "Select * From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                sql = sql & " And Status =? "
                ' Only the first character of the combo text is used as the Status value. For
                ' example, an entry whose text begins with "1" matches rows with Status "1".
                ParamValues.Add(Mid(ComboStatus.Text, 1, 1))
                sql = sql & " Order By Days "
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text
            End If
            If RadioButton4.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebycontract.mrt")
                sql = "Select * From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                sql = sql & " And Contractno =? "
                ' This mode has two parameters: the contract number first, then the status,
                ' matching the order of the two ? marks.
                ParamValues.Add(TxtCode1.Text)
                sql = sql & " And Status =? "
                ParamValues.Add(Mid(ComboStatus.Text, 1, 1))
                sql = sql & " Order By Contractno "
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " เลขสัญญา : " & TxtCode1.Text & "  : " & mDes & " สถานะ : " & ComboStatus.Text
            End If
            If RadioButton5.Checked = True Then
                ReportName = (myReportPath & "\Rep_serviceallbycode.mrt")
                ' Summary mode groups rows by service code and description and sums Total into
                ' Totals, so the report gets one row per service code rather than one per service
                ' record.
                sql = "Select Servicecode,Servicedes,Sum(Total) As Totals From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                sql = sql & " And Status =? "
                ParamValues.Add(Mid(ComboStatus.Text, 1, 1))
                sql = sql & " Group By Servicecode,Servicedes "
                sql = sql & " Order By Servicecode "
                ' The table name stays View_service even for grouped queries, so every report
                ' binds to the same data source name.
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text
            End If
            If RadioButton6.Checked = True Then
                ReportName = (myReportPath & "\Rep_serviceallbycontract.mrt")
                ' Same summary shape as the service-code mode, grouped by contract number, title
                ' and name.
                sql = "Select Contractno,Artitle,Arname,Sum(Total) As Totals  From View_service "
                sql = sql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                sql = sql & " And Status =? "
                ParamValues.Add(Mid(ComboStatus.Text, 1, 1))
                sql = sql & " Group By Contractno,Artitle,Arname "
                sql = sql & " Order By Contractno "
                DATA_TABLE = "View_service"
                MyreportReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyreportReport.Load(ReportName)
                MyreportReport.Compile()
                MyreportReport.Item("Companyname") = myCompanyName
                MyreportReport.Item("Printname") = myUserName
                MyreportReport.Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text
            End If
            ' The adapter runs on the already opened myConn. Parameters are attached here, after
            ' the mode branches, in ParamValues order.
            Dim MyAdapter As New OleDbDataAdapter(sql, myConn)
            For Each ParamValue As String In ParamValues
                MyAdapter.SelectCommand.Parameters.AddWithValue("?", ParamValue)
            Next
            Dim MyDataSet As New DataSet
            MyAdapter.Fill(MyDataSet, DATA_TABLE)
            ' An empty result shows an information message and exits. The Finally block still
            ' resets the cursor and closes the connection.
            If MyDataSet.Tables(DATA_TABLE).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' RegData hands the filled DataSet to the report, which reads it through the
            ' View_service table name.
            MyreportReport.RegData(MyDataSet)
            MyreportReport.Show()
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
    ''' Opens the report designer for the checked mode's .mrt file, supplying View_service rows so
    ''' the designer has columns and data to lay out against. Returns silently without design
    ''' permission.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If
        Dim myReport As New Stimulsoft.Report.StiReport
        Try
            Dim ReportName As String
            Dim Sql As String
            Dim myAdapter As OleDbDataAdapter
            Dim myDataSet As DataSet
            Dim DATA_TABLE As String
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebyday.mrt")
                ' Design queries ignore dates, codes and status. Even the summary modes load the
                ' plain view rather than the grouped columns used when printing.
                Sql = "Select * From View_service Order By Days"
            End If
            If RadioButton2.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebycode.mrt")
                Sql = "Select * From View_service Order By Days"
            End If
            If RadioButton3.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebystatus.mrt")
                Sql = "Select * From View_service Order By Days"
            End If
            If RadioButton4.Checked = True Then
                ReportName = (myReportPath & "\Rep_servicebycontract.mrt")
                Sql = "Select * From View_service Order By Contractno"
            End If
            If RadioButton5.Checked = True Then
                ReportName = (myReportPath & "\Rep_serviceallbycode.mrt")
                Sql = "Select * From View_service Order By Days"
            End If
            If RadioButton6.Checked = True Then
                ReportName = (myReportPath & "\Rep_serviceallbycontract.mrt")
                Sql = "Select * From View_service Order By Contractno"
            End If
            DATA_TABLE = "View_service"
            myAdapter = New OleDbDataAdapter(Sql, myConn)
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, DATA_TABLE)
            ' With no rows at all, the designer is not opened and the Finally block still closes
            ' the connection.
            If myDataSet.Tables(DATA_TABLE).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            myReport.Compile()
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(ReportName)
            myReport.RegData(myDataSet)
            myReport.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name and copies its three
    ''' flags into the fields. It disables the print and design toolbar buttons when those flags are
    ''' off. With no matching row, the fields keep their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim Command As New OleDbCommand
        Dim MyForm As String
        ' The form's Name is matched against Permission's Formname column, so renaming the form
        ' changes which row applies.
        MyForm = Me.Name
        Dim Sql As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Permission Where Personcode=? "
            Sql = Sql & "And Formname=?"
            With Command
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", MyForm)
                .Connection = myConn
                Dim myReader As OleDbDataReader
                myReader = .ExecuteReader
                myReader.Read()
                If myReader.HasRows Then
                    ' The columns are assigned directly to Boolean fields, relying on Visual
                    ' Basic's implicit conversion of the stored values.
                    mCanopen = myReader.Item("Canopen")
                    mCanprint = myReader.Item("Canprint")
                    mCandesign = myReader.Item("Candesign")
                    If mCanprint = False Then
                        ToolStripPrint.Enabled = False
                    End If
                    If mCanopen = False Then
                        myConn.Close()
                    End If
                    If mCandesign = False Then
                        ToolStripDesign.Enabled = False
                    End If
                End If
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each radio click handler shows only the inputs its mode uses and empties the code boxes, so
    ''' a code picked in one mode can't leak into another mode's query. The by-day mode needs just
    ''' the date range.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = False
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' By-service-code mode shows the dates plus TxtCode2 and its seek button. PrintData reads
    ''' TxtCode2 as the single code parameter.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label3.Text = "รหัสการติดตาม"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = False
        TxtCode2.Visible = True
        TxtCode2.Text = ""
        BtnSeek2.Visible = True
    End Sub
    ''' <summary>
    ''' By-status mode shows the dates plus the status combo, whose first character becomes the
    ''' Status parameter.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label3.Text = "สถานะ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' By-contract mode shows the dates, the status combo, and TxtCode1 with its contract seek
    ''' button. PrintData uses both TxtCode1 and the status.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label3.Text = "สถานะ"
        Label4.Text = "เลขสัญญา"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Service-total mode shows only the dates and status. The code box and seek button stay hidden
    ''' because the grouped query filters on status alone.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label3.Text = "สถานะ"
        Label4.Text = "รหัสการติดตาม"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
    End Sub
    ''' <summary>
    ''' Contract-total mode shows the same inputs as the service-total mode: dates and status only.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label3.Text = "สถานะ"
        Label4.Text = "เลขสัญญา"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboStatus.Visible = True
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        BtnSeek2.Visible = False
    End Sub

End Class
