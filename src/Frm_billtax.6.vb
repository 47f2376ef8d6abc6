' Keeps a bill's payment-detail grid and its tax totals in step as the user edits rows. Editing
' Paytype fills in the row's Part text. Editing Itemend reprices the installment range from
' View_arcard and then recomputes tax. Editing Paymoney only recomputes tax. The shared mChkLoop
' flag links the parts: CalcPayByItem and CalTax clear it while they write cells and set it again
' in Finally, and the CellValueChanged handler ignores edits while it is clear, so the code's own
' writes do not trigger it again. CalcPayByItem uses the shared myConn, reopening it each time,
' and the view button passes a form name and contract number to Frm_main through shared variables.
Imports System.Data.OleDb
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        ' Writes made by CalcPayByItem or CalTax raise this event too; leaving while mChkLoop is
        ' False keeps those writes from starting another recalculation.
        If mChkLoop = False Then Exit Sub

        ' The Paytype cell begins with a two-digit code, for example "02 = ..." as written below,
        ' so Mid(...,1,2) gives "02". Codes 01 to 12 each set a fixed Part text, and any other
        ' code leaves Part as it is. Writing Part raises this event again, but for a column that
        ' matches no branch.
        If e.Column.Name = "Paytype" Then
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่างวด")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "03", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าประกัน")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "04", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าต่อภาษี")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "05", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าทำสัญญา")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "06", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าบริการ")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "07", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าเงินดาวน์")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "08", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่ามัดจำ")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "09", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปิดบัญชี")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "11", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าธรรมเนียม")
            If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "12", True, False) Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าใช้จ่ายอื่นๆ")
        End If

        ' CalcPayByItem already ends with CalTax when it succeeds; this second call still updates
        ' the totals after its early exits.
        If e.Column.Name = "Itemend" Then
            CalcPayByItem()
            CalTax()
        End If

        If e.Column.Name = "Paymoney" Then
            CalTax()
        End If

        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Reprices the focused row for types 01 and 02 over its Item to Itemend range, sets the
    ''' close-out reduction, refreshes every fine (02) and follow-up (10) row, and recomputes the
    ''' totals.
    ''' </summary>
    Private Sub CalcPayByItem()
        Try

            Dim mLoanPay, mInterresPay, mPayRound, mVatPay, mFinepay As Decimal
            Dim mItemEnd, mItem, mItemNext, mItemquan As Decimal
            Dim mPayMoney As Decimal
            Dim mPayDescription As String
            Dim mDt As Date
            Dim mTotalService As Decimal

            ' These exits come before mChkLoop is cleared, yet Finally still sets it to True, so
            ' returning early never leaves the handler disabled.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            If (Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "01") And _
                (Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "02") Then Exit Sub
            mChkLoop = False

            mLoanPay = 0
            mInterresPay = 0
            mVatPay = 0
            mPayMoney = 0
            mItemquan = 0
            mItem = 0
            mItemEnd = 0
            mPayDescription = ""

            Dim mCmd As New OleDbCommand
            Dim mCmdText As String

            mDt = Now.Date
            mPayRound = 0
            mFinepay = 0
            mTotalService = 0

            ' myConn is shared, so an open connection is closed and reopened here, which ends
            ' anything else still using it.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mItem = CType(GridViewDetail.GetFocusedRowCellValue("Item"), Decimal)
            mItemEnd = CType(GridViewDetail.GetFocusedRowCellValue("Itemend"), Decimal)
            ' A range typed backwards becomes a single installment. For example, Item 5 with
            ' Itemend 3 becomes 5 to 5.
            If mItemEnd < mItem Then mItemEnd = mItem

            mItemNext = 0
            ' Sorting by Item Desc makes the first row the contract's highest installment. When
            ' the chosen range reaches it, for example last item 24 and Itemend 24,
            ' CalcReduceclose supplies the close-out reduction; otherwise the reduction is 0. With
            ' no rows, mItemNext stays 0, so CalcReduceclose is still called.
            mCmdText = "Select * From View_arcard  Where Contractno=? Order by Item Desc "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdText
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With
            Dim mDr As OleDbDataReader
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                mItemNext = mDr.Item("Item")
            End If
            If mItemNext <= mItemEnd Then
                mDr.Close()
                TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text)
            Else
                mDr.Close()
                TxtReduceclose.Value = 0
            End If

            ' Loads only the existing installments inside the requested range, ordered by due
            ' date, so the range can shrink to what the card holds.
            mCmdText = "Select * From View_arcard   Where ContractNo = ?" & _
            " And  Item Between " & mItem & " And " & mItemEnd & " Order By Dateline "

            Dim mDa As New OleDbDataAdapter(mCmdText, myConn)
            mDa.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim mDs As New DataSet
            Dim mDtable As DataTable

            mDs.Clear()
            mDa.Fill(mDs, "View_chkcard")
            mDtable = mDs.Tables("View_chkcard")
            ' With no installments in range, the row is zeroed and Part shows a not-found message.
            ' Finally restores mChkLoop.
            If mDtable.Rows.Count = 0 Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ไม่พบงวดการชำระโปรดตรวจสอบ !")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
                Exit Sub
            End If

            ' The first row by date sets the real starting Item and the per-installment loan,
            ' interest and VAT split. The last row sets the real ending Item. For example, a
            ' request for 3 to 10 with only 3 to 8 on the card becomes 3 to 8.
            For i As Integer = 0 To mDtable.Rows.Count - 1
                If i = 0 Then
                    mItem = CType(mDtable.Rows(i).Item("Item"), Decimal)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                    mLoanPay = CType(mDtable.Rows(i).Item("Loan_pay"), Decimal)
                    mInterresPay = CType(mDtable.Rows(i).Item("Interres_pay"), Decimal)
                    mVatPay = CType(mDtable.Rows(i).Item("Vat_pay"), Decimal)
                End If
                If i = mDtable.Rows.Count - 1 Then
                    mItemEnd = CType(mDtable.Rows(i).Item("Item"), Decimal)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                End If
            Next

            ' Inclusive count: installments 3 to 8 give 6.
            mItemquan = mItemEnd - mItem + 1
            If mItem = mItemEnd Then
                mPayDescription = "ชำระค่างวดประจำงวดที่ " & mItem & " "
            Else
                mPayDescription = "ชำระค่างวดตั้งแต่งวดที่ " & mItem & "  ถึงงวดที่  " & mItemEnd & " "
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

            ' Reads the final installment's Payround, used as the amount per installment for the
            ' whole range.
            mCmdText = "Select * From View_arcard  Where Contractno=? And Item=" & mItemEnd & ""
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdText
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With
            mDr = mCmd.ExecuteReader
            mDr.Read()
            If mDr.HasRows Then
                mDt = mDr.Item("Dateline")
                mPayRound = mDr.Item("Payround")
            End If
            mDr.Close()

            ' A fine row (02) carries no installment money here; its amount is set in the loop
            ' below. Otherwise Paymoney = Payround × count, for example 1,500 × 6 = 9,000, while
            ' the loan, interest and VAT columns use the first installment's split times the
            ' count.
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then
                mPayMoney = 0
                mLoanPay = 0
                mInterresPay = 0
                mVatPay = 0
                mPayDescription = "ค่าปรับ"
            Else
                mPayMoney = mPayRound * mItemquan
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPayDescription)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPayMoney)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoanPay * mItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mInterresPay * mItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mVatPay * mItemquan)
            GridViewDetail.UpdateTotalSummary()

            ' Walks every grid row by moving the focus. Each 02 row gets CalcFineByItem for this
            ' method's mItem to mItemEnd as of TxtDays, but only when the fine is above zero, so a
            ' zero result leaves the row unchanged.
            GridViewDetail.MoveFirst()
            For i As Integer = 0 To GridViewDetail.RowCount - 1
                If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02", True, False) Then
                    mFinepay = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemEnd, "ALL")
                    If mFinepay > 0 Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFinepay)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    End If
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.UpdateTotalSummary()
            GridViewDetail.MoveFirst()

            ' Same walk for follow-up rows (10), using CalcService for the contract. A result of
            ' zero or less leaves the row unchanged.
            For i As Integer = 0 To GridViewDetail.RowCount - 1
                If IIf(Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10", True, False) Then
                    mTotalService = CalcService(myConn, TxtContractno.Text)
                    If mTotalService > 0 Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mTotalService)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    End If
                End If
                GridViewDetail.MoveNext()
            Next

            ' AddNewRow moves the focus to the new row, and DeleteRow then removes that row again,
            ' so the row count ends as it started.
            If GridViewDetail.RowCount > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            End If
            GridViewDetail.UpdateTotalSummary()
            ' These totals come straight from the Paymoney summary; the CalTax call below replaces
            ' them according to the tax type.
            TxtTotalpay.Value = CType(Paymoney.SummaryItem.SummaryValue, Decimal)
            TxtTotalamount.Value = CType(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, Decimal)

            CalTax()

        Catch ex As Exception
            ' Any failure, including a null cell in a CType, ends here with a warning; the grid
            ' keeps whatever was already written.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Splits the Paymoney column total into trade value, tax and grand total by tax type. Type 1
    ''' adds tax on top of the amount without VAT: a sum of 10,700 with 700 VAT, no reductions and a
    ''' rate of 7 gives amount 10,000, tax 700 and total 10,700. Type 2 takes tax out of the amount:
    ''' 10,700 × 7 / 107 = 700, leaving trade 10,000. Type 3 has no tax, so the total equals the
    ''' amount. Any other type changes nothing.
    ''' </summary>
    Private Sub CalTax()
        Dim mTaxtype As String

        Try
            mChkLoop = False
            GridViewDetail.UpdateTotalSummary()
            ' The tax type is the first character of the combo text, so the items must start with
            ' 1, 2 or 3.
            mTaxtype = Mid(ComboTaxtype.Text, 1, 1)

            If mTaxtype = "1" Then
                TxtTotalpay.Value = CType(Paymoney.SummaryItem.SummaryValue - Vat_paymoney.SummaryItem.SummaryValue, Decimal)
                ' The total reduction and the close-out reduction are subtracted before tax in
                ' every type, so tax is charged on the net amount.
                TxtTotalamount.Value = CType(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, Decimal)
                TxtTotaltax.Value = CType(TxtTotalamount.Value * TxtTaxrate.Value / 100, Decimal)
                TxtTotaltrade.Value = TxtTotalamount.Value
                TxtTotalall.Value = CType(TxtTotaltrade.Value + TxtTotaltax.Value, Decimal)
            End If

            If mTaxtype = "2" Then
                TxtTotalpay.Value = CType(Paymoney.SummaryItem.SummaryValue, Decimal)
                TxtTotalamount.Value = CType(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, Decimal)
                TxtTotaltax.Value = CType((TxtTotalamount.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), Decimal)
                TxtTotaltrade.Value = CType(TxtTotalamount.Value - TxtTotaltax.Value, Decimal)
                TxtTotalall.Value = CType(TxtTotaltrade.Value + TxtTotaltax.Value, Decimal)
            End If

            If mTaxtype = "3" Then
                TxtTotalpay.Value = CType(Paymoney.SummaryItem.SummaryValue, Decimal)
                TxtTotalamount.Value = CType(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, Decimal)
                TxtTotaltrade.Value = 0
                TxtTotaltax.Value = 0
                TxtTotalall.Value = TxtTotalamount.Value
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try

    End Sub

    Private Sub BtnViewcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewcard.Click
        ' Acts only when a contract number is entered. The target form name and the contract are
        ' stored in the shared myFormParameterStrA and myFormParameterStrB before
        ' Frm_main.TimerShow is started at a 100 ms interval.
        If Trim(TxtContractno.Text).Length > 0 Then
            myFormParameterStrA = "Frm_arcard"
            myFormParameterStrB = TxtContractno.Text
            With Frm_main.TimerShow
                .Interval = 100
                .Enabled = True
            End With
        End If
    End Sub
End Class
