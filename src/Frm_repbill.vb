Imports System.Data.OleDb
Imports Stimulsoft.Report
''' <summary>
''' Prints one of four receipt reports, chosen by RadioButton1 to RadioButton4: by day, by one
''' contract, by pay type, or cancelled receipts. Every report is limited to the dates from
''' Txtdaybegin to Txtdayend.
''' </summary>
Public Class Frm_repbill
    ''' <summary>
    ''' Each flag starts True, and only a matching Permission row read in CleckPermission can turn
    ''' it off.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Title and name of the contract holder found by ShowData; only report 2 puts it in its heading.
    ''' </summary>
    Dim mDes As String
    Private Sub Frm_repbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        '-------------------
        Call CleckPermission()
        ' ClearText sets the default report choice and dates after the rights have been read.
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Only clear, print, design and close have keys here, since this form has no save or delete.
    ''' </summary>
    Private Sub Frm_repbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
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
    Private Sub Frm_repbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(13) is the carriage return from Enter. Swallowing it keeps the character from
        ' reaching the focused control after KeyDown has moved focus.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Both dates default to today, so printing straight away gives today's receipts by day.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        ' Setting Checked in code does not raise the Click handler below, so SetChoice is called
        ' directly.
        Call SetChoice()
        ' Index 0 needs at least one item in ComboPaytype, otherwise this line throws.
        ComboPaytype.SelectedIndex = 0
        RadioButton1.Focus()
    End Sub
    ''' <summary>
    ''' TxtCode1 and ComboPaytype share one position: report 2 shows the contract box and its seek
    ''' button, report 3 the pay type list, the others only the date range.
    ''' </summary>
    Private Sub SetChoice()
        ' The contract box is emptied on every switch, so a contract chosen for report 2 is lost
        ' once another report is picked.
        TxtCode1.Text = ""
        TxtCode1.Visible = RadioButton2.Checked
        BtnSeek1.Visible = RadioButton2.Checked
        ComboPaytype.Visible = RadioButton3.Checked
        ' Label3 is hidden for reports 1 and 4, so its text only needs setting in the two cases
        ' where it shows.
        Label3.Visible = RadioButton2.Checked Or RadioButton3.Checked
        If RadioButton2.Checked Then Label3.Text = "เลขสัญญา"
        If RadioButton3.Checked Then Label3.Text = "ชนิดการชำระ"
    End Sub
    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click
        Call SetChoice()
    End Sub
    ''' <summary>
    ''' Acts only for report 2. After the dialog closes, the code left in myFormParameterStrA is
    ''' looked up.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked Then
            Dim MyFrmSeek As New Frm_seekarcard
            MyFrmSeek.Location = New Point(159, 101)
            MyFrmSeek.ShowDialog(Me)
            '-----------------
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up a contract in Arcardhead. If found, it puts the contract number in TxtCode1 and the
    ''' holder's title and name in mDes. It opens and closes myConn itself.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim MyCmd As New OleDbCommand
        Dim MySQL As String
        Dim MyReader As OleDbDataReader
        Try : With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Reset before the lookup, so a code that matches nothing leaves mDes empty instead of
            ' showing the previous holder.
            mDes = ""
            MySQL = "Select * From Arcardhead Where Contractno=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = MySQL
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode & "")
                MyReader = .ExecuteReader()
            End With
            MyReader.Read()
            If MyReader.HasRows Then
                TxtCode1.Text = MyReader("Contractno")
                ' Title and name are joined with one space, and a null part becomes an empty
                ' string. For example, title "A" with no name gives "A ".
                mDes = MyReader("Artitle") & " " & MyReader("Arname")
            End If
            MyReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Billstatus '1' is a live receipt and '2' a cancelled one. Every report takes the date range as
    ''' its first two parameters; reports 2 and 3 add one more.
    ''' </summary>
    Private Sub PrintData()
        ' Builds the query, report file, table name and optional extra parameter from whichever
        ' radio button is checked, then fills a DataSet. The report is previewed with the company
        ' name, the printing user and the condition text as report variables.
        If mCanprint = False Then Exit Sub
        Try
            Dim MyReport As New StiReport()
            Dim MyDa As OleDbDataAdapter
            Dim MyDs As DataSet
            '-----------
            Dim SourceFileName As String = ""
            Dim MySQL As String = ""
            Dim TablePointer As String = "Billhead"
            ' Stays Nothing for reports 1 and 4, whose queries have only the two date markers.
            Dim SQLParam As String = Nothing
            ' Text shown on the report to describe the filter. Reports 2 and 3 append their own
            ' part below.
            Dim ShowCondition As String = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
            Cursor.Current = Cursors.WaitCursor
            If RadioButton1.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billbyday.mrt"
                MySQL = " Select * From Billhead Where Days Between ? And ? "
                MySQL += " And Billstatus = '1' Order By Days, RefNo"
            End If
            If RadioButton2.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billbycontract.mrt"
                ' Reading the contract again here makes mDes match whatever code is in the box,
                ' even one typed by hand. This call closes myConn, so it has to come before the
                ' connection is opened below.
                Call ShowData(TxtCode1.Text)
                MySQL = " Select * From Billhead Where Days Between ? And ? "
                MySQL += " And Contractno=? And Billstatus = '1' Order By Days, RefNo"
                ' Bound to the Contractno marker, which comes after the two dates.
                SQLParam = TxtCode1.Text
                ShowCondition += " เลขสัญญา : " & TxtCode1.Text & "  : " & mDes
            End If
            If RadioButton3.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billbypaytype.mrt"
                MySQL = " Select * From View_bill Where Days Between ? And ? "
                MySQL += " And Paytype=? And Billstatus = '1' Order By Contractno, Days"
                ' Pay type codes are two characters, e.g. "10 = ..." gives "10".
                SQLParam = Mid(ComboPaytype.Text, 1, 2)
                ' Report 3 reads View_bill, so the DataSet table takes that name for both the Fill
                ' and the row-count check.
                TablePointer = "View_bill"
                ShowCondition += " ชนิดการชำระ : " & ComboPaytype.Text
            End If
            If RadioButton4.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billbycancel.mrt"
                MySQL = " Select * From Billhead Where Days Between ? And ? "
                MySQL += " And Billstatus = '2' Order By Days, RefNo"
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            MyDa = New OleDbDataAdapter(MySQL, myConn)
            With MyDa.SelectCommand.Parameters
                ' Values are added in marker order: begin date, end date, then the contract or pay
                ' type code when there is one.
                .AddWithValue("?", CheckDate(Txtdaybegin.DateTime))
                .AddWithValue("?", CheckDate(Txtdayend.DateTime))
                If SQLParam IsNot Nothing Then .AddWithValue("?", SQLParam)
            End With
            MyDs = New DataSet
            MyDa.Fill(MyDs, TablePointer)
            '-----------------
            If MyDs.Tables(TablePointer).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            '------------------
            With MyReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(SourceFileName)
                ' Compile comes before the variables are set, because the indexer writes into the
                ' compiled report.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .Item("ShowCondition") = ShowCondition
                .RegData(MyDs)
                .Show()
            End With
            myConn.Close()
        Catch ex As Exception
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
    ''' Loads every row of the report's source without filters, so the designer sees the whole table.
    ''' </summary>
    Private Sub DesignReport()
        ' Opens the chosen report's layout in the designer with unfiltered data. Reports 1, 2 and
        ' 4 all get every Billhead row, and report 3 gets every View_bill row.
        If mCandesign = False Then Exit Sub
        Dim MyReport As New StiReport()
        Try
            Dim MyDa As OleDbDataAdapter
            Dim MyDs As DataSet
            Dim SourceFileName As String = myReportPath & "\" & "Rep_billbyday.mrt"
            ' These defaults match report 1. The checks below only swap the file and, for report
            ' 3, the source.
            Dim MySQL As String = "Select * From Billhead Order By Days"
            Dim TablePointer As String = "Billhead"
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton2.Checked Then SourceFileName = myReportPath & "\" & "Rep_billbycontract.mrt"
            If RadioButton3.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billbypaytype.mrt"
                MySQL = "Select * From View_bill Order By Contractno"
                TablePointer = "View_bill"
            End If
            If RadioButton4.Checked Then SourceFileName = myReportPath & "\" & "Rep_billbycancel.mrt"
            MyDa = New OleDbDataAdapter(MySQL, myConn)
            MyDs = New DataSet
            MyDa.Fill(MyDs, TablePointer)
            '-----------------
            If MyDs.Tables(TablePointer).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            '-----------------
            With MyReport
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(SourceFileName)
                .RegData(MyDs)
                .Design()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads this user's Permission row for this form's Name and uses only the open, print and
    ''' design columns. With no row, the True defaults stay.
    ''' </summary>
    Private Sub CleckPermission()
        Dim MyCmd As New OleDbCommand
        Dim MySQL As String
        Dim MyReader As OleDbDataReader
        Dim MyformName As String
        MyformName = Me.Name
        Try : With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'เช็คสิทธิการเรียกดู
            MySQL = "Select * From Permission Where Personcode=? "
            MySQL = MySQL & "And Formname=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = MySQL
                .Connection = myConn
                ' Concatenating with "" turns a Nothing user code into an empty string, so the
                ' lookup still runs.
                .Parameters.AddWithValue("?", myUserCode & "")
                .Parameters.AddWithValue("?", MyformName & "")
                MyReader = .ExecuteReader()
            End With
            MyReader.Read()
            If MyReader.HasRows Then
                mCanopen = MyReader("Canopen")
                mCanprint = MyReader("Canprint")
                mCandesign = MyReader("Candesign")
                ' Disabled buttons only block the mouse. PrintData and DesignReport still check
                ' the flags themselves, because F5 and F6 reach them directly.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then myConn.Close()
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
End Class
