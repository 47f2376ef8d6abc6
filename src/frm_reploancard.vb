Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_reploancard
    ''' <summary>
    ''' Permission flags start as True and are overwritten only when CleckPermission finds a
    ''' Permission row for the current user and this form, so with no row at all printing and design
    ''' stay allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' The permission check runs before ClearText so the toolbar buttons are already disabled by
    ''' the time the default layout is shown.
    ''' </summary>
    Private Sub Frm_reploancard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab and Up sends Shift+Tab; the function keys
    ''' call the same routines as the toolbar buttons, so F5 and F6 still go through the permission
    ''' checks inside PrintData and DesignReport.
    ''' </summary>
    Private Sub Frm_reploancard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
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

    Private Sub Frm_reploancard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking Enter as handled stops the Enter character from reaching the focused control;
        ' focus movement for Enter is done in the KeyDown handler.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores the layout used by the first report choice: both date boxes set to today, the first
    ''' status combo visible and set to its first entry, and the second combo hidden.
    ''' </summary>
    Private Sub ClearText()
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่วันที่"
        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงวันที่"
        Label3.Visible = True
        Label3.Text = "สถานะการ์ด"

        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now

        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now

        ComboCardstatus.Visible = True
        ' Index 0 is the entry that PrintData treats as no status filter.
        ComboCardstatus.SelectedIndex = 0

        ComboCardstatus2.Visible = False

        RadioButton1.Checked = True
        RadioButton1.Focus()
        ' Txtdaybegin is focused last, so it is where the cursor ends up.
        Txtdaybegin.Focus()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Builds the data for whichever report choice is checked, loads the matching .mrt file,
    ''' compiles it, passes the company name, user name and a readable filter summary as report
    ''' variables, and shows it. Each branch is tested on its own, but the radio buttons normally
    ''' leave just one checked. An empty result shows a message and exits, and the Finally block
    ''' always restores the cursor and closes myConn.
    ''' </summary>
    Private Sub PrintData()
        Dim aCmd As OleDbCommand
        Dim myReportName, mySh, myCondition, myShowCondition As String
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myRep As Stimulsoft.Report.StiReport

        Try
            ' Without print permission the method returns silently, before the cursor or the
            ' connection is touched.
            If mCanprint = False Then
                Exit Sub
            End If

            myRep = New Stimulsoft.Report.StiReport
            aCmd = New OleDbCommand
            Cursor.Current = Cursors.WaitCursor
            ' The shared connection is closed if it is open and then reopened from myStrConn, so
            ' each report starts on a freshly opened connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '============ สรุปการ์ดเงินกู้ตามวันที่ทำสัญญา
            If RadioButton1.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbydays.mrt"
                ' Index 0 of ComboCardstatus leaves out the status condition; any other index adds
                ' a Cardstatus parameter.
                If ComboCardstatus.SelectedIndex = 0 Then
                    mySh = "Select * From Loancardhead "
                    mySh = mySh & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySh = mySh & " Order By Contractno"
                Else
                    mySh = "Select * From Loancardhead "
                    mySh = mySh & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    ' OleDb binds ? placeholders by position, not by name, so parameters must be
                    ' added in the same order as the ? marks appear in the text.
                    mySh = mySh & " And Cardstatus=? "
                    mySh = mySh & " Order By Contractno"
                End If

                myCondition = "Loancardhead"

                ' The summary is built from the controls' displayed text, not the DateTime values
                ' used in the query.
                myShowCondition = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & "      ถึงวันที่ : " & Txtdayend.Text & "     สถานะการ์ด : " & ComboCardstatus.Text & " "
                myDa = New OleDbDataAdapter(mySh, myConn)
                If ComboCardstatus.SelectedIndex <> 0 Then
                    ' Only the first character of the combo's text is sent as the status code, so
                    ' each entry's text must begin with the code stored in Cardstatus.
                    myDa.SelectCommand.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                End If
                myDs = New DataSet
                myDa.Fill(myDs, myCondition)

                ' With no rows the user is told and the method exits; the Finally block still runs
                ' and closes the connection again.
                If myDs.Tables(myCondition).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                myRep.ScriptLanguage = StiReportLanguageType.Vb
                myRep.Load(myReportName)
                ' Report variables are assigned after Compile, through the compiled report's
                ' indexer.
                myRep.Compile()

                myRep("Companyname") = myCompanyName
                myRep("Printname") = myUserName
                myRep("ShowCondition") = myShowCondition
                ' RegData hands the filled DataSet to the report, whose data sources match on the
                ' table name set in myCondition.
                myRep.RegData(myDs)
                myRep.Show()
                myConn.Close()
            End If

            '============ สรุปการ์ดเงินกูัตามสถานะการ์ด
            If RadioButton2.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbycardstatus.mrt"

                ' This choice ignores dates entirely and filters only by ComboCardstatus2, with
                ' index 0 meaning all statuses.
                If ComboCardstatus2.SelectedIndex = 0 Then
                    mySh = "Select * From Loancardhead "
                    mySh = mySh & " Order By Contractno"
                Else
                    mySh = "Select * From Loancardhead "
                    mySh = mySh & " Where  Cardstatus=? "
                    mySh = mySh & " Order By Contractno"
                End If
                myCondition = "Loancardhead"
                myShowCondition = "     สถานะการ์ด : " & ComboCardstatus2.Text & " "
                myDa = New OleDbDataAdapter(mySh, myConn)
                If ComboCardstatus2.SelectedIndex <> 0 Then
                    myDa.SelectCommand.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus2.Text, 1, 1))
                End If
                myDs = New DataSet
                myDa.Fill(myDs, myCondition)

                If myDs.Tables(myCondition).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                myRep.ScriptLanguage = StiReportLanguageType.Vb
                myRep.Load(myReportName)
                myRep.Compile()

                myRep("Companyname") = myCompanyName
                myRep("Printname") = myUserName
                myRep("ShowCondition") = myShowCondition
                myRep.RegData(myDs)
                myRep.Show()
                myConn.Close()
            End If

            '============ สรุปการยอดเงินค้าง
            If RadioButton3.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbypayment.mrt"
                ' The connection is closed and reopened again here, even though it was already
                ' opened at the top of the method.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' The filter on the literal 'Blank' makes this fill mainly a way to get a
                ' View_loancard table with the aliased columns; the rows built below are added to
                ' it with NewRow. Any rows the query does return stay in the table.
                mySh = " Select  Contractno As Contractnos,Days As Dayss,Artitle As Artitles, "
                mySh = mySh & "  Arname As Arnames, Interestrate As Interestrates,Loanmoney As Loanmoneys, "
                mySh = mySh & "  Interest As SumInterest, Loan_pay As SumLoan_pay, "
                mySh = mySh & "  Interest_pay As SumInterest_pay,Loan_remain As Loan_remains, "
                mySh = mySh & " Interest_remain As Interest_remains,Totalremain As Totalremains,Interest_remain As SumInterest_remain "
                mySh = mySh & " From View_loancard  Where Contractno ='Blank'"
                myDa = New OleDbDataAdapter(mySh, myConn)
                myDs = New DataSet
                myDa.Fill(myDs, "View_loancard")
                Dim myDt As DataTable = myDs.Tables("View_loancard")

                ' Produces one row per contract with its highest item number and the sums of
                ' interest, loan payments, interest payments and remaining interest across all its
                ' detail rows.
                mySh = "Select  Contractno,Max(Item) As Maxitem, "
                mySh = mySh & " Sum(Interest) As Interests,Sum(Loan_pay) As Loan_pays , "
                mySh = mySh & " Sum(Interest_pay) As Interest_pays,Sum(Interest_remain) As SumInterest_remains "
                mySh = mySh & "  From Loancarddetail  "
                mySh = mySh & " Group By Contractno "
                mySh = mySh & " Order By Contractno"

                Dim myDr As OleDbDataReader
                With aCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySh
                    .Connection = myConn
                    myDr = .ExecuteReader()
                End With

                ' Parallel arrays hold one aggregate row per index i, starting with 2001 slots
                ' each (indexes 0 to 2000).
                Dim aHpcontract(2000) As String
                Dim aInterest(2000) As Decimal
                Dim aHpitem(2000) As Decimal
                Dim aLoan_pay(2000) As Decimal
                Dim aInterest_pay(2000) As Decimal
                Dim aSumInterest_remain(2000) As Decimal

                Dim i As Integer
                i = 0
                While myDr.Read()
                    ' Growth happens when i reaches the upper bound, and all six arrays are
                    ' resized together. For example, at i = 2000 they are resized to 4002 slots
                    ' (upper bound 4001), and existing values are kept.
                    If i >= UBound(aHpcontract) Then
                        ReDim Preserve aHpcontract(i * 2 + 1), aInterest(i * 2 + 1), aHpitem(i * 2 + 1), aLoan_pay(i * 2 + 1), aInterest_pay(i * 2 + 1), aSumInterest_remain(i * 2 + 1)
                    End If
                    aHpcontract(i) = myDr("Contractno")
                    aHpitem(i) = myDr("Maxitem")
                    aInterest(i) = myDr("Interests")
                    aLoan_pay(i) = myDr("Loan_pays")
                    aInterest_pay(i) = myDr("Interest_pays")
                    aSumInterest_remain(i) = myDr("SumInterest_remains")
                    i = i + 1
                End While
                myDr.Close()


                Dim k1, k2 As Integer
                ' After the loop, i equals the number of contracts read, and the loop below runs
                ' k1 from 0 through that value.
                k2 = i

                For k1 = 0 To k2
                    ' ComboCardstatus2 chooses between two query texts; with a status selected,
                    ' the Cardstatus ? comes first, ahead of Contractno and Item.
                    If ComboCardstatus2.SelectedIndex = 0 Then
                        mySh = "Select Contractno,Days,Artitle,Arname,Interestrate,Loanmoney,  "
                        mySh = mySh & " Loan_remain,Interest_remain ,Totalremain "
                        mySh = mySh & " From View_loancard"
                        mySh = mySh & " Where  Contractno=? And Item=? "
                        mySh = mySh & " Group By Contractno,Days,Artitle,Arname,Interestrate,Loanmoney,Loan_remain,Interest_remain ,Totalremain "
                        mySh = mySh & " Order By Contractno"
                    Else
                        mySh = "Select Contractno,Days,Artitle,Arname,Interestrate,Loanmoney,  "
                        mySh = mySh & " Loan_remain,Interest_remain ,Totalremain "
                        mySh = mySh & " From View_loancard"
                        mySh = mySh & " Where  Cardstatus=? "
                        mySh = mySh & " And  Contractno=? And Item=? "
                        mySh = mySh & " Group By Contractno,Days,Artitle,Arname,Interestrate,Loanmoney,Loan_remain,Interest_remain ,Totalremain "
                        mySh = mySh & " Order By Contractno"
                    End If

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySh
                        .Connection = myConn
                        ' aCmd is reused on every pass, so old parameters are cleared. Otherwise
                        ' they would pile up and shift the positional binding of the ? marks.
                        .Parameters.Clear()
                        If ComboCardstatus2.SelectedIndex <> 0 Then
                            .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus2.Text, 1, 1))
                        End If
                        ' If() replaces a Nothing slot with an empty string, so a null is never
                        ' passed as the parameter value.
                        .Parameters.AddWithValue("@Contractno", If(aHpcontract(k1), ""))
                        .Parameters.AddWithValue("@Item", aHpitem(k1))
                        myDr = .ExecuteReader()
                    End With

                    ' The per-item query returns the row for the contract's highest item, so the
                    ' remaining amounts come from the latest detail row while the sums come from
                    ' the arrays.
                    While myDr.Read()
                        Dim mRowDr As DataRow
                        mRowDr = myDt.NewRow
                        mRowDr("Contractnos") = myDr("Contractno")
                        mRowDr("Dayss") = myDr("Days")
                        mRowDr("Interestrates") = myDr("Interestrate")
                        mRowDr("Loanmoneys") = myDr("Loanmoney")
                        mRowDr("Artitles") = myDr("Artitle")
                        mRowDr("Arnames") = myDr("Arname")
                        ' Total interest is the summed interest minus the summed remaining
                        ' interest plus the latest item's remaining interest. For example, a
                        ' summed interest of 300, a summed remaining of 120 and a latest remaining
                        ' of 40 give 220.
                        mRowDr("SumInterest") = (aInterest(k1) - aSumInterest_remain(k1)) + myDr("Interest_remain")
                        mRowDr("SumLoan_pay") = aLoan_pay(k1)
                        mRowDr("SumInterest_pay") = aInterest_pay(k1)
                        mRowDr("Loan_remains") = myDr("Loan_remain")
                        mRowDr("Interest_remains") = myDr("Interest_remain")
                        mRowDr("Totalremains") = myDr("Totalremain")
                        myDt.Rows.Add(mRowDr)
                    End While
                    ' The reader is closed on each pass so the next ExecuteReader on the same
                    ' connection does not meet an open reader.
                    myDr.Close()
                Next

                myCondition = "View_loancard"
                myShowCondition = "     สถานะการ์ด : " & ComboCardstatus2.Text & " "
                ' Only rows collected by the loop, or any returned by the template query, are
                ' counted; an empty table ends with the no-data message.
                If myDs.Tables(myCondition).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                myRep.ScriptLanguage = StiReportLanguageType.Vb
                myRep.Load(myReportName)
                myRep.Compile()

                myRep("Companyname") = myCompanyName
                myRep("Printname") = myUserName
                myRep("ShowCondition") = myShowCondition
                myRep.RegData(myDs)
                myRep.Show()
                myConn.Close()
            End If

            '============ สรุปเงินลูกค้ามารับ
            If RadioButton4.Checked = True Then
                ' This branch lists individual loan payments whose Daypay falls inside the date
                ' range, one report row per paid item.
                myReportName = myReportPath & "\Rep_loancardbydaypay.mrt"
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                mySh = " Select  Contractno As Contractnos,Daypay As Daypays,Artitle As Artitles, "
                mySh = mySh & "  Arname As Arnames, Interestrate As Interestrates,Loanmoney As Loanmoneys,Item As Items, "
                mySh = mySh & " Loan_pay As Loan_pays,Interest_pay As Interest_pays,Totalremain As Totalremains "
                mySh = mySh & " From View_loancard  Where Contractno ='Blank'"
                myDa = New OleDbDataAdapter(mySh, myConn)
                myDs = New DataSet
                myDa.Fill(myDs, "View_loancard")
                Dim myDt As DataTable = myDs.Tables("View_loancard")
                ' Grouping by Contractno and Item makes Max(Item) equal to Item, so the reader
                ' yields every contract and item pair whose Loan_pay is non-zero, ordered by
                ' contract and then item.
                mySh = "Select  Contractno,Max(Item) As Maxitem "
                mySh = mySh & "  From Loancarddetail  "
                mySh = mySh & " Where  Loan_pay <>0 "
                mySh = mySh & " Group By Contractno,Item "
                mySh = mySh & " Order By Contractno,Item"

                Dim myDr As OleDbDataReader
                With aCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySh
                    .Connection = myConn
                    myDr = .ExecuteReader()
                End With

                Dim aHpcontract(2000) As String
                Dim aHpitem(2000) As Decimal
                Dim aLoan_pay(2000) As Decimal
                Dim aInterest_pay(2000) As Decimal
                Dim aSumInterest_remain(2000) As Decimal

                Dim i As Integer
                i = 0
                While myDr.Read()
                    If i >= UBound(aHpcontract) Then
                        ' Only aHpcontract and aHpitem are filled in this loop, and they are the
                        ' two arrays resized here, with the same rule as above (for example, at i
                        ' = 2000 to an upper bound of 4001).
                        ReDim Preserve aHpcontract(i * 2 + 1), aHpitem(i * 2 + 1)
                    End If
                    aHpcontract(i) = myDr("Contractno")
                    aHpitem(i) = myDr("Maxitem")
                    i = i + 1
                End While
                myDr.Close()

                Dim k1, k2 As Integer
                k2 = i

                For k1 = 0 To k2
                    mySh = "Select Contractno,Daypay,Artitle,Arname,Interestrate,Loanmoney,  "
                    mySh = mySh & " Loan_pay,Interest_pay ,Totalremain "
                    mySh = mySh & " From View_loancard"
                    ' The date range is applied in this per-item query rather than in the list
                    ' query above, so pairs outside the range simply return no rows and add
                    ' nothing.
                    mySh = mySh & " Where Daypay Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mySh = mySh & " And  Contractno=? And Item=? "
                    mySh = mySh & " Group By Contractno,Daypay,Artitle,Arname,Interestrate,Loanmoney,Loan_pay,Interest_pay ,Totalremain "
                    mySh = mySh & " Order By Contractno"

                    With aCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySh
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", If(aHpcontract(k1), ""))
                        .Parameters.AddWithValue("@Item", aHpitem(k1))
                        myDr = .ExecuteReader()
                    End With

                    While myDr.Read()
                        Dim mRowDr As DataRow
                        mRowDr = myDt.NewRow
                        mRowDr("Contractnos") = myDr("Contractno")
                        mRowDr("Daypays") = myDr("Daypay")
                        mRowDr("Interestrates") = myDr("Interestrate")
                        mRowDr("Loanmoneys") = myDr("Loanmoney")
                        mRowDr("Artitles") = myDr("Artitle")
                        mRowDr("Arnames") = myDr("Arname")
                        ' The item number comes from the array entry instead of the reader,
                        ' because Item is not in this query's select list.
                        mRowDr("Items") = aHpitem(k1)
                        mRowDr("Loan_pays") = myDr("Loan_pay")
                        mRowDr("Interest_pays") = myDr("Interest_pay")
                        mRowDr("Totalremains") = myDr("Totalremain")
                        myDt.Rows.Add(mRowDr)
                    End While
                    myDr.Close()
                Next

                myCondition = "View_loancard"
                ' This summary shows only the date range; no status filter applies to this report.
                myShowCondition = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & "      ถึงวันที่ : " & Txtdayend.Text & " "

                If myDs.Tables(myCondition).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                myRep.ScriptLanguage = StiReportLanguageType.Vb
                myRep.Load(myReportName)
                myRep.Compile()

                myRep("Companyname") = myCompanyName
                myRep("Printname") = myUserName
                myRep("ShowCondition") = myShowCondition
                myRep.RegData(myDs)
                myRep.Show()
                myConn.Close()
            End If

        Catch ex As Exception
            ' Any exception from connecting, querying, loading or compiling the report is shown
            ' with its message, and the report is not displayed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The Finally block runs on normal completion, on every Exit Sub inside the Try block
            ' and after the Catch.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the report designer for the checked choice. It fills the DataSet with every row of the
    ''' source table or view, without filters or column aliases, so the designer has data to bind
    ''' to. No report variables are set and the report is not compiled.
    ''' </summary>
    Private Sub DesignReport()
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myReportName, mySh, myTable As String
        Dim myRep As Stimulsoft.Report.StiReport

        ' Without design permission the method returns before any report or connection work.
        If mCandesign = False Then
            Exit Sub
        End If

        myRep = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '============ สรุปการ์ดเงินกูัตามวันที่ทำสัญญา
            If RadioButton1.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbydays.mrt"
                ' The first two choices share the same source, Loancardhead, and differ only in
                ' the .mrt file they open.
                mySh = "Select * From Loancardhead"
                mySh = mySh & " Order By Contractno"
                myTable = "Loancardhead"
            End If

            '============ สรุปการ์ดเงินกูัตามสถานะการ์ด
            If RadioButton2.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbycardstatus.mrt"
                mySh = "Select * From Loancardhead"
                mySh = mySh & " Order By Contractno"
                myTable = "Loancardhead"
            End If

            '============ สรุปการยอดเงินค้าง
            If RadioButton3.Checked = True Then
                ' The last two choices use the raw View_loancard columns, not the aliased columns
                ' that PrintData builds for these reports.
                myReportName = myReportPath & "\Rep_loancardbypayment.mrt"
                mySh = "Select * From View_loancard"
                mySh = mySh & " Order By Contractno"
                myTable = "View_loancard"
            End If

            '============ สรุปการรับเงินประจำวัน
            If RadioButton4.Checked = True Then
                myReportName = myReportPath & "\Rep_loancardbydaypay.mrt"
                mySh = "Select * From View_loancard"
                mySh = mySh & " Order By Contractno"
                myTable = "View_loancard"
            End If

            ' One adapter fill, under the table name chosen above, serves whichever branch was
            ' taken.
            myDa = New OleDbDataAdapter(mySh, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, myTable)
            myRep.ScriptLanguage = StiReportLanguageType.Vb
            myRep.Load(myReportName)
            myRep.RegData(myDs)
            ' Design opens the designer window for the loaded file and registered data; the
            ' connection is then closed in the Finally block.
            myRep.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the Permission row matching the current user code and this form's Name. It copies
    ''' the open, print and design flags into the fields and disables the toolbar buttons the user
    ''' may not use. Any failure shows a message and keeps the default flags.
    ''' </summary>
    Private Sub CleckPermission()
        Dim aCmd As New OleDbCommand
        Dim mySh, myFormName As String
        Dim myDr As OleDbDataReader

        myFormName = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The form is matched by Me.Name, so renaming the form changes which Permission rows
            ' apply.
            mySh = "Select * From Permission Where Personcode=? "
            mySh = mySh & "And Formname=?"

            With aCmd
                .CommandType = CommandType.Text
                .CommandText = mySh
                .Connection = myConn
                ' A Nothing user code is replaced with an empty string before it is bound to the
                ' first ? placeholder.
                .Parameters.AddWithValue("@Personcode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", myFormName)
                myDr = .ExecuteReader()
            End With

            ' Only the first matching row is read; HasRows tells whether the query matched
            ' anything at all.
            myDr.Read()
            If myDr.HasRows = True Then
                ' The column values are converted to Boolean on assignment, so they must hold
                ' values that convert to Boolean.
                mCanopen = myDr("Canopen")
                mCanprint = myDr("Canprint")
                mCandesign = myDr("Candesign")

                If mCanprint = False Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    Me.ToolStripDesign.Enabled = False
                End If

                ' When opening is not allowed, the only action taken is closing the connection;
                ' the form stays open.
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the contract-date layout: both date boxes, their labels and the first status combo
    ''' reset to no filter. The date values themselves are left unchanged.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่วันที่"
        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงวันที่"
        Label3.Visible = True
        Label3.Text = "สถานะการ์ด"
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboCardstatus.Visible = True
        ComboCardstatus.SelectedIndex = 0
        ComboCardstatus2.Visible = False

    End Sub

    ''' <summary>
    ''' Hides the date boxes and the first combo, reuses LabelBegin as the caption for
    ''' ComboCardstatus2 and resets that combo to index 0, which means all statuses.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "สถานะการ์ด"
        LabelEnd.Visible = False
        LabelEnd.Text = "xxxx "
        Label3.Visible = False
        Label3.Text = "xxxxx"
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same layout as the card-status choice, because the outstanding-balance report also filters
    ''' by ComboCardstatus2.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "สถานะการ์ด"
        LabelEnd.Visible = False
        LabelEnd.Text = " "
        Label3.Visible = False
        Label3.Text = " "
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows only the two date boxes and their labels; both status combos are hidden because the
    ''' payment report filters by Daypay alone.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่วันที่"
        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงวันที่"
        Label3.Visible = False
        Label3.Text = " "
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboCardstatus.Visible = False
        ComboCardstatus2.Visible = False
    End Sub

    ''' <summary>
    ''' Closes the form, just as F9 does.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
