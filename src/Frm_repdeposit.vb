' Prints deposit reports from the View_deposit data through Stimulsoft report templates, with the
' layout chosen by the checked radio button: by day, by one contract number, by status, or summed
' per contract for one status. On load, the form reads the user's rights for this form from the
' Permission table and then resets the filters. The radio-button click handlers show or hide the
' contract box, seek button and status combo to suit the chosen layout. PrintData builds a
' filtered query, fills a DataSet and shows the report, while DesignReport fills an unfiltered
' DataSet and opens the template in the designer. Each of the four database methods reuses the
' shared connection myConn: it closes it if it is open, reopens it with myStrConn, and closes it
' again before leaving.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_repdeposit
    ''' <summary>
    ''' Rights default to True, so a user with no Permission row for this form keeps every right;
    ''' CleckPermission overwrites all three only when a row is found.
    ''' </summary>
    Private mCanopen As Boolean = True         'สิทธิ์เปิดหน้าจอนี้
    Private mCanprint As Boolean = True        'สิทธิ์พิมพ์
    Private mCandesign As Boolean = True       'สิทธิ์ออกแบบ
    ''' <summary>
    ''' Customer title and name of the contract last found by ShowData, which PrintData appends to
    ''' the by-contract condition line; ClearText does not reset it.
    ''' </summary>
    Private mDes As String
    ''' <summary>
    ''' Permissions are read first, so the Print and Design toolbar items are already disabled when
    ''' ClearText puts the form into the by-day layout with today's date in both date fields.
    ''' </summary>
    Private Sub Frm_repdeposit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Enter and Down move to the next control and Up to the previous one by sending Tab or
    ''' Shift+Tab. F4, F5, F6 and F9 mirror the Clear, Print, Design and Exit toolbar items, and
    ''' PrintData and DesignReport still check the rights themselves.
    ''' </summary>
    Private Sub Frm_repdeposit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            'Down error
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            'up  Error
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()                                      'ปุ่มออก
        End If
    End Sub
    ''' <summary>
    ''' Marks Enter as handled so it is not passed on as a character once KeyDown has already moved
    ''' focus with Tab.
    ''' </summary>
    Private Sub Frm_repdeposit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then            'Enter error
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to the by-day layout, hiding the contract box, seek button and status
    ''' combo, and setting both dates to now.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtCode1.Visible = False
        Me.TxtCode1.Text = ""
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = False
        Me.BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = System.DateTime.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = System.DateTime.Now
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtCode1.Focus()
        Me.ComboStatus.Visible = False
        ' Needs the combo to hold at least one item, because setting index 0 on an empty list
        ' throws.
        Me.ComboStatus.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Acts only in the by-contract layout. After the modal seek form closes, whatever is in the
    ''' shared myFormParameterStrA is passed to ShowData, and an empty value makes ShowData return
    ''' at once.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If Me.RadioButton2.Checked = True Then
            Dim f As New Frm_seekarcard
            f.Location = New Point(159, 101)
            f.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in Arcardhead and, if it is found, writes the contract number into
    ''' TxtCode1 and builds mDes as title, a space and name, e.g. title X and name Y give "X Y". An
    ''' empty code returns before the connection is touched, and any error is shown in a message box
    ''' before the connection is closed.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)
        Dim myDataReader As OleDbDataReader
        Dim mySelectQuery As String
        Dim myCmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()      'ตรวจสอบการปิดเปิด connection
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Cleared before the query so that a code with no match leaves no description from an
            ' earlier lookup.
            mDes = ""
            If Me.RadioButton2.Checked = True Then '----------------- ชนิดของการค้นหา
                mySelectQuery = "Select * From Arcardhead Where Contractno=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelectQuery
                    .Parameters.AddWithValue("@Contractno", SeekCode)
                    .Connection = myConn
                    myDataReader = .ExecuteReader
                    ' Read is called once, so only the first matching row is used, and HasRows
                    ' then tells a found contract from a missing one.
                    myDataReader.Read()
                    If myDataReader.HasRows Then
                        TxtCode1.Text = myDataReader("Contractno")
                        ' Title and name are joined only when the name is not empty; otherwise the
                        ' description stays empty.
                        If myDataReader("Arname") <> "" Then
                            mDes = myDataReader("Artitle") & " " & myDataReader("Arname")
                        Else
                            mDes = ""
                        End If
                    End If
                    myDataReader.Close()
                End With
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
        PrintData()
    End Sub
    ''' <summary>
    ''' Runs only with print rights. The checked radio button picks a template, a query and the
    ''' condition line printed on the report. All four layouts filter on the range from Txtdaybegin
    ''' to Txtdayend, which SeekDate formats and which is written straight into the SQL, while the
    ''' contract number and status go in as OleDb parameters. The filled DataSet is registered with
    ''' the report and shown, and when there are no rows the user gets a message instead.
    ''' </summary>
    Private Sub PrintData()   'แถบเครื่องมือปุ่มรายงาน
        Dim myCmd As OleDbCommand
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myStrSql As String
        Dim myStrFile As String
        Dim myTablename As String
        Dim myReport As StiReport
        If mCanprint = False Then Exit Sub
        Try
            myReport = New StiReport
            myCmd = New OleDbCommand
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' ShowCondition repeats the filter as text, e.g. dates shown as 01/03 and 31/03 give
            ' "from date : 01/03 to date : 31/03".
            If Me.RadioButton1.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbyday.mrt"
                myStrSql = " Select * From View_deposit "
                myStrSql = myStrSql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                myStrSql = myStrSql & " Order By Days"
                myTablename = "View_deposit"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myStrFile)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text
            End If
            If Me.RadioButton2.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbycontract.mrt"
                myStrSql = " Select * From View_deposit "
                myStrSql = myStrSql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' The query holds a single ? mark, and OleDb binds parameters by position rather
                ' than by name, so the one parameter added next fills it.
                myStrSql = myStrSql & " And Contractno =? "
                myCmd.Parameters.AddWithValue("@Contractno", TxtCode1.Text)
                myStrSql = myStrSql & " Order By Contractno"
                myTablename = "View_deposit"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myStrFile)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' The condition line adds the contract number and mDes, so a contract typed by
                ' hand without running ShowData shows whatever description was found last.
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " เลขสัญญา : " & TxtCode1.Text & "  : " & mDes
            End If
            If Me.RadioButton3.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbystatus.mrt"
                myStrSql = " Select * From View_deposit "
                myStrSql = myStrSql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                myStrSql = myStrSql & " And Status =? "
                ' Only the first character of the combo text is sent, so each item must begin with
                ' its status code; e.g. an item reading "A - ..." filters on Status = "A".
                myCmd.Parameters.AddWithValue("@Status", Mid(ComboStatus.Text, 1, 1))
                myStrSql = myStrSql & " Order By Days "
                myTablename = "View_deposit"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myStrFile)
                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                ' The full combo text is printed in the condition, while only its first character
                ' is used in the query.
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text
            End If
            ' Groups the rows per contract and customer and sums Deposit, Cutdeposit and
            ' Depositremain into Deposits, Cutdeposits and Depositremains; e.g. two rows with
            ' deposits of 1000 and 500 for one contract give a single row with Deposits 1500.
            If Me.RadioButton4.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositallbycontract.mrt"
                myStrSql = " Select Contractno,Artitle,Arname,Sum(Deposit) As Deposits ,Sum(Cutdeposit) As Cutdeposits, "
                myStrSql = myStrSql & " Sum(Depositremain) As Depositremains From View_deposit "
                myStrSql = myStrSql & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                myStrSql = myStrSql & " And Status =? "
                myCmd.Parameters.AddWithValue("@Status", Mid(ComboStatus.Text, 1, 1))
                myStrSql = myStrSql & " Group By Contractno, Artitle, Arname "
                myStrSql = myStrSql & " Order By Contractno "
                myTablename = "View_deposit"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(myStrFile)

                myReport.Compile()
                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text
            End If
            ' The parameters added above are in the same order as the ? marks in myStrSql, which
            ' is what positional OleDb binding needs.
            myCmd.CommandText = myStrSql
            myCmd.Connection = myConn
            myDataAdapter = New OleDbDataAdapter(myCmd)
            myDataSet = New DataSet
            ' The table is named View_deposit, and that is the name the row count on the next line
            ' looks up.
            myDataAdapter.Fill(myDataSet, myTablename)
            If myDataSet.Tables(myTablename).Rows.Count = 0 Then
                Call MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' RegData hands the whole DataSet to the report as its data, and Show opens the
            ' preview.
            myReport.RegData(myDataSet)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the template for the checked layout in the designer, with unfiltered View_deposit rows
    ''' registered so the designer has data to show. It needs design rights and at least one row in
    ''' the view, otherwise it only shows the no-data message.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myReport As New StiReport
        Dim myStrFile As String
        Dim mySelectQuery As String
        Dim myTablename As String
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If Me.RadioButton1.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbyday.mrt"
                ' The design queries use no date, contract or status filter, so each one returns
                ' the whole view in the sort order of its layout.
                mySelectQuery = "Select * From View_deposit Order By Days"
            End If
            If Me.RadioButton2.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbycontract.mrt"
                mySelectQuery = "Select * From View_deposit Order By Contractno"
            End If
            If Me.RadioButton3.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositbystatus.mrt"
                mySelectQuery = "Select * From View_deposit Order By Days"
            End If
            If Me.RadioButton4.Checked = True Then
                myStrFile = myReportPath & "\Rep_depositallbycontract.mrt"
                mySelectQuery = "Select * From View_deposit Order By Contractno"
            End If
            myTablename = "View_deposit"
            myDataAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, myTablename)
            If myDataSet.Tables(myTablename).Rows.Count = 0 Then
                Call MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            myReport.Compile()
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myStrFile)
            myReport.RegData(myDataSet)
            myReport.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads this user's rights for the form from Permission, keyed by myUserCode and the form's
    ''' Name, so renaming the form changes which row is matched. When a row exists, its three flags
    ''' replace the True defaults and turn off the Print and Design toolbar items. With no row, or
    ''' with an error before the flags are read, the defaults stay and every right remains granted.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myDataReader As OleDbDataReader
        Dim myCmd As New OleDbCommand
        Dim mySelectQuery As String
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySelectQuery = "Select * From Permission Where Personcode=? "
            mySelectQuery = mySelectQuery & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySelectQuery
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                .Connection = myConn
                myDataReader = .ExecuteReader
            End With
            ' Only the first matching row is read, so a duplicate row for the same user and form
            ' is ignored.
            myDataReader.Read()
            If myDataReader.HasRows Then
                mCanopen = myDataReader("Canopen")      'สิทธิ์เปิดหน้านี้
                mCanprint = myDataReader("Canprint")     'สิทธิ์พิมพ์
                mCandesign = myDataReader("Candesign")   'สิทธิ์ออกแบบ
                If mCanprint = False Then               'ถ้าไม่มีสิทธิ์พิมพ์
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
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' By-day layout: only the two date fields are shown, and the contract box is cleared and
    ''' hidden.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = False
        Me.TxtCode1.Text = ""
        Me.TxtCode1.Visible = False
        Me.TxtCode1.Text = ""
        Me.TxtCode1.Visible = False
        Me.BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Me.ComboStatus.Visible = False
    End Sub
    ''' <summary>
    ''' By-contract layout: shows the contract box and seek button. Clearing TxtCode1 means a
    ''' contract has to be picked again after switching layouts.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Me.Label3.Text = "เลขสัญญา"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode1.Text = ""
        Me.TxtCode1.Visible = True
        Me.BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Me.ComboStatus.Visible = False
    End Sub
    ''' <summary>
    ''' By-status layout: the status combo takes the place of the contract box, and PrintData sends
    ''' its first character as the Status parameter.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Me.Label3.Text = "สถานะ"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode1.Text = ""
        Me.TxtCode1.Visible = False
        Me.BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Me.ComboStatus.Visible = True
    End Sub
    ''' <summary>
    ''' Shows the same controls as the by-status layout; the two differ only in PrintData, which
    ''' sums the rows per contract for this one.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.Label3.Text = "สถานะ"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode1.Text = ""
        Me.TxtCode1.Visible = False
        Me.BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        Me.ComboStatus.Visible = True
    End Sub
End Class
