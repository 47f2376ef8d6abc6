' Windows Forms screen that prints and designs hire-purchase receivable card reports from the
' Arcardhead table and the View_arcard view, using Stimulsoft report templates under myReportPath.
' Six radio buttons choose the report mode. Each mode's click handler rearranges the same labels,
' text boxes and combos into the filter fields that mode needs. PrintData builds the SQL for the
' checked mode, loads and compiles the matching .mrt template, passes heading variables and shows
' the preview. The dateline mode instead assembles its rows one contract at a time with several
' lookups. DesignReport opens the same templates in the designer over unfiltered data. Every
' database step shares the global myConn, which is reset at the start of each routine and closed
' when it ends.
Imports DevComponents.DotNetBar
Imports System
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Windows.Forms.Clipboard
Imports System.Drawing.Image
Imports System.Drawing.Graphics
Imports System.Data.Common
Imports System.Math
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Engine
Imports Stimulsoft.Report.Viewer
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Controls

''' <summary>
''' One form with no constructor logic. The form's state lives in its controls and in the three
''' permission flags, which gate printing and designing.
''' </summary>
Public Class Frm_reparcard
    ''' <summary>
    ''' The permission flags start True, so if CleckPermission finds no Permission row for the user
    ''' and form, printing and designing stay allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    Dim mDes As String

    ''' <summary>
    ''' Permissions are read before ClearText runs, so the toolbar buttons are already disabled
    ''' before the form is first shown in its default layout.
    ''' </summary>
    Private Sub Frm_reparcard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek1, "ค้นหารหัส")
        ToolTip.SetToolTip(Me.BtnSeek2, "ค้นหารหัส")
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F4 to F6 and F9
    ''' call the same routines as the toolbar, so the permission checks inside PrintData and
    ''' DesignReport also apply to the keys.
    ''' </summary>
    Private Sub Frm_reparcard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then   'เคลียร์
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then   'พิมพ์
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then   'ออกแบบรายงาน
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then   'ออก
            Me.Close()
        End If
    End Sub

    Private Sub Frm_reparcard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character itself is marked
        ' handled here and no control processes it further.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to the date-range mode. Setting RadioButton1.Checked in code does not raise
    ''' its Click event, so this routine repeats the layout work of RadioButton1_Click itself and
    ''' ends with SetLocationNormal.
    ''' </summary>
    Private Sub ClearText()
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Visible = False
        TxtCode2.Text = ""
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label3.Text = "นำส่งภาษี"
        Label4.Text = "สถานะการ์ด"
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        ' Each of the three combos must hold at least one item, because setting SelectedIndex to 0
        ' on an empty ComboBox throws. Index 0 of ComboArtype is also the value that PrintData
        ' reads as "no Artype filter".
        ComboStgroup.SelectedIndex = 0
        ComboArtype.SelectedIndex = 0
        ComboCardstatus.SelectedIndex = 0
        Call SetLocationNormal()
    End Sub
    ''' <summary>
    ''' The lookup button next to the first code box only acts in the ID mode (RadioButton3). It
    ''' opens the lookup form modally, so the next line runs only after the dialog closes.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim frm As New Frm_seekarhistory
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            ' The lookup form hands back its choice through the shared global myFormParameterStrA.
            ' Whatever value that global holds when the dialog closes is copied into the box.
            TxtCode1.Text = myFormParameterStrA
        End If
    End Sub
    ''' <summary>
    ''' The second lookup button serves two modes with two different lookup forms. In ID mode it
    ''' fills the upper end of the ID range; in contract mode (RadioButton5) it fills the
    ''' contract-number prefix, since TxtCode2 is then the only code box shown.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton3.Checked = True Then
            Dim frm As New Frm_seekarhistory
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            TxtCode2.Text = myFormParameterStrA
        End If
        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seekarcard
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            TxtCode2.Text = myFormParameterStrA
        End If

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Builds and previews the report for whichever radio button is checked. Each mode sets des
    ''' (the template path), sql and View (the DataSet table name the template binds to). The
    ''' dateline mode builds its DataSet itself. All other modes fill the DataSet once at the end
    ''' with the collected sqlParams. Any exception is shown in a message box, and Finally always
    ''' restores the cursor and closes myConn.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then
            Exit Sub
        End If
        Try
            Dim Report As New StiReport
            Dim sql As String
            Dim View As String
            Dim des As String
            Dim myCmd As New OleDbCommand
            Dim myReader As OleDbDataReader
            Dim ds As DataSet
            Dim da As OleDbDataAdapter
            ' Holds values for the OleDb "?" placeholders in the order they appear in sql. Only
            ' the ID and contract modes add to it, and OleDb binds these by position, not by name.
            Dim sqlParams As New List(Of Object)

            Cursor.Current = Cursors.WaitCursor
            ' The shared connection may still be open from another screen, so it is closed and
            ' reopened with the current connection string before any query runs.
            With myConn
                If .State = ConnectionState.Open Then   'ถ้าสถานะ Database ยัง Open อยู่
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'เลือกการ์ดลูกหนี้เช่าซื้อตามวันที่ทำสัญญา 
            If RadioButton1.Checked = True Then
                ' Date-of-contract mode. The four If blocks below cover every pairing of
                ' "ComboArtype index 0" and "ComboCardstatus index 7", and they exclude each
                ' other, so sql is always assigned exactly once. Index 0 drops the Artype filter
                ' and index 7 drops the Cardstatus filter. Otherwise the first character of the
                ' combo text is used as the code: with Artype at index 0 and Cardstatus at index
                ' 3, only the first block runs and it filters Cardstatus alone.
                des = myReportPath & "\Rep_arcardbydays.mrt"
                'ทุกสถานะ 
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) _
                            & " And " & SeekDate(Txtdayend.DateTime) & " "
                    'ระบุสถานะการ์ด
                    sql += " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' Rows are sorted by the contract date in this mode, while the other
                    ' Arcardhead modes sort by Contractno or IDCard.
                    sql += " Order By Days"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) _
                            & " And " & SeekDate(Txtdayend.DateTime) & " "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Days"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) _
                            & " And " & SeekDate(Txtdayend.DateTime) & " "
                    sql += " Order By Days"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) _
                            & " And " & SeekDate(Txtdayend.DateTime) & " "
                    'ระบุสถานะการ์ด
                    sql += " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Days"
                End If
                ' The DataSet table name must match the data source name inside the .mrt template,
                ' or the report has nothing to bind.
                View = "Arcardhead"
                Report.ScriptLanguage = StiReportLanguageType.VB
                ' Order matters: the template is loaded, then compiled, and only then are the
                ' named variables set, by indexing the compiled report.
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                ' ShowCondition is a printed summary of the chosen filters. It repeats the visible
                ' text of the date boxes and combos, not the single-character codes sent to SQL.
                Report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text _
                                           & "  สถานะการ์ด :  " & ComboCardstatus.Text _
                                              & " นำส่ง : " & ComboArtype.Text
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามสถานะการ์ด 
            If RadioButton2.Checked = True Then
                ' Card-status mode has no date range; only the two combos filter. When Artype is
                ' at index 0 and Cardstatus at index 7, every Arcardhead row is selected.
                des = myReportPath & "\Rep_arcardbycardstatus.mrt"
                'ทุกสถานะ 
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุสถานะการ์ด
                    sql += " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุสถานะนำส่งภาษี
                    sql += " Where  Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุสถานะการ์ด
                    sql += " Where  Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                View = "Arcardhead"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = "  สถานะการ์ด :  " & ComboCardstatus.Text & " นำส่ง : " & ComboArtype.Text
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามรหัสผู้เช่าซื้อ
            If RadioButton3.Checked = True Then
                ' ID mode filters an inclusive IDCard range taken from the two code boxes. Neither
                ' the combos nor the dates are used.
                des = myReportPath & "\Rep_arcardbyID.mrt"
                sql = "Select * From Arcardhead "
                ' The first placeholder takes TxtCode1 and the second takes TxtCode2, matching the
                ' order of the two Add calls. Swapping those calls would swap the range ends.
                sql += " Where IDCard Between ? And  ? "
                sqlParams.Add(TxtCode1.Text)
                sqlParams.Add(TxtCode2.Text)
                sql += " Order By IDCard"
                View = "Arcardhead"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = "  ตั้งแต่รหัส :  " & TxtCode1.Text & " ถึงรหัส : " & TxtCode2.Text
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามประเภทสินค้า
            If RadioButton4.Checked = True Then
                ' Product-group mode always filters on the first character of ComboStgroup. The
                ' card-status and Artype filters are added by the same index-0 and index-7 rule
                ' used in the other modes.
                des = myReportPath & "\Rep_arcardbystgroup.mrt"
                'ทุกสถานะ 
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุประเภทสินค้า
                    sql += " Where Stgroup='" & Mid(ComboStgroup.Text, 1, 1) & "' "
                    'ระบุสถานะการ์ด
                    sql += " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุประเภทสินค้า
                    sql += " Where Stgroup='" & Mid(ComboStgroup.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่ง
                    sql += " And  Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "

                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุประเภทสินค้า
                    sql += " Where Stgroup='" & Mid(ComboStgroup.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    'ระบุประเภทสินค้า
                    sql += " Where Stgroup='" & Mid(ComboStgroup.Text, 1, 1) & "' "
                    sql += " And  Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "

                    sql += " Order By Contractno "
                End If

                View = "Arcardhead"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = " ประเภทสินค้า : " & ComboStgroup.Text _
                                            & "  สถานะการ์ด :  " & ComboCardstatus.Text _
                                              & " นำส่ง : " & ComboArtype.Text
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามเลขสัญญา
            If RadioButton5.Checked = True Then
                des = myReportPath & "\Rep_arcardbycontract.mrt"
                ' The parameter is added before sql is built because all four blocks below use the
                ' same single "Like ?" placeholder. Appending % makes it a prefix match: entering
                ' C01 matches every Contractno that starts with C01.
                sqlParams.Add(TxtCode2.Text & "%")
                'ทุกสถานะ 
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Contractno Like ? "
                    'ระบุสถานะการ์ด
                    sql += " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Contractno Like ? "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And  Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Contractno Like ? "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select * From Arcardhead "
                    sql += " Where Contractno Like ? "
                    sql += " And  Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Order By Contractno "
                End If

                View = "Arcardhead"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = " เลขสัญญา : " & TxtCode2.Text _
                                            & "  สถานะการ์ด :  " & ComboCardstatus.Text _
                                              & " นำส่ง : " & ComboArtype.Text
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามวันครบอายุสัญญา
            If RadioButton6.Checked = True Then
                ' Dateline mode builds its rows in code instead of one query. A grouped query
                ' lists the candidate contracts. For each one, the dateline of its highest item is
                ' checked against the date range, and rows that pass are copied into a DataTable
                ' whose columns follow the aliases below. That table is what the template
                ' receives.
                des = myReportPath & "\Rep_arcardbydateline.mrt"
                'สร้าง dataset  ใหม่ ?
                Dim da2 As OleDbDataAdapter
                Dim ds2 As DataSet
                Dim dt As DataTable


                Dim dr As DataRow
                ' This query only supplies the table shape. Its aliased column names (Contractnos,
                ' Arnames, Dayss and so on) are the names the rows added below must use and the
                ' template reads, under table name View_arcard.
                sql = " Select Contractno As Contractnos , Arname As Arnames,Days As Dayss, Dateline As Datelines, "
                sql += " Item As Item, Daypay As Daypay, Loan_remain As Loan_remains,Interres_remain As Interres_remains, "
                sql += " Tax_remain As Tax_remains, All_remain As All_remains, Artype As Artype "
                sql += " From View_arcard  Where Contractno='Blank'"
                da = New OleDbDataAdapter(sql, myConn)
                ds = New DataSet
                da.Fill(ds, "View_arcard")
                ' dt is the table inside ds. Rows added to dt therefore end up in the DataSet that
                ' RegData receives at the end.
                dt = ds.Tables("View_arcard")
                'ทุกสถานะ 
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    'ระบุสถานะการ์ด
                    sql = "Select Contractno,Artitle,Arname,Days,Max(Item) As Items, Artype "
                    ' Returns one row per contract group, with its highest Item exposed as Items.
                    ' The card-status and Artype filters follow the same index-0 and index-7 rule
                    ' as the other modes. No date filter is applied here; the date range is
                    ' checked per contract in the loop.
                    sql += "  From View_arcard "
                    sql += " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    sql += " Group By Contractno,Artitle,Arname,Days, Artype "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    'ระบุสถานะนำส่งภาษี
                    sql = "Select Contractno,Artitle,Arname,Days,Max(Item) As Items, Artype "
                    sql += "  From View_arcard "
                    sql += " Where Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Group By Contractno,Artitle,Arname,Days, Artype "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    sql = "Select Contractno,Artitle,Arname,Days,Max(Item) As Items, Artype "
                    sql += "  From View_arcard "
                    sql += " Group By Contractno,Artitle,Arname,Days, Artype "
                    sql += " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    sql = "Select Contractno,Artitle,Arname,Days,Max(Item) As Items, Artype "
                    sql += "  From View_arcard "
                    'ระบุสถานะการ์ด
                    sql += " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    'ระบุสถานะนำส่งภาษี
                    sql += " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    sql += " Group By Contractno,Artitle,Arname,Days, Artype "
                    sql += " Order By Contractno"
                End If

                da2 = New OleDbDataAdapter(sql, myConn)
                ds2 = New DataSet
                da2.Fill(ds2, "View_arcard")
                ' The grouped rows are bound to the grid and walked by moving the grid's focused
                ' row, so every cell read below comes from the focused row. MoveFirst and the
                ' MoveNext at the end of each pass keep the loop counter and the focused row in
                ' step.
                GridControl.DataSource = ds2.Tables("View_arcard")
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()
                    Dim year As String
                    Dim myDateline As Date
                    Dim maxitem As Integer
                    Dim maxitem2 As Integer
                    Dim i As Integer
                    For i = 0 To GridView.RowCount - 1
                        ' year holds the focused row's Contractno. It is concatenated into every
                        ' per-contract query below.
                        year = GridView.GetFocusedRowCellValue("Contractno")
                        ' Finds the Dateline stored on the contract's highest item, the Items
                        ' value from the grouped query.
                        sql = "Select  Dateline "
                        sql += " From View_arcard "
                        sql += " Where Contractno ='" & year & "' "
                        sql &= " And Item =" & GridView.GetFocusedRowCellValue("Items") & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                        End With
                        ' All lookups share myCmd and the single connection, and each reader is
                        ' closed before the next ExecuteReader, because an OleDb connection serves
                        ' only one open reader at a time.
                        myReader = myCmd.ExecuteReader
                        myReader.Read()
                        If myReader.HasRows = True Then
                            myDateline = myReader("Dateline")
                        End If
                        myReader.Close()

                        '------------------------------------------------------------------
                        'get contractno Where dateline bett   
                        '------------------------------------------------------------------
                        sql = "Select  * From View_arcard "
                        ' The contract is kept only if that last dateline falls inside the chosen
                        ' date range. The query repeats the exact dateline and also applies the
                        ' range, so any returned row means it passed.
                        sql += " Where Contractno ='" & year & "' "
                        sql += " And Dateline =" & SeekDate(myDateline) & " "
                        sql += " And Dateline  Between " & SeekDate(Txtdaybegin.DateTime) _
                                & " And " & SeekDate(Txtdayend.DateTime) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = sql
                            .Connection = myConn
                        End With
                        myReader = myCmd.ExecuteReader
                        myReader.Read()
                        If myReader.HasRows = True Then
                            ' The range-check reader is closed before the same command is reused
                            ' for the next lookups.
                            myReader.Close()
                            dr = dt.NewRow()
                            dr("Contractnos") = year
                            ' The name column joins Artitle and Arname with a space; the grouped
                            ' query kept both columns for this purpose.
                            dr("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                            dr("Dayss") = GridView.GetFocusedRowCellValue("Days")
                            dr("Artype") = GridView.GetFocusedRowCellValue("Artype")
                            'get maxitem
                            sql = "Select  Max(Item) As Items "
                            ' maxitem becomes the highest Item whose Status is 'Y' for this
                            ' contract. It chooses the row whose remaining balances are reported.
                            sql += " From View_arcard "
                            sql += " Where Contractno ='" & year & "' "
                            sql += " And Status ='Y' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Connection = myConn
                            End With
                            myReader = myCmd.ExecuteReader
                            myReader.Read()
                            If myReader.HasRows = True Then
                                ' MAX over no matching rows still returns one row holding NULL. So
                                ' a contract with no 'Y' item takes this branch and gets maxitem
                                ' 0, not the else branch below.
                                If IsDBNull(myReader("Items")) = False Then
                                    maxitem = myReader("Items")
                                Else
                                    maxitem = 0
                                End If
                                dr("Item") = maxitem
                            Else
                                dr("Item") = 0.0
                            End If
                            myReader.Close()

                            ' Reads payment date and the remaining loan, interest, tax and total
                            ' from the 'Y' row at maxitem. For example, if items 1 to 4 are 'Y',
                            ' the balances come from item 4.
                            sql = "Select  Daypay,Loan_remain,Interres_remain,Tax_remain,All_remain "
                            sql += " From View_arcard "
                            sql += " Where Contractno ='" & year & "' "
                            sql += " And  Item =" & maxitem & " "
                            sql += " And Status ='Y' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Connection = myConn
                            End With
                            myReader = myCmd.ExecuteReader
                            myReader.Read()
                            If myReader.HasRows = True Then
                                dr("Daypay") = myReader("Daypay")
                                dr("Loan_remains") = myReader("Loan_remain")
                                dr("Interres_remains") = myReader("Interres_remain")
                                dr("Tax_remains") = myReader("Tax_remain")
                                dr("All_remains") = myReader("All_remain")
                            Else
                                ' With no 'Y' row at maxitem (such as maxitem 0), the balances
                                ' fall back to item 1 with Status 'N'.
                                myReader.Close()
                                sql = "Select  Daypay,Loan_remain,Interres_remain,Tax_remain,All_remain "
                                sql += " From View_arcard "
                                sql += " Where Contractno ='" & year & "' "
                                sql += " And  Item =1 "
                                sql += " And Status ='N' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = sql
                                    .Connection = myConn
                                End With
                                myReader = myCmd.ExecuteReader
                                myReader.Read()
                                If myReader.HasRows = True Then
                                    dr("Daypay") = myReader("Daypay")
                                    dr("Loan_remains") = myReader("Loan_remain")
                                    dr("Interres_remains") = myReader("Interres_remain")
                                    dr("Tax_remains") = myReader("Tax_remain")
                                    dr("All_remains") = myReader("All_remain")
                                Else
                                    ' If neither lookup finds a row, the four balances are set to
                                    ' zero and Daypay is left unset on the new row.
                                    dr("Loan_remains") = 0.0
                                    dr("Interres_remains") = 0.0
                                    dr("Tax_remains") = 0.0
                                    dr("All_remains") = 0.0
                                End If
                            End If
                            myReader.Close()
                            '------------------------------------------------------------------
                            'get Dateline 
                            '------------------------------------------------------------------

                            sql = "Select  Max(Item) As Items "
                            ' The reported dateline comes from the contract's highest item
                            ' regardless of Status. For example, with items 1 to 12 and only 1 to
                            ' 4 paid, balances come from item 4 but the dateline comes from item
                            ' 12.
                            sql += " From View_arcard "
                            sql += " Where Contractno ='" & year & "' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Connection = myConn
                            End With
                            myReader = myCmd.ExecuteReader
                            myReader.Read()
                            If myReader.HasRows = True Then
                                If IsDBNull(myReader("Items")) = False Then
                                    maxitem2 = myReader("Items")
                                Else
                                    maxitem2 = 0
                                End If
                            Else
                                maxitem2 = 0
                            End If
                            myReader.Close()
                            sql = "Select  Dateline From View_arcard "
                            sql += " Where Contractno ='" & year & "' "
                            sql += " And  Item =" & maxitem2 & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Connection = myConn
                            End With
                            myReader = myCmd.ExecuteReader
                            myReader.Read()
                            If myReader.HasRows = True Then
                                dr("Datelines") = myReader("Dateline")
                            Else
                                ' When no row matches, the current date and time is written
                                ' instead of leaving the column empty.
                                dr("Datelines") = Date.Now
                            End If

                            myReader.Close()
                            ' Only contracts that passed the range check reach this line.
                            ' Contracts outside the range add nothing to dt.
                            dt.Rows.Add(dr)
                        End If
                        myReader.Close()
                        ' Advances focus to the next grid row for the next pass. This runs whether
                        ' or not the contract was added.
                        GridView.MoveNext()
                    Next i
                End If
                ' Matches the table name under which the template table was filled, so the report
                ' binds to the rows built above.
                View = "View_arcard"
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(des)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text _
                                           & "  สถานะการ์ด :  " & ComboCardstatus.Text _
                                              & " นำส่ง : " & ComboArtype.Text


            End If
            ' The dateline DataSet is already built, so it only needs the empty check. The other
            ' modes run their one query here with the collected parameters.
            If RadioButton6.Checked = True Then
                If ds.Tables(View).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            Else
                da = New OleDbDataAdapter(sql, myConn)
                For Each sqlParam As Object In sqlParams
                    ' Every placeholder is named "?" because OleDb binds by position. The list
                    ' order must therefore match the order of the ? marks in sql.
                    da.SelectCommand.Parameters.AddWithValue("?", sqlParam)
                Next
                ds = New DataSet
                da.Fill(ds, View)
                ' An empty result stops with a message before the template receives data, and the
                ' preview is not shown.
                If ds.Tables(View).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ' The whole DataSet is registered with the report, and its table name (View) must
            ' match what the template expects. Show opens the preview window.
            Report.RegData(ds)
            Report.Show()
            myConn.Close()

        Catch ex As Exception
            ' Any failure in building the SQL, querying, or loading and compiling the template
            ' ends here with the exception text. The cursor and connection are still reset in
            ' Finally.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer on the template for the checked mode. It registers unfiltered
    ''' data from the same table or view, so the designer has real columns and rows to show. It is
    ''' gated by mCandesign like the toolbar button, so F6 also respects the permission.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If
        Dim Report As New StiReport
        Try
            Dim sql, View, des As String
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then   'ถ้าสถานะ Database ยัง Open อยู่
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'เลือกการ์ดลูกหนี้เช่าซื้อตามวันที่ทำสัญญา 
            If RadioButton1.Checked = True Then
                des = myReportPath & "\Rep_arcardbydays.mrt"
                ' The design data is the whole table in contract order. None of the form's filters
                ' apply here.
                sql = "Select * From Arcardhead Order By Contractno"
                View = "Arcardhead"
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามสถานะการ์ด 
            If RadioButton2.Checked = True Then
                des = myReportPath & "\Rep_arcardbycardstatus.mrt"
                sql = "Select * From Arcardhead Order By Contractno"
                View = "Arcardhead"
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามรหัสผู้เช่าซื้อ
            If RadioButton3.Checked = True Then
                des = myReportPath & "\Rep_arcardbyID.mrt"
                sql = "Select * From Arcardhead Order By Contractno"
                View = "Arcardhead"
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามประเภทสินค้า
            If RadioButton4.Checked = True Then
                des = myReportPath & "\Rep_arcardbystgroup.mrt"
                sql = "Select * From Arcardhead Order By Contractno"
                View = "Arcardhead"
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามเลขสัญญา
            If RadioButton5.Checked = True Then
                des = myReportPath & "\Rep_arcardbycontract.mrt"
                sql = "Select * From Arcardhead Order By Contractno"
                View = "Arcardhead"
            End If
            'เลือกการ์ดลูกหนี้เช่าซื้อตามวันครบอายุสัญญา
            If RadioButton6.Checked = True Then
                des = myReportPath & "\Rep_arcardbydateline.mrt"
                ' Dateline mode designs against the raw View_arcard columns rather than the
                ' aliased table PrintData builds.
                sql = "Select * From View_arcard Order By Contractno"
                View = "View_arcard"
            End If
            Dim da As New OleDbDataAdapter(sql, myConn)
            Dim ds As New DataSet
            da.Fill(ds, View)
            ' The designer is not opened when the source table has no rows.
            If ds.Tables(View).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            Report.Compile()
            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(des)
            ' RegData gives the designer the filled DataSet, and Design opens the designer window
            ' for the template at des.
            Report.RegData(ds)
            Report.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads this user's rights for this form from the Permission table and disables the matching
    ''' toolbar buttons. When no row exists, the flags keep their True defaults and nothing is
    ''' disabled. PrintData and DesignReport check the flags again, so the function keys follow the
    ''' same rights.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDbCommand()
        ' The form's Name is the key stored in Permission.Formname, so renaming the form changes
        ' which permission row applies.
        Dim Formname As String = Me.Name
        Dim myReader As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim sql As String
            ' Two positional placeholders: the first binds myUserCode and the second binds
            ' Formname, in the order of the AddWithValue calls below.
            sql = "Select * From Permission Where Personcode=? "
            sql = sql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", Formname)
            End With
            myReader = myCmd.ExecuteReader
            myReader.Read()
            If myReader.HasRows = True Then
                ' The three columns are assigned straight to Boolean fields, so each must hold a
                ' value that converts to Boolean. A NULL would raise an exception that the Catch
                ' below reports.
                mCanopen = myReader("Canopen")
                mCanprint = myReader("Canprint")
                mCandesign = myReader("Candesign")
                If mCanprint = False Then 'ไม่มีสิทธิ์พิมพ์ ให้ Disenable Print
                    ToolStripPrint.Enabled = False
                End If
                If mCanopen = False Then 'ไม่มีสิทธิ์เรียกดู ให้ ปิด
                    myConn.Close()
                End If
                If mCandesign = False Then 'ไม่มีสิทธิ์ออกแบบ ให้ Disenable Print
                    ToolStripDesign.Enabled = False
                End If
            End If
            ' The connection is closed whether or not a permission row was found. Later routines
            ' reopen it themselves.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Restores the default two-column grid of labels and inputs: labels at x 32 and inputs at x
    ''' 136, with rows 26 pixels apart. The card-status, product-group and contract handlers move
    ''' controls away from this grid, so the other modes call this to put them back. ComboStgroup is
    ''' not repositioned here because it is hidden in every mode that calls it.
    ''' </summary>
    Private Sub SetLocationNormal()
        Label1.Location = New Point(32, 26)
        Label2.Location = New Point(32, 52)
        Label3.Location = New Point(32, 78)
        Label4.Location = New Point(32, 105)
        TxtCode1.Location = New Point(136, 23)
        TxtCode2.Location = New Point(136, 49)
        ComboArtype.Location = New Point(136, 75)
        ComboCardstatus.Location = New Point(136, 102)
        BtnSeek1.Location = New Point(322, 21)
        BtnSeek2.Location = New Point(322, 47)

    End Sub
    ''' <summary>
    ''' Date-of-contract mode shows the two date pickers and both combos in their default places. It
    ''' hides the code boxes and lookup buttons that PrintData does not use in this mode.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        Label3.Text = "นำส่งภาษี"
        Label4.Text = "สถานะการ์ด"
        Call SetLocationNormal()
    End Sub

    ''' <summary>
    ''' Card-status mode hides the date rows. It moves the Artype and card-status combos and their
    ''' labels up into the first two rows so no gap is left.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        ComboArtype.Location = New Point(136, 23)
        ComboCardstatus.Location = New Point(136, 48)
        Label3.Location = New Point(32, 26)
        Label4.Location = New Point(32, 52)
        Label3.Text = "นำส่งภาษี"
        Label4.Text = "สถานะการ์ด"
    End Sub

    ''' <summary>
    ''' ID mode shows the two code boxes and both lookup buttons, which BtnSeek1 and BtnSeek2 act on
    ''' only in this mode. It hides the dates and all combos because the ID query ignores them.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = False
        ComboCardstatus.Visible = False
        ComboStgroup.Visible = False
        Call SetLocationNormal()
    End Sub

    ''' <summary>
    ''' Product-group mode puts ComboStgroup on the first row, then card status, then Artype. Label3
    ''' and Label4 swap texts compared with the default layout so that they still sit beside the
    ''' right combos after the move.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Text = ""
        Label2.Text = "ประเภทสินค้า"
        Label3.Text = "สถานะการ์ด"
        Label4.Text = "นำส่งภาษี"
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = True
        Label2.Location = New Point(32, 26)
        Label3.Location = New Point(32, 52)
        Label4.Location = New Point(32, 78)
        ComboStgroup.Location = New Point(136, 23)
        ComboCardstatus.Location = New Point(136, 48)
        ComboArtype.Location = New Point(136, 75)

    End Sub

    ''' <summary>
    ''' Contract mode shows only TxtCode2 and its lookup button, moved up to the first row.
    ''' TxtCode2's text becomes the Like prefix in PrintData, and BtnSeek2 opens the contract lookup
    ''' form in this mode.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Text = ""
        Label2.Text = "เลขสัญญา"
        Label3.Text = "สถานะการ์ด"
        Label4.Text = "นำส่งภาษี"
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = False
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        Label2.Location = New Point(32, 26)
        Label3.Location = New Point(32, 52)
        Label4.Location = New Point(32, 78)
        TxtCode2.Location = New Point(136, 23)
        ComboCardstatus.Location = New Point(136, 48)
        ComboArtype.Location = New Point(136, 75)
        BtnSeek2.Location = New Point(322, 21)

    End Sub

    ''' <summary>
    ''' Dateline mode uses the same visible fields as date-of-contract mode. PrintData applies the
    ''' date range to each contract's last dateline instead of the contract date.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TxtCode1.Text = ""
        TxtCode2.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        Label3.Text = "นำส่งภาษี"
        Label4.Text = "สถานะการ์ด"
        Call SetLocationNormal()
    End Sub
End Class
