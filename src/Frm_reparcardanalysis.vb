' Builds and previews one of five analysis reports over card contract records, or opens the report
' designer. The radio button that is checked picks the report and the input it needs. PrintData
' reopens the shared myConn and fills a DataTable whose columns come from a template query. It
' then appends rows computed by further OleDb queries, loads the matching .mrt template, compiles
' it, sets its variables, registers the DataSet and shows it. DesignReport loads the same template
' against the whole source table, under the same table name. On Load, CleckPermission sets the
' flags that gate printing and design, then ClearText sets the default selection.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository

Public Class Frm_reparcardanalysis
    ''' <summary>
    ''' Permission flags start True, so the form works fully when CleckPermission finds no
    ''' Permission row for this user and form. They are overwritten only when such a row exists.
    ''' PrintData and DesignReport test them on entry, so the F5 and F6 shortcuts are blocked as
    ''' well as the toolbar buttons.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Output of CheckMonth: the month name it last set. Reports 1 and 3 call CheckMonth and read
    ''' this field into the Months column right after, so the call must come first.
    ''' </summary>
    Dim mDes As String

    ''' <summary>
    ''' Permissions are read before ClearText, so the Print and Design buttons are already disabled
    ''' where needed when the default yearly selection first shows.
    ''' </summary>
    Private Sub Frm_reparcardanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Form-level key handler; keys typed in child controls reach it only when the form's
    ''' KeyPreview is on. Enter and Down move focus forward with a synthetic Tab, and Up moves back
    ''' with Shift+Tab. The function keys mirror the toolbar: F4 resets, F5 prints, F6 designs and
    ''' F9 closes.
    ''' </summary>
    Private Sub Frm_reparcardanalysis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData()
        If e.KeyCode = Keys.F6 Then Call DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub


    ''' <summary>
    ''' Enter was already turned into a Tab in KeyDown, so its character is marked handled and the
    ''' focused control does not process it too.
    ''' </summary>
    Private Sub Frm_reparcardanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Restores the default state: report 1 selected, the year box visible and holding the current
    ''' year, the date picker reset to today but hidden, and the status combo hidden. Setting
    ''' Checked in code does not raise RadioButton1's Click handler, so its visibility settings are
    ''' repeated here. Focus goes to RadioButton1 and then to TxtYear, so the year box ends up
    ''' focused.
    ''' </summary>
    Private Sub ClearText()
        TxtYear.Visible = True
        ' Year gives the Gregorian year of today's date, and PrintData uses it as is because it is
        ' not above 2500.
        TxtYear.Text = Year(Date.Now.Date)
        Label1.Text = "ประจำปี"
        Label1.Visible = True
        Txtdaybegin.Visible = False
        Txtdaybegin.DateTime = Date.Now
        ComboCardstatus.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtYear.Focus()
    End Sub

    ''' <summary>
    ''' Maps a month number to its Thai month name in mDes. Each If is tested on its own, so a value
    ''' outside 1 to 12 matches none of them and mDes keeps its previous value.
    ''' </summary>
    Private Sub CheckMonth(ByVal SeekMonth As Integer)
        If SeekMonth = 1 Then mDes = "มกราคม"
        If SeekMonth = 2 Then mDes = "กุมภาพันธ์"
        If SeekMonth = 3 Then mDes = "มีนาคม"
        If SeekMonth = 4 Then mDes = "เมษายน"
        If SeekMonth = 5 Then mDes = "พฤษภาคม"
        If SeekMonth = 6 Then mDes = "มิถุนายน"
        If SeekMonth = 7 Then mDes = "กรกฎาคม"
        If SeekMonth = 8 Then mDes = "สิงหาคม"
        If SeekMonth = 9 Then mDes = "กันยายน"
        If SeekMonth = 10 Then mDes = "ตุลาคม"
        If SeekMonth = 11 Then mDes = "พฤศจิกายน"
        If SeekMonth = 12 Then mDes = "ธันวาคม"
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub


    ''' <summary>
    ''' Builds the data for the checked report and previews it. Each branch fills a DataTable from a
    ''' template query to get column names and types, then adds rows computed by further queries on
    ''' myConn through one reused OleDbCommand. It then loads and compiles the template, sets
    ''' Companyname, Printname and ShowCondition, registers the DataSet and calls Show. The branches
    ''' are separate If blocks, and the branch that runs sets mainTable for the empty-result check
    ''' at the end.
    ''' </summary>
    Private Sub PrintData()
        '---------------------------------------------
        'ประกาศตัวแปร
        Dim Report As StiReport
        Dim mySql As String
        Dim myCommand As OleDbCommand
        Dim myDataAdapter As OleDbDataAdapter
        ' Each branch creates its own DataSet, which holds the single table named Arcardhead or
        ' View_arcard that the template expects.
        Dim myDataSet As DataSet
        Dim myReportPath As String
        Dim mainTable As String
        Dim mReader As OleDbDataReader
        Dim mYear As Integer
        Dim mMonth As Integer

        Dim myDataTable As DataTable
        Dim myRows As DataRow
        ' mPoint, mInterest and mTotalpayrec carry the loan, interest and VAT amounts of the row
        ' being built. Despite its name, mTotalpayrec holds the VAT part in every branch that uses
        ' it.
        Dim mTotalpayrec As Decimal
        Dim mPoint As Decimal
        Dim mInterest As Decimal
        Dim mItemcount As Integer
        ' Bucket counters for report 2: the number of contract groups owing 1, 2, 3, 4, 5 or more
        ' than 5 unpaid installments. Each bucket has matching loan, interest and VAT sums below.
        ' As locals, they all start at zero on every call.
        Dim mOnree As Integer
        Dim mTwoo As Integer
        Dim mThree As Integer
        Dim mFourn As Integer
        Dim mFive As Integer
        Dim mOverfive As Integer
        Dim mFirstpointsum As Decimal
        Dim mFirstinterestsum As Decimal
        Dim mFirstvatsum As Decimal
        Dim mSecondpointsum As Decimal
        Dim mSecondinterestsum As Decimal
        Dim mSecondvatsum As Decimal
        Dim mThirdpointsum As Decimal
        Dim mThirdinterestsum As Decimal
        Dim mThirdvatsum As Decimal
        Dim mFourwardpointsum As Decimal
        Dim mFourwardinterestsum As Decimal
        Dim mFourwardvatsum As Decimal
        Dim mFivewardpointsum As Decimal
        Dim mFivewardinterestsum As Decimal
        Dim mFivewardvatsum As Decimal
        Dim mOverpointsum As Decimal
        Dim mOverinterestsum As Decimal
        Dim mOvervatsum As Decimal
        ' Number of contract numbers loaded into mContractno for reports 4 and 5.
        Dim mReadloancode As Integer
        '-----------------------------------------------
        Dim mVifirst As Integer
        ' In report 2, mVifirst counts the contract numbers loaded. In report 3, it holds each
        ' group's installment count, and mVitotal counts the groups found in a month.
        Dim mVitotal As Integer
        ' Holds contract numbers for reports 2, 4 and 5. It starts with 10001 entries and grows
        ' when more contracts are read.
        Dim mContractno(10000) As String
        ' Report 2's count of status '1' contracts with no unpaid installment in the chosen date
        ' range.
        Dim mCountstatus As Integer

        ' Checked here as well as by disabling the toolbar button, because F5 calls this method
        ' directly.
        If mCanprint = False Then
            Exit Sub
        End If

        Try
            Report = New StiReport

            myCommand = New OleDbCommand

            Cursor.Current = Cursors.WaitCursor

            ' myConn is shared with the other methods. It is closed if left open, given the
            ' connection string again and reopened, and the Finally block closes it whatever
            ' happens.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' A year above 2500 is taken as a Buddhist Era year and turned into a Gregorian one by
            ' subtracting 543; a smaller value is used as typed. CInt throws on non-numeric text,
            ' which lands in the Catch and shows the error message.
            If CInt(TxtYear.Text) > 2500 Then
                mYear = CInt(TxtYear.Text) - 543
            Else
                mYear = CInt(TxtYear.Text)
            End If

            If RadioButton1.Checked = True Then
                ' รายงานวิเคราะห์ยอดเงินปล่อยสินเชื่อของการ์ดเช่าซื้อประจำปี
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyyear.mrt"
                ' Template query for report 1. Its Contractno filter only serves to give the
                ' filled table the aliased columns Months, Loans, Interress, Taxs and Totalalls
                ' with their source column types. The monthly rows are then added by hand.
                mySql = " Select Arname As Months , Loan As Loans, Interesting As Interress, "
                mySql = mySql & " Vat As Taxs, Totalall As Totalalls "
                mySql = mySql & " From Arcardhead  Where Contractno='Blank'"
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "Arcardhead")
                myDataTable = myDataSet.Tables("Arcardhead")
                ' One row per month. An aggregate query with no GROUP BY returns a single row even
                ' when no record matches, so all twelve months appear, with empty sums written as
                ' 0.
                For mCurrentmonth As Integer = 1 To 12
                    mMonth = mCurrentmonth
                    CheckMonth(mMonth)
                    '---------------------------------------
                    mySql = " Select Sum(Loan) As Loans, Sum(Interesting) As Interress, Sum(Vat) As Taxs "
                    mySql = mySql & " From Arcardhead "
                    mySql = mySql & " Where Year(Days) =" & mYear & " "
                    mySql = mySql & " And Month(Days) =" & mMonth & " "
                    mySql = mySql & " And Cardstatus <> '7' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mReader = .ExecuteReader
                    End With

                    ' Read moves to the single result row before its columns are read.
                    mReader.Read()
                    If mReader.HasRows Then
                        myRows = myDataTable.NewRow
                        myRows.Item("Months") = mDes
                        If Not IsDBNull(mReader.Item("Loans")) Then
                            mPoint = mReader.Item("Loans")
                        Else
                            mPoint = 0
                        End If
                        If Not IsDBNull(mReader.Item("Interress")) Then
                            mInterest = mReader.Item("Interress")
                        Else
                            mInterest = 0
                        End If
                        If Not IsDBNull(mReader.Item("Taxs")) Then
                            mTotalpayrec = mReader.Item("Taxs")
                        Else
                            mTotalpayrec = 0
                        End If
                        myRows.Item("Loans") = mPoint
                        myRows.Item("Interress") = mInterest
                        myRows.Item("Taxs") = mTotalpayrec
                        ' Totalalls is the row's own sum: for example, loan 10000, interest 1200
                        ' and VAT 84 give 11284.
                        myRows.Item("Totalalls") = mPoint + mInterest + mTotalpayrec
                        myDataTable.Rows.Add(myRows)
                    End If

                    ' The reader is closed before the reused command runs the next month's query
                    ' on the same connection.
                    mReader.Close()
                    '-----------------------------------------------------------
                Next

                ' Names the table that the final empty check tests. DesignReport registers the
                ' same name for this report, so the template's data source matches in both.
                mainTable = "Arcardhead"
                '-----------------------------------------------
                Report.ScriptLanguage = StiReportLanguageType.VB
                ' The template is loaded and compiled first. The variables are then assigned
                ' through the compiled report's indexer, and ShowCondition shows the year as
                ' typed.
                Report.Load(myReportPath)
                Report.Compile()
                Report("Companyname") = myModule.myCompanyName
                Report("Printname") = myModule.myUserName
                Report("ShowCondition") = "ปี : " & TxtYear.Text
            End If

            '-------------------------------------------------
            '-------------------------------------------------
            If RadioButton2.Checked = True Then
                '-------------------------------------------------
                ' รายงานวิเคราะห์จำนวนค่างวดคงค้างของการ์ดเช่าซื้อ
                ' วันที่ 01/01/2548 ถึง ณ ปัจจุบัน
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyitem.mrt"
                ' Template for report 2, with columns Items, Totalperson, Loans, Interress, Taxs
                ' and Totalalls. Round 1 adds one "no arrears" row and round 2 adds six arrears
                ' buckets, so seven rows follow whatever the template query returns.
                mySql = " Select  Arname As Items,  Item As Totalperson, Loan As Loans, Interesting As Interress, "
                mySql = mySql & " Vat As Taxs, Totalall As Totalalls "
                mySql = mySql & " From View_arcard  Where Contractno='Blank'"
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "View_arcard")
                ' The table is looked up by the same name that was passed to Fill.
                myDataTable = myDataSet.Tables("View_arcard")

                ' Round 1 counts contracts with nothing overdue. Round 2 sorts the overdue
                ' installments into buckets by how many there are.
                For mCurrentRound As Integer = 1 To 2
                    If mCurrentRound = 1 Then
                        '------------------------------------------------
                        '------------------------------------------------
                        mySql = " Select Contractno  From Arcardhead "
                        mySql = mySql & " Where Cardstatus = '1' "
                        With myCommand
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mReader = .ExecuteReader
                        End With
                        mVifirst = 0

                        Do While mReader.Read = True
                            ' Grows the array when the next index passes its upper bound. At index
                            ' 10001 the bound becomes 20002, so doubling keeps resizes rare, and
                            ' Preserve keeps the numbers already stored.
                            If mVifirst > UBound(mContractno) Then ReDim Preserve mContractno(mVifirst * 2)
                            mContractno(mVifirst) = mReader.Item("Contractno")
                            mVifirst = mVifirst + 1
                        Loop
                        mReader.Close()

                        ' For each contract, looks for any unpaid (Status 'N') status '1'
                        ' installment whose Dateline lies between the fixed start date and the
                        ' date picked. The SeekDate results are concatenated into the SQL text,
                        ' while the contract number is passed as a parameter.
                        For mCountVi As Integer = 0 To mVifirst - 1
                            '---------------------------------------
                            mySql = " Select *  From View_arcard "
                            mySql = mySql & " Where Dateline Between " & SeekDate("01/01/2548") & " And "
                            mySql = mySql & SeekDate(Txtdaybegin.DateTime) & " "
                            mySql = mySql & " And Contractno = ? "
                            mySql = mySql & " And Cardstatus = '1' "
                            mySql = mySql & " And Status = 'N' "
                            With myCommand
                                .CommandType = CommandType.Text
                                .CommandText = mySql
                                .Connection = myConn
                                .Parameters.Clear()
                                ' OleDb binds '?' placeholders by position, not by name. Clear
                                ' drops the previous contract's value, so exactly one parameter
                                ' fills the single placeholder.
                                .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                                mReader = .ExecuteReader
                            End With
                            mReader.Read()
                            ' If no row matches, the contract has nothing overdue in the range, so
                            ' it is counted here. Contracts with an unpaid installment are handled
                            ' in round 2.
                            If mReader.HasRows Then
                            Else
                                mCountstatus = mCountstatus + 1
                            End If
                            mReader.Close()
                            '-----------------------------------------------------------
                        Next

                        ' The "no arrears" row carries only the contract count, and its amounts
                        ' are zero.
                        myRows = myDataTable.NewRow
                        myRows.Item("Items") = "ไม่ค้างชำระ"
                        myRows.Item("Totalperson") = mCountstatus
                        myRows.Item("Loans") = 0
                        myRows.Item("Interress") = 0
                        myRows.Item("Taxs") = 0
                        myRows.Item("Totalalls") = 0
                        myDataTable.Rows.Add(myRows)
                    Else
                        '------------------------------------------------
                        mySql = " Select Count(Item) As Items,Contractno,Loan_pay ,Interres_pay, Vat_pay "
                        mySql = mySql & "  From View_arcard "
                        mySql = mySql & " Where Dateline Between " & SeekDate("01/01/2548") & " And "
                        mySql = mySql & SeekDate(Txtdaybegin.DateTime) & " "
                        mySql = mySql & " And Cardstatus = '1' "
                        mySql = mySql & " And Status = 'N' "
                        mySql = mySql & " Group By Contractno ,Loan_pay ,Interres_pay, Vat_pay  "
                        mySql = mySql & " Order By Count(Item) "
                        With myCommand
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' Clear drops the contract parameter left from round 1, since this
                            ' query has no placeholder.
                            .Parameters.Clear()
                            mReader = .ExecuteReader
                        End With

                        ' Each group adds one to the bucket for its count and adds amount times
                        ' count to that bucket's sums. For example, 3 unpaid installments of loan
                        ' 1000, interest 100 and VAT 7 add 1 to mThree and 3000, 300 and 21 to the
                        ' third bucket's sums.
                        Do While mReader.Read = True
                            If mReader.HasRows Then
                                mItemcount = mReader.Item("Items")
                                ' With a count of 1, the amounts are added without multiplying,
                                ' which gives the same result as multiplying by one.
                                If mItemcount = 1 Then
                                    mOnree = mOnree + 1
                                    mPoint = mReader.Item("Loan_pay")
                                    mFirstpointsum = mFirstpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay")
                                    mFirstinterestsum = mFirstinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay")
                                    mFirstvatsum = mFirstvatsum + mTotalpayrec
                                End If
                                If mItemcount = 2 Then
                                    mTwoo = mTwoo + 1
                                    mPoint = mReader.Item("Loan_pay") * mItemcount
                                    mSecondpointsum = mSecondpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay") * mItemcount
                                    mSecondinterestsum = mSecondinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay") * mItemcount
                                    mSecondvatsum = mSecondvatsum + mTotalpayrec
                                End If
                                If mItemcount = 3 Then
                                    mThree = mThree + 1
                                    mPoint = mReader.Item("Loan_pay") * mItemcount
                                    mThirdpointsum = mThirdpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay") * mItemcount
                                    mThirdinterestsum = mThirdinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay") * mItemcount
                                    mThirdvatsum = mThirdvatsum + mTotalpayrec
                                End If
                                If mItemcount = 4 Then
                                    mFourn = mFourn + 1
                                    mPoint = mReader.Item("Loan_pay") * mItemcount
                                    mFourwardpointsum = mFourwardpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay") * mItemcount
                                    mFourwardinterestsum = mFourwardinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay") * mItemcount
                                    mFourwardvatsum = mFourwardvatsum + mTotalpayrec
                                End If
                                If mItemcount = 5 Then
                                    mFive = mFive + 1
                                    mPoint = mReader.Item("Loan_pay") * mItemcount
                                    mFivewardpointsum = mFivewardpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay") * mItemcount
                                    mFivewardinterestsum = mFivewardinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay") * mItemcount
                                    mFivewardvatsum = mFivewardvatsum + mTotalpayrec
                                End If
                                ' Counts of 6 or more all share one bucket.
                                If mItemcount > 5 Then
                                    mOverfive = mOverfive + 1
                                    mPoint = mReader.Item("Loan_pay") * mItemcount
                                    mOverpointsum = mOverpointsum + mPoint
                                    mInterest = mReader.Item("Interres_pay") * mItemcount
                                    mOverinterestsum = mOverinterestsum + mInterest
                                    mTotalpayrec = mReader.Item("Vat_pay") * mItemcount
                                    mOvervatsum = mOvervatsum + mTotalpayrec
                                End If
                            End If
                        Loop

                        mReader.Close()
                        '------------------------------------------------------------
                        For mVii As Integer = 1 To 6
                            If mVii = 1 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระ 1 งวด"
                                myRows.Item("Totalperson") = mOnree
                                myRows.Item("Loans") = mFirstpointsum
                                myRows.Item("Interress") = mFirstinterestsum
                                myRows.Item("Taxs") = mFirstvatsum
                                myRows.Item("Totalalls") = mFirstpointsum + _
                                                           mFirstinterestsum + _
                                                           mFirstvatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                            If mVii = 2 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระ 2 งวด"
                                myRows.Item("Totalperson") = mTwoo
                                myRows.Item("Loans") = mSecondpointsum
                                myRows.Item("Interress") = mSecondinterestsum
                                myRows.Item("Taxs") = mSecondvatsum
                                myRows.Item("Totalalls") = mSecondpointsum + _
                                                           mSecondinterestsum + _
                                                           mSecondvatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                            If mVii = 3 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระ 3 งวด"
                                myRows.Item("Totalperson") = mThree
                                myRows.Item("Loans") = mThirdpointsum
                                myRows.Item("Interress") = mThirdinterestsum
                                myRows.Item("Taxs") = mThirdvatsum
                                myRows.Item("Totalalls") = mThirdpointsum + _
                                                           mThirdinterestsum + _
                                                           mThirdvatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                            If mVii = 4 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระ 4 งวด"
                                myRows.Item("Totalperson") = mFourn
                                myRows.Item("Loans") = mFourwardpointsum
                                myRows.Item("Interress") = mFourwardinterestsum
                                myRows.Item("Taxs") = mFourwardvatsum
                                myRows.Item("Totalalls") = mFourwardpointsum + _
                                                           mFourwardinterestsum + _
                                                           mFourwardvatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                            If mVii = 5 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระ 5 งวด"
                                myRows.Item("Totalperson") = mFive
                                myRows.Item("Loans") = mFivewardpointsum
                                myRows.Item("Interress") = mFivewardinterestsum
                                myRows.Item("Taxs") = mFivewardvatsum
                                myRows.Item("Totalalls") = mFivewardpointsum + _
                                                           mFivewardinterestsum + _
                                                           mFivewardvatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                            If mVii = 6 Then
                                myRows = myDataTable.NewRow
                                myRows.Item("Items") = "ค้างชำระมากกว่า 5 งวด"
                                myRows.Item("Totalperson") = mOverfive
                                myRows.Item("Loans") = mOverpointsum
                                myRows.Item("Interress") = mOverinterestsum
                                myRows.Item("Taxs") = mOvervatsum
                                myRows.Item("Totalalls") = mOverpointsum + _
                                                           mOverinterestsum + _
                                                           mOvervatsum
                                myDataTable.Rows.Add(myRows)
                            End If
                        Next
                        '-----------------------------------------------------------
                        '-----------------------------------------------------------
                    End If
                Next

                ' Reports 2 to 5 all build their table from View_arcard, so they share this table
                ' name.
                mainTable = "View_arcard"
                '-----------------------------------------------
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(myReportPath)
                Report.Compile()
                Report("Companyname") = myModule.myCompanyName
                Report("Printname") = myModule.myUserName
                ' ShowCondition uses the picker's text as displayed.
                Report("ShowCondition") = "นับตั้งแต่วันที่ : " & Txtdaybegin.Text
            End If

            '-------------------------------------------------
            '-------------------------------------------------
            If RadioButton3.Checked = True Then
                ' รายงานวิเคราะห์รายรับประมาณการของการ์ดเช่าซื้อประจำปี
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyapx.mrt"
                ' Template for report 3: one row per month, with Items as the number of contract
                ' groups due that month and the amounts expected from them.
                mySql = " Select Arname As Months ,Item As Items,  Loan As Loans, Interesting As Interress, "
                mySql = mySql & " Vat As Taxs, Totalall As Totalalls "
                mySql = mySql & " From View_arcard  Where Contractno='Blank'"
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "View_arcard")
                myDataTable = myDataSet.Tables("View_arcard")
                ' For each month, totals what status '1' contracts are scheduled to pay. It takes
                ' the installments whose Dateline falls in that year and month, grouped by
                ' contract and amounts, and each group adds amount times its installment count. No
                ' Status filter is applied, so paid and unpaid installments both count.
                For mCurrentmonth As Integer = 1 To 12
                    mMonth = mCurrentmonth
                    CheckMonth(mMonth)
                    '---------------------------------------
                    mySql = " Select Count(Item) As Items ,Contractno ,Interestcalc ,Loan_pay, "
                    mySql = mySql & " Interres_pay, Vat_pay  From View_arcard "
                    mySql = mySql & " Where Year(Dateline) =" & mYear & " "
                    mySql = mySql & " And Month(Dateline) =" & mMonth & " "
                    mySql = mySql & " And Cardstatus = '1' "
                    mySql = mySql & " Group By Contractno ,Interestcalc ,Loan_pay, Interres_pay, Vat_pay  "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        mReader = .ExecuteReader
                    End With

                    ' For example, one group of 2 installments with loan 500 and one group of 1
                    ' with loan 800 give mVitotal 2 and mPoint 1800. A month with no groups still
                    ' gets a row of zeros.
                    Do While mReader.Read = True
                        If mReader.HasRows Then
                            mVitotal = mVitotal + 1
                            mVifirst = mReader.Item("Items")
                            mPoint = mPoint + (mReader.Item("Loan_pay") * mVifirst)
                            mInterest = mInterest + (mReader.Item("Interres_pay") * mVifirst)
                            mTotalpayrec = mTotalpayrec + (mReader.Item("Vat_pay") * mVifirst)
                        End If
                    Loop

                    mReader.Close()
                    myRows = myDataTable.NewRow
                    myRows.Item("Months") = mDes
                    myRows.Item("Items") = mVitotal
                    myRows.Item("Loans") = mPoint
                    myRows.Item("Interress") = mInterest
                    myRows.Item("Taxs") = mTotalpayrec
                    myRows.Item("Totalalls") = mPoint + mInterest + mTotalpayrec
                    myDataTable.Rows.Add(myRows)

                    ' The accumulators are reset after each month's row so the next month starts
                    ' from zero. The first month relies on their zero start as locals.
                    mVifirst = 0
                    mVitotal = 0
                    mPoint = 0
                    mInterest = 0
                    mTotalpayrec = 0
                Next

                mainTable = "View_arcard"
                '-----------------------------------------------
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(myReportPath)
                Report.Compile()
                Report("Companyname") = myModule.myCompanyName
                Report("Printname") = myModule.myUserName
                Report("ShowCondition") = "ปี : " & TxtYear.Text
                '-----------------------------------------------
            End If

            '-------------------------------------------------
            '-------------------------------------------------
            If RadioButton4.Checked = True Then
                ' รายงานวิเคราะห์สถานะการชำระเงินของการ์ดเช่าซื้อ
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbypay.mrt"
                ' Template for report 4. Interestpay, Loanpay, Interestingpay and Vatpay are extra
                ' aliases of existing columns, so they take those columns' types. They later hold
                ' the paid installment count and the paid amounts.
                mySql = " Select Arname As Arnames ,Interestrate As Interestrates, Interestcalc As Interestcalcs, Loan As Loans, "
                mySql = mySql & " Interesting As Interestings, Vat As Vats ,Interestcalc As Interestpay ,Loan As Loanpay,Interesting As Interestingpay, "
                mySql = mySql & "  Vat As Vatpay From View_arcard  Where Contractno='Blank' "
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "View_arcard")
                myDataTable = myDataSet.Tables("View_arcard")
                '-----------------------------------------------------------
                mySql = " Select Contractno From Arcardhead "
                mySql = mySql & " Where Cardstatus = '1' "
                mySql = mySql & " Order By  Contractno "
                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mReader = .ExecuteReader
                End With
                mReadloancode = 0

                Do While mReader.Read = True
                    If mReadloancode > UBound(mContractno) Then ReDim Preserve mContractno(mReadloancode * 2)
                    mContractno(mReadloancode) = mReader.Item("Contractno")
                    mReadloancode = mReadloancode + 1
                Loop
                mReader.Close()

                For mCountVi As Integer = 0 To mReadloancode - 1
                    '---------------------------------------
                    myRows = myDataTable.NewRow
                    ' Reads the contract's fixed details from the first matching View_arcard row.
                    ' Arnames joins them as "number: title name".
                    mySql = " Select Contractno,Artitle,Arname, Interestrate, Interestcalc , Loan , "
                    mySql = mySql & " Interesting ,Vat   From View_arcard "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Cardstatus = '1' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        myRows.Item("Arnames") = mReader.Item("Contractno") & ": " & mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        myRows.Item("Interestrates") = mReader.Item("Interestrate")
                        myRows.Item("Interestcalcs") = mReader.Item("Interestcalc")
                        myRows.Item("Loans") = mReader.Item("Loan")
                        myRows.Item("Interestings") = mReader.Item("Interesting")
                        myRows.Item("Vats") = mReader.Item("Vat")
                    End If
                    mReader.Close()
                    '-----------------------------------------------------------
                    mySql = " Select Count(Item) As Items, Loan_pay , Interres_pay, Vat_pay  "
                    mySql = mySql & " From View_arcard "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Cardstatus = '1' "
                    mySql = mySql & " And Status = 'Y' "
                    mySql = mySql & " Group by Loan_pay , Interres_pay, Vat_pay"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()

                    If mReader.HasRows Then
                        myRows.Item("Interestpay") = mReader.Item("Items")
                        myRows.Item("Loanpay") = mReader.Item("Loan_pay") * mReader.Item("Items")
                        myRows.Item("Interestingpay") = mReader.Item("Interres_pay") * mReader.Item("Items")
                        myRows.Item("Vatpay") = mReader.Item("Vat_pay") * mReader.Item("Items")
                    End If

                    mReader.Close()
                    myDataTable.Rows.Add(myRows)
                Next
                mainTable = "View_arcard"
                '-----------------------------------------------
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(myReportPath)
                Report.Compile()
                Report("Companyname") = myModule.myCompanyName
                Report("Printname") = myModule.myUserName
                ' This report has no filter, so no condition text is shown.
                Report("ShowCondition") = ""
            End If
            '-------------------------------------------------
            '-------------------------------------------------
            If RadioButton5.Checked = True Then
                ' รายงานวิเคราะห์สถานะการรับเงินของการ์ดเช่าซื้อ
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyrecv.mrt"
                ' Template for report 5. The extra aliases Overpay, Gopay and Otherpay take the
                ' Vat column's type and hold bill totals by payment type.
                mySql = " Select Arname As Arnames ,Interestrate As Interestrates, Interestcalc As Interestcalcs, Loan As Loans, "
                mySql = mySql & " Interesting As Interestings, Vat As Vats ,Interestcalc As Interestpay ,Loan As Loanpay,Interesting As Interestingpay, "
                mySql = mySql & "  Vat As Vatpay, Vat As Overpay ,Vat As Gopay ,Vat As Otherpay "
                mySql = mySql & " From View_arcard  Where Contractno='Blank' "
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, "View_arcard")
                myDataTable = myDataSet.Tables("View_arcard")
                '-----------------------------------------------------------
                mySql = " Select Contractno From Arcardhead "
                mySql = mySql & " Where Cardstatus = ? "
                mySql = mySql & " Order By  Contractno "
                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                    mReader = .ExecuteReader
                End With
                mReadloancode = 0

                Do While mReader.Read = True
                    If mReadloancode > UBound(mContractno) Then ReDim Preserve mContractno(mReadloancode * 2)
                    mContractno(mReadloancode) = mReader.Item("Contractno")
                    mReadloancode = mReadloancode + 1
                Loop
                mReader.Close()

                For mCountVi As Integer = 0 To mReadloancode - 1
                    '---------------------------------------
                    myRows = myDataTable.NewRow
                    ' The two '?' placeholders are bound by position, so Contractno must be added
                    ' before Cardstatus, in the same order as in the SQL text.
                    mySql = " Select Contractno,Artitle,Arname, Interestrate, Interestcalc , Loan , "
                    mySql = mySql & " Interesting ,Vat   From View_arcard "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Cardstatus = ? "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        myRows.Item("Arnames") = mReader.Item("Contractno") & ": " & mReader.Item("Artitle") & " " & mReader.Item("Arname")
                        myRows.Item("Interestrates") = mReader.Item("Interestrate")
                        myRows.Item("Interestcalcs") = mReader.Item("Interestcalc")
                        myRows.Item("Loans") = mReader.Item("Loan")
                        myRows.Item("Interestings") = mReader.Item("Interesting")
                        myRows.Item("Vats") = mReader.Item("Vat")
                    End If
                    mReader.Close()
                    '-----------------------------------------------------------
                    mySql = " Select Count(Item) As Items "
                    mySql = mySql & " From View_arcard "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Cardstatus = ? "
                    mySql = mySql & " And Status = 'Y' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()

                    If mReader.HasRows Then
                        myRows.Item("Interestpay") = mReader.Item("Items")
                    End If

                    mReader.Close()

                    '-----------------------------------------------------------
                    mySql = " Select  Sum(Loan_paymoney) As Loan_paymoneys , Sum(Interres_paymoney) As Interres_paymoneys,"
                    mySql = mySql & " Sum(Vat_paymoney) As Vat_paymoneys "
                    mySql = mySql & " From View_bill "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Paytype = '01' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        If Not IsDBNull(mReader.Item("Loan_paymoneys")) Then
                            myRows.Item("Loanpay") = mReader.Item("Loan_paymoneys")
                        Else
                            myRows.Item("Loanpay") = 0
                        End If
                        If Not IsDBNull(mReader.Item("Interres_paymoneys")) Then
                            myRows.Item("Interestingpay") = mReader.Item("Interres_paymoneys")
                        Else
                            myRows.Item("Interestingpay") = 0
                        End If

                        If Not IsDBNull(mReader.Item("Vat_paymoneys")) Then
                            myRows.Item("Vatpay") = mReader.Item("Vat_paymoneys")
                        Else
                            myRows.Item("Vatpay") = 0
                        End If
                    End If
                    mReader.Close()
                    '-----------------------------------------------------------
                    mySql = " Select  Sum(Paymoney) As Paymoneys "
                    mySql = mySql & " From View_bill "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Paytype = '02' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        If Not IsDBNull(mReader.Item("Paymoneys")) Then
                            myRows.Item("Overpay") = mReader.Item("Paymoneys")
                        Else
                            myRows.Item("Overpay") = 0
                        End If
                    End If
                    mReader.Close()
                    '-----------------------------------------------------------
                    '-----------------------------------------------------------
                    mySql = " Select  Sum(Paymoney) As Paymoneys "
                    mySql = mySql & " From View_bill "
                    mySql = mySql & " Where Contractno = ? "
                    mySql = mySql & " And Paytype = '10' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        If Not IsDBNull(mReader.Item("Paymoneys")) Then
                            myRows.Item("Gopay") = mReader.Item("Paymoneys")
                        Else
                            myRows.Item("Gopay") = 0
                        End If
                    End If
                    mReader.Close()
                    '-----------------------------------------------------------
                    '-----------------------------------------------------------
                    mySql = " Select  Sum(Paymoney) As Paymoneys "
                    mySql = mySql & " From View_bill "
                    mySql = mySql & " Where Contractno = ? "
                    ' A bill whose Paytype is NULL fails all three <> tests in SQL, so it is not
                    ' counted in Otherpay.
                    mySql = mySql & " And Paytype <> '10' "
                    mySql = mySql & " And Paytype <> '01' "
                    mySql = mySql & " And Paytype <> '02' "
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", mContractno(mCountVi))
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    If mReader.HasRows Then
                        If Not IsDBNull(mReader.Item("Paymoneys")) Then
                            myRows.Item("Otherpay") = mReader.Item("Paymoneys")
                        Else
                            myRows.Item("Otherpay") = 0
                        End If
                    End If
                    mReader.Close()
                    ' The row is added after all five queries, giving one row per listed contract.
                    myDataTable.Rows.Add(myRows)
                Next
                mainTable = "View_arcard"
                '-----------------------------------------------
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(myReportPath)
                Report.Compile()
                Report("Companyname") = myModule.myCompanyName
                Report("Printname") = myModule.myUserName
                ' ShowCondition shows the combo's full text, not just the status code.
                Report("ShowCondition") = "สถานะการ์ด : " & ComboCardstatus.Text
            End If


            ' A run that built no rows shows a message and stops before the preview. Reports 1, 2
            ' and 3 always add rows, so only reports 4 and 5 can end up empty, when no contract
            ' has the status.
            If myDataSet.Tables(mainTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' The whole DataSet is registered, so the template finds the table under mainTable's
            ' name.
            Report.RegData(myDataSet)
            '-----------------------------------------------
            Report.Show()
            '-----------------------------------------------
            myConn.Close()
        Catch ex As Exception
            ' Any failure, from a non-numeric year to a missing template file, is shown in one
            ' message. Finally still restores the cursor and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the checked report's template. It registers every row of
    ''' the source table: Arcardhead for report 1 and View_arcard for the others. The table names
    ''' match the ones PrintData registers.
    ''' </summary>
    Private Sub DesignReport()
        '---------------------------------------------
        'ประกาศตัวแปร
        Dim myReportPath As String
        Dim mySql As String
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mainTable As String

        ' Checked here because F6 calls this method directly, bypassing the disabled toolbar
        ' button.
        If mCandesign = False Then
            Exit Sub
        End If

        Dim Report As New StiReport()

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyyear.mrt"
                ' The full table, ordered by Days, gives the designer real rows and the source
                ' columns to preview.
                mySql = "Select * From Arcardhead Order By Days"
                mainTable = "Arcardhead"
            End If
            If RadioButton2.Checked = True Then
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyitem.mrt"
                mySql = "Select * From View_arcard Order By Days"
                mainTable = "View_arcard"
            End If
            If RadioButton3.Checked = True Then
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyapx.mrt"
                mySql = "Select * From View_arcard Order By Days"
                mainTable = "View_arcard"
            End If
            If RadioButton4.Checked = True Then
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbypay.mrt"
                mySql = "Select * From View_arcard Order By Days"
                mainTable = "View_arcard"
            End If
            If RadioButton5.Checked = True Then
                myReportPath = myModule.myReportPath & "\" & "Rep_arcardanalysisbyrecv.mrt"
                mySql = "Select * From View_arcard Order By Days"
                mainTable = "View_arcard"
            End If

            myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myModule.myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, mainTable)
            ' An empty source table stops here, before the designer opens.
            If myDataSet.Tables(mainTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            Report.Compile()

            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(myReportPath)
            Report.RegData(myDataSet)
            Report.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name. It copies Canopen,
    ''' Canprint and Candesign into the flags and disables the Print and Design buttons whose flag
    ''' is False. With no row, the True defaults stay.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCommand As OleDbCommand = New OleDbCommand()
        Dim myReader As OleDbDataReader
        Dim mySql As String

        Dim mFormName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The two '?' placeholders are bound by position, so Personcode is added before
            ' Formname.
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' Joining with an empty literal makes the value a String even when myUserCode is
                ' Nothing.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormName & "")
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                ' Assigning to Boolean fields converts the stored values. A DBNull here throws,
                ' and the Catch shows the message.
                mCanopen = myReader.Item("Canopen")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")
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

    ''' <summary>
    ''' Reports 1 and 3 take a year, so only the year box is shown.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Label1.Text = "ประจำปี"
        Label1.Visible = True
        TxtYear.Visible = True
        Txtdaybegin.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    ''' <summary>
    ''' Report 2 takes an end date, so the date picker takes the year box's place.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label1.Text = "นับตั้งแต่วันที่"
        Label1.Visible = True
        TxtYear.Visible = False
        Txtdaybegin.Visible = True
        ComboCardstatus.Visible = False
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label1.Text = "ประจำปี"
        Label1.Visible = True
        TxtYear.Visible = True
        Txtdaybegin.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    ''' <summary>
    ''' Report 4 takes no input, so the label and all inputs are hidden.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label1.Visible = False
        TxtYear.Visible = False
        Txtdaybegin.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    ''' <summary>
    ''' Report 5 filters by card status. Selecting the first item gives PrintData combo text to take
    ''' the status code from; this throws if the combo has no items.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Label1.Text = "สถานะการ์ด"
        Label1.Visible = True
        TxtYear.Visible = False
        Txtdaybegin.Visible = False
        ComboCardstatus.Visible = True
        ComboCardstatus.SelectedIndex = 0
    End Sub

End Class
