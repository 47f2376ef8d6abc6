' Builds and shows tax-bill reports through Stimulsoft templates, with one radio button for each
' report layout. On load the form reads the current user's Permission row into three flags and
' then resets the controls. The flags gate printing and designing from both the toolbar and the
' F5/F6 keys. Clicking a radio button only changes which filter inputs are visible. PrintData
' reads the checked button to choose the template, the SQL filter and the report caption, then
' fills a DataSet and shows the report. Each database step reassigns the shared myConn from
' myStrConn, opens it and closes it again, so no method relies on a connection left open by
' another.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_repbilltax
    ''' <summary>
    ''' The permission flags start True, so a user with no Permission row for this form can open,
    ''' print and design. CleckPermission overwrites them from the row when one exists.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the description of the contract found by ShowData, which is Artitle and Arname joined
    ''' by a space. It is appended to the caption of the by-contract report and reset to empty on
    ''' every ShowData call.
    ''' </summary>
    Dim mDes As String
    Private Sub Frm_repbilltax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        '-------------------
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub Frm_repbilltax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and the Down arrow move focus forward like Tab, and Up moves back with Shift+Tab.
        ' The function keys mirror the toolbar: F4 clears, F5 prints, F6 designs and F9 closes.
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
    Private Sub Frm_repbilltax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so after KeyDown has turned Enter into a Tab it is
        ' not also passed on as typed input.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Returns the form to the by-day layout with only the two date pickers shown. Both are set
        ' to now, so an unchanged form reports a single day, today.
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode1.Focus()
        ComboPaytype.Visible = False
        ' Setting SelectedIndex to 0 needs each combo to hold at least one item, and it throws on
        ' an empty list.
        ComboPaytype.SelectedIndex = 0
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
    End Sub
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        ' The seek button acts only for the by-contract option, which is the only option that
        ' makes it visible.
        If RadioButton3.Checked Then
            Dim MyFrmSeek As New Frm_seekarcard
            MyFrmSeek.Location = New Point(159, 101)
            ' ShowDialog blocks until the seek form closes, so ShowData runs afterwards with
            ' whatever value myFormParameterStrA holds at that moment.
            MyFrmSeek.ShowDialog(Me)
            '-----------------
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks the code up in Arcardhead. On a match it writes the stored Contractno into TxtCode1
    ''' and builds mDes. On no match it leaves TxtCode1 unchanged and mDes empty.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim MyCmd As New OleDbCommand
        Dim MySQL As String
        Dim MyReader As OleDbDataReader
        '--------------- 
        Try : With myConn
                ' The connection is closed first because OleDbConnection does not allow its
                ' connection string to be changed while open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mDes = ""
            If RadioButton3.Checked Then
                MySQL = "Select * From Arcardhead Where Contractno=?"
                With MyCmd
                    .CommandType = CommandType.Text
                    .CommandText = MySQL
                    .Connection = myConn
                    ' Appending an empty string turns a Nothing code into an empty string, so the
                    ' parameter always receives a string.
                    .Parameters.AddWithValue("?", SeekCode & "")
                    MyReader = .ExecuteReader()
                End With
                ' Read moves to the first row and HasRows reports whether the query returned any,
                ' so the fields below are only read when a match exists.
                MyReader.Read()
                If MyReader.HasRows Then
                    TxtCode1.Text = MyReader("Contractno")
                    If TxtCode1.Text <> "" Then
                        mDes = MyReader("Artitle") & " " & MyReader("Arname")
                    Else
                        mDes = ""
                    End If
                End If
                MyReader.Close()
            End If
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
    Private Sub PrintData()
        ' The flag is checked here as well as on the toolbar item because F5 calls this method
        ' directly.
        If mCanprint = False Then Exit Sub
        Try
            Dim MyReport As New StiReport()
            Dim MyCmd As New OleDbCommand
            Dim MyDa As OleDbDataAdapter
            Dim MyDs As DataSet
            '-----------
            Dim SourceFileName As String
            Dim MySQL As String
            Dim TablePointer As String
            ' Stays Nothing for options without an extra filter. Only the tax-type, contract and
            ' pay-type options set it, and only then is a parameter added to the adapter's
            ' command.
            Dim SQLParam As String = Nothing
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each block below sets the template path, the SQL, the DataSet table name and the
            ' report variables for one option. With one button checked, only its block runs.
            If RadioButton1.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbyday.mrt"
                MySQL = " Select * From Billtaxhead "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Billstatus = '1' "
                MySQL += " Order By Days"
                TablePointer = "Billtaxhead"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    ' The variables are assigned after Compile, so they go into the compiled
                    ' report that Show later renders.
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
                End With
            End If
            If RadioButton2.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbytax.mrt"
                MySQL = " Select * From Billtaxhead "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Taxtype =? "
                ' Only the first character of the combo text is sent as the Taxtype value, so each
                ' item's text must begin with its one-character code.
                SQLParam = Mid(ComboTaxtype.Text, 1, 1)
                MySQL += " And Billstatus = '1' "
                MySQL += " Order By Days"
                TablePointer = "Billtaxhead"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ชนิดภาษี : " & ComboTaxtype.Text
                End With
            End If
            If RadioButton3.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbycontract.mrt"
                ' Refreshes mDes for the caption and replaces TxtCode1 with the stored contract
                ' number. ShowData closes myConn, but a DataAdapter Fill opens a closed connection
                ' itself and closes it again, so the query below still runs.
                Call ShowData(TxtCode1.Text)
                MySQL = " Select * From Billtaxhead "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Contractno=? "
                SQLParam = TxtCode1.Text
                MySQL += " And Billstatus = '1' "
                MySQL += " Order By Days "
                TablePointer = "Billtaxhead"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " เลขสัญญา : " & TxtCode1.Text & "  : " & mDes
                End With
            End If
            If RadioButton4.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbypaytype.mrt"
                MySQL = " Select *  From View_billtax "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Paytype=? "
                ' Pay types use two characters. For example, an item whose text begins with 03
                ' sends 03 as the Paytype value.
                SQLParam = Mid(ComboPaytype.Text, 1, 2)
                MySQL += " And Billstatus = '1' "
                MySQL += " Order By Contractno "
                TablePointer = "View_billtax"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ชนิดการชำระ : " & ComboPaytype.Text
                End With
            End If
            If RadioButton5.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbycontract.mrt"
                ' Summary report with one row per contract and the four money columns summed over
                ' the period. Artitle and Arname are grouped too, because they are selected
                ' alongside the sums.
                MySQL = " Select Contractno, Artitle,Arname,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                MySQL += " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                MySQL += " From View_billtax "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Billstatus = '1' "
                MySQL += " Group By Contractno, Artitle, Arname"
                MySQL += " Order By Contractno "
                TablePointer = "View_billtax"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
                End With
            End If
            If RadioButton6.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbypaytype.mrt"
                ' Gives one row per pay type carrying the same four sums over the period.
                MySQL = " Select Paytype,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                MySQL += " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                MySQL += " From View_billtax "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Billstatus = '1' "
                MySQL += " Group By Paytype "
                MySQL += " Order By Paytype "
                TablePointer = "View_billtax"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
                End With
            End If
            If RadioButton7.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbycontractpay.mrt"
                ' Gives one row per contract and pay-type pair, ordered so each contract's pay
                ' types sit together.
                MySQL = " Select Contractno, Artitle,Arname,Paytype,Sum(Paymoney) As Paymoneys, Sum(Loan_paymoney) As Loan_paymoneys,"
                MySQL += " Sum(Interres_paymoney) As Interres_paymoneys, Sum(Vat_paymoney) As Vat_paymoneys "
                MySQL += " From View_billtax "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                MySQL += " And Billstatus = '1' "
                MySQL += " Group By Contractno, Artitle,Arname,Paytype "
                MySQL += " Order By Contractno,Paytype "
                TablePointer = "View_billtax"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
                End With
            End If
            If RadioButton8.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbycancel.mrt"
                MySQL = " Select * From Billtaxhead "
                MySQL += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Billstatus 2 selects the bills the other options exclude, since all of them
                ' filter on status 1.
                MySQL += " And Billstatus = '2' "
                MySQL += " Order By Days"
                TablePointer = "Billtaxhead"
                '------------------
                With MyReport
                    .ScriptLanguage = StiReportLanguageType.VB
                    .Load(SourceFileName)
                    .Compile()
                    .Item("Companyname") = myCompanyName
                    .Item("Printname") = myUserName
                    .Item("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
                End With
            End If
            '----------------
            MyDa = New OleDbDataAdapter(MySQL, myConn)
            ' OleDb parameters are positional, so this value fills the single ? in the SQL. The
            ' parameter ShowData used belonged to a separate command.
            If SQLParam IsNot Nothing Then MyDa.SelectCommand.Parameters.AddWithValue("?", SQLParam)
            MyDs = New DataSet
            ' The table is named after TablePointer so the row-count check below can find it by
            ' that name.
            MyDa.Fill(MyDs, TablePointer)
            '-----------------
            If MyDs.Tables(TablePointer).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            '------------------
            MyReport.RegData(MyDs)
            MyReport.Show()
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
    ''' Opens the Stimulsoft designer on the selected template with unfiltered data, so every row of
    ''' the chosen table or view is loaded for the designer.
    ''' </summary>
    Private Sub DesignReport()
        ' Checked here because F6 reaches this method without passing through the toolbar item.
        If mCandesign = False Then Exit Sub
        Dim MyReport As New StiReport()
        '-----------
        Try
            Dim MyDa As OleDbDataAdapter
            Dim MyDs As DataSet
            Dim SourceFileName As String
            Dim MySQL As String
            Dim TablePointer As String
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbyday.mrt"
                ' Design mode applies no date, status or code filter; the options differ only in
                ' their source and sort order.
                MySQL = "Select * From Billtaxhead Order By Days"
                TablePointer = "Billtaxhead"
            End If
            If RadioButton2.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbytax.mrt"
                MySQL = "Select * From Billtaxhead Order By Contractno"
                TablePointer = "Billtaxhead"
            End If
            If RadioButton3.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbycontract.mrt"
                MySQL = "Select * From Billtaxhead Order By Days"
                TablePointer = "Billtaxhead"
            End If
            If RadioButton4.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbypaytype.mrt"
                MySQL = "Select * From View_billtax Order By Contractno"
                TablePointer = "View_billtax"
            End If
            If RadioButton5.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbycontract.mrt"
                MySQL = "Select * From View_billtax Order By Contractno"
                TablePointer = "View_billtax"
            End If
            If RadioButton6.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbypaytype.mrt"
                MySQL = "Select * From View_billtax Order By Days"
                TablePointer = "View_billtax"
            End If
            If RadioButton7.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxallbycontractpay.mrt"
                MySQL = "Select * From View_billtax Order By Contractno"
                TablePointer = "View_billtax"
            End If
            If RadioButton8.Checked Then
                SourceFileName = myReportPath & "\" & "Rep_billtaxbycancel.mrt"
                MySQL = "Select * From Billtaxhead Order By Days"
                TablePointer = "Billtaxhead"
            End If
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
                .Compile()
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
    ''' Reads the Permission row for the current user code and this form's Name into the three
    ''' flags. The print and design toolbar items are disabled when their flag is False.
    ''' </summary>
    Private Sub CleckPermission()
        Dim MyCmd As New OleDbCommand
        Dim MySQL As String
        Dim MyReader As OleDbDataReader
        '--------------- 
        Dim MyformName As String
        ' Me.Name is the key used in Permission, so renaming the form changes which row applies.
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
                .Parameters.AddWithValue("?", myUserCode & "")
                .Parameters.AddWithValue("?", MyformName & "")
                MyReader = .ExecuteReader()
            End With
            MyReader.Read()
            If MyReader.HasRows Then
                ' Each column is converted implicitly to Boolean. A NULL value raises an error
                ' that lands in the Catch, leaving that flag and the ones after it unchanged.
                mCanopen = MyReader("Canopen")
                mCanprint = MyReader("Canprint")
                mCandesign = MyReader("Candesign")
                '--ถ้าไม่อนุญาตให้พิมพ์รายงาน
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                '--ถ้าไม่อนุญาตให้ดูรายงาน
                If mCanopen = False Then
                    myConn.Close()
                End If
                '--ถ้าไม่อนุญาตให้ออกแบบรายงาน
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The radio handlers only switch which filter inputs are visible and clear the contract code.
    ''' PrintData reads the control values at print time. RadioButton1 and RadioButton8 use the date
    ''' range alone.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub

    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' Label3 captions the extra filter input and is shown here with the tax-type combo.
        Label3.Text = "ชนิดภาษี"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = True
    End Sub

    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label3.Text = "เลขสัญญา"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        ' The contract option shows the code box and its seek button, so the code can be typed in
        ' or picked through BtnSeek1.
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub

    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label3.Text = "ชนิดการชำระ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ' The pay-type option shows its combo, whose first two characters become the query
        ' parameter.
        ComboPaytype.Visible = True
        ComboTaxtype.Visible = False
    End Sub

    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label3.Text = "เลขสัญญา"
        Label1.Visible = True
        Label2.Visible = True
        ' Summary options 5 to 7 set Label3's caption but keep it hidden, because they filter by
        ' date range only.
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub

    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Label3.Text = "ชนิดการชำระ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub

    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Label3.Text = "ชนิดการชำระ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False
    End Sub
End Class
