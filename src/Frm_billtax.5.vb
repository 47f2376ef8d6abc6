' Builds the payment lines of a billing form from a contract's unbilled installment schedule and
' keeps the form's totals in step. CalcItemmoney, run from the calculate button, stops if the
' document number is already in Billhead or the contract's card status is a blocked one. Otherwise
' it hands on to CalcPaynow, which fills GridViewDetail with an installment row plus optional fine
' and service rows and then recomputes the totals. CalTemp redoes the focused row's quantity and
' amounts after an edit, and the Leave handlers recompute the net amount before calling CalTax.
' The shared myConn is closed and reopened for each database step, and mChkLoop is cleared while
' CalcPaynow fills the grid.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Recomputes the focused row from its own cells: quantity from the item range, each amount
    ''' part as the per-installment value times quantity, and Paymoney as their sum. It then
    ''' refreshes the form totals.
    ''' </summary>
    Private Sub CalTemp()
        Try
            Dim mInt As Boolean
            Dim mItem As Decimal
            Dim mItemend As Decimal
            Dim mItemquan As Decimal
            Dim mPaymoney As Decimal

            Dim mLoan_paymoney As Decimal
            Dim mInterres_paymoney As Decimal
            Dim mVat_paymoney As Decimal

            ' Both ends of the range must be non-null. If either is DBNull, mItemquan stays 0 and
            ' the row is written with a quantity of 0.
            mInt = Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Item")) And Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Itemend"))
            If mInt = True Then
                mItem = CDec(GridViewDetail.GetFocusedRowCellValue("Item"))
                mItemend = CDec(GridViewDetail.GetFocusedRowCellValue("Itemend"))
                ' The range is inclusive. For example, items 3 to 5 give 5 - 3 + 1 = 3.
                mItemquan = mItemend - mItem + 1
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), CDec(mItemquan))

            ' Reads the quantity back from the cell just written, so the products below use the
            ' value the grid actually holds.
            mInt = Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Itemquan"))
            If mInt = True Then
                mItemquan = CDec(GridViewDetail.GetFocusedRowCellValue("Itemquan"))
            End If

            ' Each part is multiplied by the quantity. A null cell leaves that part at 0, so it
            ' drops out of the sum.
            mInt = Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Loan_paymoney"))
            If mInt = True Then
                mLoan_paymoney = CDec(GridViewDetail.GetFocusedRowCellValue("Loan_paymoney") * mItemquan)
            End If
            mInt = Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Interres_paymoney"))
            If mInt = True Then
                mInterres_paymoney = CDec(GridViewDetail.GetFocusedRowCellValue("Interres_paymoney") * mItemquan)
            End If
            mInt = Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Vat_paymoney"))
            If mInt = True Then
                mVat_paymoney = CDec(GridViewDetail.GetFocusedRowCellValue("Vat_paymoney") * mItemquan)
            End If

            ' Paymoney here is the plain sum of the three parts. For example, 1000 + 150 + 70
            ' gives 1220.
            mPaymoney = mLoan_paymoney + mInterres_paymoney + mVat_paymoney
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), CDec(mPaymoney))

            GridViewDetail.UpdateTotalSummary()
            ' UpdateTotalSummary must run first so the Paymoney column's total summary includes
            ' the value just set.
            TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)

            ' Net amount is total pay less both reductions. For example, 5000 - 200 - 300 gives
            ' 4500.
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on both success and exception, so mChkLoop is always left True when this method
            ' ends.
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Both reduction fields recompute the net amount the same way as CalTemp before the tax is
    ''' recalculated, so the tax follows the latest reduction.
    ''' </summary>
    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub
    Private Sub TxtReduceclose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReduceclose.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts inside the grid: F2 save, F3 cancel, F4 clear, F5 print, F6 report design
    ''' and F9 close. Each key is tested separately, and only one can match a given press.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then CancelData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub
    Private Sub ComboTaxtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        CalTax()
    End Sub
    Private Sub BtnCalmoney_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        CalcItemmoney()
    End Sub
    ''' <summary>
    ''' Runs the checks that must pass before a bill is calculated. CalcPaynow is reached only when
    ''' neither check stops the method, and the connection is closed on every exit path.
    ''' </summary>
    Private Sub CalcItemmoney()
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mCardstatus As String

        With myConn
            ' The connection is closed if it is open and then reopened with myStrConn, so each
            ' step starts from a fresh connection.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        mSql = "Select * From Billhead Where RefNo=?"
        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("@RefNo", TxtDocno.Text)
        End With
        mDr = mCmd.ExecuteReader
        mDr.Read()
        ' Any Billhead row with this RefNo means the document number is already used. The method
        ' warns and stops without calculating.
        If mDr.HasRows Then
            MessageBox.Show("ไม่สามารถคำนวณค่างวดนี้ได้เนื่องจากมีเอกสารนี้อยู่แล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mDr.Close() : myConn.Close() : Exit Sub
        End If
        mDr.Close()

        mSql = "Select * From Arcardhead Where Contractno=?"
        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
        End With
        mDr = mCmd.ExecuteReader
        mDr.Read()
        If mDr.HasRows Then
            mCardstatus = CStr(mDr("Cardstatus"))
            ' Statuses 2, 3, 5 and 7 block calculation. A contract with no Arcardhead row is not
            ' blocked and goes on to CalcPaynow.
            If mCardstatus = "2" Or mCardstatus = "3" Or mCardstatus = "5" Or mCardstatus = "7" Then
                MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mDr.Close() : myConn.Close() : Exit Sub
            End If
        End If
        mDr.Close()
        myConn.Close()

        CalcPaynow()
    End Sub

    ''' <summary>
    ''' Fills the grid with one installment row covering every unbilled installment due by TxtDays.
    ''' It adds a fine row and a service row when those amounts are positive, then recomputes the
    ''' totals and tax.
    ''' </summary>
    Private Sub CalcPaynow()
        Try
            Dim mCmd As New OleDbCommand
            Dim mDa As OleDbDataAdapter
            Dim mDs As DataSet
            Dim n As Integer
            Dim mDateline As Date

            Dim mLoan_pay As Decimal
            Dim mInterres_pay As Decimal
            Dim mVat_pay As Decimal

            Dim mItem As Decimal
            Dim mItemend As Decimal
            Dim mItemquan As Decimal
            Dim mPaymoney As Decimal
            Dim mFine As Decimal
            Dim mService As Decimal

            Dim mPart As String
            Dim mDr As DataRow
            Dim mSql As String
            Dim mDataR As OleDbDataReader
            Dim mTbName As DataTable
            Dim mLastitem As Integer

            ' An empty contract number exits here. The Finally block still sets mChkLoop back to
            ' True.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            mChkLoop = False

            SetTemp()
            ' A new row is started and all its cells are set to defaults first, so the early Exit
            ' Sub below leaves a zeroed installment row rather than empty cells.
            GridViewDetail.AddNewRow()
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

            mLoan_pay = 0.0
            mInterres_pay = 0.0
            mVat_pay = 0.0

            mItem = 0.0
            mItemend = 0.0
            mItemquan = 0.0
            mPaymoney = 0.0
            mFine = 0.0
            mService = 0.0

            mPart = ""

            mCmd = New OleDbCommand
            mDateline = Now.Date

            mFine = 0.0
            mService = 0.0

            ' Connect Database Accoint

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Selects installments for this contract that are due on or before the chosen date and
            ' not yet linked to a tax document, ordered by due date.
            mSql = "Select * From View_arcard   " & _
                            "Where ContractNo = ? And  Dateline <=  " & SeekDate(TxtDays.DateTime) & " And Refdoctax='' Order By Dateline "

            mDa = New OleDbDataAdapter(mSql, myConn)
            mDa.SelectCommand.Parameters.AddWithValue("@ContractNo", TxtContractno.Text)
            mDs = New DataSet
            mDs.Clear()
            mDa.Fill(mDs, "View_chkcard")

            mTbName = mDs.Tables("View_chkcard")
            ' If nothing is due yet, the lowest-numbered unbilled installment is used instead. A
            ' zero item number means there is nothing left to bill, and the method exits.
            If mTbName.Rows.Count = 0 Then
                mLastitem = 0
                mSql = "Select * From View_arcard  Where Contractno=? And Refdoctax='' Order by Item"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                End With
                mDataR = mCmd.ExecuteReader
                mDataR.Read()
                If mDataR.HasRows Then
                    mLastitem = mDataR("Item")
                    mLoan_pay = mDataR("Loan_pay")
                    mInterres_pay = mDataR("Interres_pay")
                    mVat_pay = mDataR("Vat_pay")
                End If
                mDataR.Close()
                If mLastitem = 0 Then
                    Exit Sub
                End If

                ' The fallback installment is added to the same table, so the loop below treats it
                ' as a range of one item.
                mDr = mTbName.NewRow
                mDr("Item") = mLastitem
                mDr("Loan_pay") = mLoan_pay
                mDr("Interres_pay") = mInterres_pay
                mDr("Vat_pay") = mVat_pay
                mTbName.Rows.Add(mDr)
            End If

            ' Only the first and last rows matter. The first gives the starting item and the
            ' per-installment amounts, and the last gives the ending item.
            For n = 0 To mTbName.Rows.Count - 1
                If n = 0 Then
                    mItem = mTbName.Rows(n)("Item") : GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), CDec(mItem))
                    mLoan_pay = CDec(mTbName.Rows(n)("Loan_pay"))
                    mInterres_pay = CDec(mTbName.Rows(n)("Interres_pay"))
                    mVat_pay = CDec(mTbName.Rows(n)("Vat_pay"))
                End If
                If n = mTbName.Rows.Count - 1 Then mItemend = mTbName.Rows(n)("Item") : GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), CDec(mItemend))
            Next
            ' The quantity comes from the item numbers, not the row count. For example, rows for
            ' items 3, 4 and 5 give 3 and the text "from item 3 to item 5".
            mItemquan = mItemend - mItem + 1

            If mItem = mItemend Then
                mPart = "ชำระค่างวดประจำงวดที่ " & mItem & " "
            Else
                mPart = "ชำระค่างวดตั้งแต่งวดที่ " & mItem & "  ถึงงวดที่  " & mItemend & " "
            End If

            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), CDec(mItemquan))

            ' The due date of the last installment in the range is passed to CalcPaymoney. If no
            ' row is found, today's date is used.
            mSql = "Select * From View_arcard  Where Contractno=? And Item=" & mItemend & ""
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With
            mDataR = mCmd.ExecuteReader
            mDataR.Read()
            If mDataR.HasRows Then mDateline = mDataR("Dateline")
            mDataR.Close()

            ' On this row Paymoney is whatever CalcPaymoney returns, while the three part columns
            ' are the first row's amounts times the quantity. For example, a loan part of 1000
            ' over 3 items gives 3000.
            mPaymoney = CalcPaymoney(myConn, TxtContractno.Text, mDateline, "ALL")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), CDec(mPaymoney))

            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), CDec(mLoan_pay * mItemquan))
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), CDec(mInterres_pay * mItemquan))
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), CDec(mVat_pay * mItemquan))
            GridViewDetail.UpdateTotalSummary()

            ' The fine is computed for the same item range and date. Its row carries the full
            ' amount in Paymoney with all three part columns set to 0.
            mFine = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "ALL")
            If mFine > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), CDec(mItem))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), CDec(mItemend))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), CDec(mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), CDec(mFine))

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
            End If
            GridViewDetail.UpdateTotalSummary()

            ' The service amount depends only on the contract and is added as its own row with
            ' zero parts.
            mService = CalcService(myConn, TxtContractno.Text)
            If mService > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), CDec(mItem))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), CDec(mItemend))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), CDec(mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), CDec(mService))

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                ' Starting a new row moves focus off the row just filled so the grid commits it.
                ' The empty new row is then deleted.
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            End If

            ' The same add-then-delete step commits whichever row was filled last before the
            ' totals are read.
            If GridViewDetail.RowCount > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            End If
            GridViewDetail.UpdateTotalSummary()
            TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            ' The tax is recalculated only after the net amount reflects the rows just built.
            CalTax()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' mChkLoop was cleared only after the contract check passed, and it is set back here
            ' on every exit, including the early Exit Sub paths and exceptions.
            mChkLoop = True
        End Try
    End Sub
End Class
