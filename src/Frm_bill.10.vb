' Recalculates a bill's detail rows and totals from a contract's installment schedule.
' CalcPayByItem reads the focused detail row's installment range and decides Add or Edit mode by
' whether a Billhead row exists for the reference number. It then pulls the matching installments
' from View_arcard and writes the amount, quantity and loan, interest and VAT split back into the
' grid, before refreshing fine (type 02) and service (type 10) rows and the deposit. It ends by
' calling CalTax, which turns the grid's Paymoney and Vat_paymoney summaries into taxable, tax,
' total and amount-to-pay fields according to tax type. Leave handlers rerun these totals when a
' reduction, deposit or tax type changes, and both grids share one set of function-key shortcuts.
Imports System.Data.OleDb

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only on the focused row of GridViewDetail, and only when a contract number is present
    ''' and that row's Paytype code (its first two characters) is 01 or 02; any other case returns
    ''' with the grid untouched. It reuses the form's shared connection myConn, closing it if open
    ''' and reopening it from myStrConn.
    ''' </summary>
    Private Sub CalcPayByItem()
        Try
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "01" And _
                    Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "02" Then Exit Sub

            Dim OleAdp As OleDbDataAdapter
            Dim OleCmd As OleDbCommand
            Dim DS As DataSet
            Dim mRow As Integer
            Dim mDate As Date
            Dim mItemstart As Decimal
            Dim mItemend As Decimal
            Dim mItemquan As Decimal
            Dim mPartdesc As String
            Dim mLoan_pay As Decimal
            Dim mInterres_pay As Decimal
            Dim mVat_pay As Decimal
            Dim mOldItemcut As Decimal
            Dim mPay As Decimal
            Dim mPayround As Decimal
            Dim mMode As String
            Dim mFine As Decimal
            Dim mService As Decimal
            Dim mSQL As String

            Dim OleDa As OleDbDataReader
            Dim DT As DataTable

            ' mChkLoop is lowered for the whole run and raised again in Finally whether or not an
            ' exception occurs; CalTax, called near the end, also lowers and raises it itself.
            mChkLoop = False

            mLoan_pay = 0
            mInterres_pay = 0
            mVat_pay = 0
            mPay = 0
            mItemquan = 0
            mItemstart = 0
            mItemend = 0
            mPartdesc = ""

            OleCmd = New OleDbCommand
            mDate = Now.Date
            mPayround = 0
            mFine = 0
            mService = 0
            mMode = "Add"

            '----- Check mode By billno
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            mSQL = "Select * From Billhead  Where RefNo=?"
            With OleCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtRefNo.Text)
                OleDa = .ExecuteReader
            End With
            With OleDa
                .Read()
                ' A bill header already saved under this RefNo puts the method in Edit mode;
                ' without one the mode stays Add.
                If .HasRows Then mMode = "Edit"
                .Close()
            End With

            ' In Edit mode the deposit already cut by this bill, summed from Depositref, is later
            ' added back to the available deposit; a null sum leaves it at 0.
            mOldItemcut = 0
            If mMode = "Edit" Then
                mSQL = "Select Sum(Itemcut) As OldItemcut  From Depositref Where RefNo=?"
                With OleCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtRefNo.Text)
                    OleDa = .ExecuteReader
                End With
                With OleDa
                    .Read()
                    If .HasRows Then
                        If Not IsDBNull(OleDa("OldItemcut")) Then mOldItemcut = CDec(OleDa("OldItemcut"))
                    End If
                    .Close()
                End With
            End If

            '----- Check item start
            mItemstart = CDec(GridViewDetail.GetFocusedRowCellValue("Item"))
            mItemend = CDec(GridViewDetail.GetFocusedRowCellValue("Itemend"))
            ' Clamps a smaller end to the start, so Item 4 with Itemend 0 becomes the single
            ' installment 4.
            If mItemend < mItemstart Then mItemend = mItemstart

            Dim chkitemstart As Decimal = 0

            ' Descending order puts the contract's highest installment number first, so the single
            ' Read yields the last installment; with no rows chkitemstart stays 0.
            mSQL = "Select * From View_arcard  Where Contractno=? Order by Item Desc "
            With OleCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtContractno.Text)
                OleDa = .ExecuteReader
            End With
            With OleDa
                .Read()
                If .HasRows Then chkitemstart = CDec(OleDa("Item"))
            End With
            ' When the selected range reaches the last installment, e.g. a 12-installment contract
            ' with range 10 to 12, CalcReduceclose supplies the closing discount; otherwise it is
            ' cleared to 0. With no schedule rows, 0 is compared, so CalcReduceclose is called.
            If chkitemstart <= mItemend Then
                OleDa.Close()
                TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text)
            Else
                OleDa.Close()
                TxtReduceclose.Value = 0
            End If

            ' A new bill picks only installments still marked Status 'N', while an edited bill
            ' takes every installment in the range regardless of status.
            If mMode = "Add" Then
                mSQL = "Select * From View_arcard   Where ContractNo = ? And " & _
                            " Item Between " & mItemstart & " And " & mItemend & " And Status = 'N' Order By Dateline "
            Else
                mSQL = "Select * From View_arcard   Where ContractNo = ? And " & _
                            " Item Between " & mItemstart & " And " & mItemend & " Order By Dateline "
            End If

            OleAdp = New OleDbDataAdapter(mSQL, myConn)
            OleAdp.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            DS = New DataSet()
            DS.Clear()
            OleAdp.Fill(DS, "View_chkcard")

            DT = DS.Tables("View_chkcard")
            ' When nothing matched, the row shows zero quantity and amount with a message in Part,
            ' and the method returns before totals, deposit and CalTax are recomputed.
            If DT.Rows.Count = 0 Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "งวดนี้ได้ชำระแล้ว หรือ ไม่พบงวดการชำระโปรดตรวจสอบ !")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
                Exit Sub
            End If

            ' Rows are sorted by Dateline, so the first row gives the start item and the
            ' per-installment loan, interest and VAT amounts, and the last row gives the end item.
            ' The range thus narrows to installments actually found: 3 to 8 with only 5 to 7
            ' unpaid becomes 5 to 7.
            For mRow = 0 To DT.Rows.Count - 1
                '----- Set Default value
                If mRow = 0 Then
                    mItemstart = DT.Rows(mRow)("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemstart)
                    mLoan_pay = DT.Rows(mRow)("Loan_pay")
                    mInterres_pay = DT.Rows(mRow)("Interres_pay")
                    mVat_pay = DT.Rows(mRow)("Vat_pay")
                End If
                If mRow = DT.Rows.Count - 1 Then
                    mItemend = DT.Rows(mRow)("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                End If
            Next
            ' Counts by the outer item numbers, so 5 to 7 gives a quantity of 3.
            mItemquan = mItemend - mItemstart + 1

            If mItemstart = mItemend Then
                mPartdesc = "ชำระค่างวดประจำงวดที่ " & mItemstart & " "
            Else
                mPartdesc = "ชำระค่างวดตั้งแต่งวดที่ " & _
                mItemstart & "  ถึงงวดที่  " & mItemend & " "
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

            ' Reads the due date and per-installment amount of the range's last item; they stay
            ' today's date and 0 if that row is missing.
            mSQL = "Select * From View_arcard  Where Contractno=? And Item=" & mItemend & ""
            With OleCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                OleDa = .ExecuteReader
            End With
            With OleDa
                .Read()
                If .HasRows Then
                    mDate = CDate(OleDa("Dateline"))
                    mPayround = CDec(OleDa("Payround"))
                End If
                .Close()
            End With

            ' A fine row (02) carries no installment amount or split, only its label, because the
            ' fine itself is filled by the loop below. New bills ask CalcPaymoney for the amount
            ' due as of the last item's due date, while edited bills use Payround times quantity,
            ' e.g. 1500 × 3 = 4500.
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then
                mPay = 0
                mLoan_pay = 0
                mInterres_pay = 0
                mVat_pay = 0
                mPartdesc = "ค่าปรับ"
            ElseIf mMode = "Add" Then
                mPay = CalcPaymoney(myConn, TxtContractno.Text, mDate, "N")
            Else
                mPay = mPayround * mItemquan
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartdesc)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPay)
            ' The split columns apply the first found installment's amounts to every installment
            ' in the range.
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoan_pay * mItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mInterres_pay * mItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mVat_pay * mItemquan)

            '----- Fine Row
            GridViewDetail.UpdateTotalSummary()
            GridViewDetail.MoveFirst()
            For mRow = 0 To CInt(GridViewDetail.RowCount - 1)
                If Mid(CStr(GridViewDetail.GetFocusedRowCellValue("Paytype")), 1, 2) = "02" Then
                    If mMode = "Add" Then
                        mFine = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItemstart, mItemend, "N")
                    Else
                        mFine = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItemstart, mItemend, "ALL")
                    End If

                    If mFine > 0 Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemstart)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFine)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    End If
                End If
                GridViewDetail.MoveNext()
            Next

            ' Same walk for service rows (type 10). Their amount comes from CalcService for the
            ' whole contract, independent of the item range, and a zero result leaves the row as
            ' it was.
            GridViewDetail.UpdateTotalSummary()
            GridViewDetail.MoveFirst()
            For mRow = 0 To CInt(GridViewDetail.RowCount - 1)
                If Mid(CStr(GridViewDetail.GetFocusedRowCellValue("Paytype")), 1, 2) = "10" Then
                    mService = CalcService(myConn, TxtContractno.Text)
                    If mService > 0 Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemstart)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mService)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    End If
                End If
                GridViewDetail.MoveNext()
            Next

            ' Adds a blank row and deletes it straight away, so the row count is unchanged before
            ' the summary is refreshed and read.
            If GridViewDetail.RowCount > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            End If
            GridViewDetail.UpdateTotalSummary()

            ' The amount is the Paymoney column summary less the manual reduction and the closing
            ' discount.
            TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            ' Edited bills add back their own earlier deposit cut read from Depositref.
            If mMode = "Add" Then
                TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text)
            Else
                TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text) + mOldItemcut
            End If

            ' CalTax then recomputes these totals according to tax type.
            CalTax()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the bill's totals from the grid summaries, keyed on the first character of
    ''' ComboTaxtype: 1 treats VAT as excluded, 2 as included and 3 as none, and any other value
    ''' leaves the fields unchanged. In every type the deposit is applied first: when it is at least
    ''' the total, it is cut down to the total and the amount to pay becomes 0.
    ''' </summary>
    Private Sub CalTax()
        Try
            Dim stmp As String

            mChkLoop = False

            GridViewDetail.UpdateTotalSummary()
            stmp = Mid(ComboTaxtype.Text, 1, 1)
            If stmp = "1" Then '----- Exclude
                ' Exclude takes the VAT column out of the paid total and adds tax on top, e.g. an
                ' amount of 1000 at 7 gives tax 70 and a total of 1070.
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue - Vat_paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                TxtTotaltrade.Value = TxtTotalamount.Value
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                ' ArType N rounds the amount to pay to a whole number using Math.Round's default
                ' to-even midpoint rule, so 1070.5 becomes 1070; other types keep decimals.
                If TxtTotalall.Value > TxtDepositmoney.Value Then
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                Else
                    ' A deposit equal to or larger than the total is reduced to the total, leaving
                    ' 0 to pay.
                    TxtDepositmoney.Value = TxtTotalall.Value
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                End If
            End If

            If stmp = "2" Then '----- Include
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                ' Include extracts the tax from the amount, e.g. 1070 at 7 gives 1070 × 7 / 107 =
                ' 70 tax and 1000 trade value, so the total stays 1070.
                TxtTotaltax.Value = (TxtTotalamount.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotaltax.Value
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
                If TxtTotalall.Value > TxtDepositmoney.Value Then
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                Else
                    TxtDepositmoney.Value = TxtTotalall.Value
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                End If
            End If

            If stmp = "3" Then '----- None
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                ' None sets no trade value or tax, so the total is just the amount after
                ' reductions.
                TxtTotaltrade.Value = 0
                TxtTotaltax.Value = 0
                TxtTotalall.Value = TxtTotalamount.Value
                TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                If TxtTotalall.Value > TxtDepositmoney.Value Then
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                Else
                    TxtDepositmoney.Value = TxtTotalall.Value
                    If Mid(ComboArtype.Text, 1, 1) = "N" Then
                        TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                    Else
                        TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        ' Recomputes the amount after reductions, then CalTax recomputes tax, total and amount to
        ' pay from the grid summaries.
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    Private Sub TxtReduceclose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReduceclose.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    ''' <summary>
    ''' Recomputes only the amount to pay against the edited deposit, without CalTax's rounding or
    ''' its capping of the deposit; a deposit at or above the total gives 0.
    ''' </summary>
    Private Sub TxtDepositmoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDepositmoney.Leave
        If TxtTotalall.Value > TxtDepositmoney.Value Then
            TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
        Else
            TxtRealpay.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Function-key shortcuts: F2 save, F3 cancel, F4 clear, F5 print, F6 report design and F9
    ''' close.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then CancelData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Close()
    End Sub

    ''' <summary>
    ''' Same key mapping as GridViewDetail, so the shortcuts work whichever grid has focus.
    ''' </summary>
    Private Sub GridViewPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPay.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then CancelData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Close()
    End Sub

    ''' <summary>
    ''' Leaving the tax type combo recomputes the totals under the newly selected type.
    ''' </summary>
    Private Sub ComboTaxtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        CalTax()
    End Sub
End Class
