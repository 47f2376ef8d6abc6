' Fills the bill's detail grid for the contract on the form. It reads the next document number
' from the Docno table, finds the unpaid installments due by the chosen date and writes one
' installment row summing them. It then adds fine and service rows when those amounts are
' positive, and finally sets the totals, deposit and tax. The one shared connection myConn is
' reopened first and passed to the CalcPaymoney, CalcFine, CalcService and CalcDeposit helpers.
' mChkLoop is held False during the work and set back True in Finally.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub CalcPaynow()
        Try

            ' A blank contract number stops here, but because the exit is inside Try the Finally
            ' block still sets mChkLoop to True.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            mChkLoop = False


            Call SetTemp()
            ' The new row becomes the focused row, and every SetFocusedRowCellValue below writes
            ' into it. The zero defaults stay in place if the method leaves early at the
            ' missing-installment check.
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
            Dim nOldLoanPaymoney As Decimal = 0
            Dim nOldInterresPaymoney As Decimal = 0
            Dim nOldVatPaymoney As Decimal = 0
            Dim OldLoanPerInstall As Decimal = 0
            Dim nOldVolume As Decimal = 0
            Dim nOldInstallFrom As Decimal = 0
            Dim nOldInstallTo As Decimal = 0
            Dim mPart As String = ""
            Dim mCmd As New OleDb.OleDbCommand
            Dim XDateCal As Date = Now.Date
            Dim nFine As Decimal = 0
            Dim Service As Decimal = 0
            ' The shared connection is closed if open and reopened with myStrConn, so every query
            ' and helper below runs on a freshly opened connection.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mSql As String = "Select * From Docno"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
            End With
            ' Only the first Docno row is used. The number is a prefix plus RunDigit of the stored
            ' counter plus one (counter 41 gives RunDigit(42)), and the counter is only read here.
            Dim drDocNo As OleDbDataReader = mCmd.ExecuteReader
            drDocNo.Read()
            If drDocNo.HasRows Then
                ' An account type starting with "N" takes the Billtemp series; any other value
                ' takes the Billrecv series.
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = drDocNo.Item("Billtempdocref") & RunDigit(drDocNo.Item("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = drDocNo.Item("Billrecvdocref") & RunDigit(drDocNo.Item("Billrecvdocrun") + 1)
                End If
            End If
            drDocNo.Close()
            ' Selects unpaid (Status 'N') installments due on or before the TxtDays date, oldest
            ' first. The date is built into the text through SeekDate, while the contract number
            ' goes in as the single positional OleDb parameter.
            Dim mSqlVw As String = "Select * From View_arcard   " & _
                  "Where ContractNo = ?" _
            & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & " And Status = 'N' Order By Dateline "
            Dim mDaVwChk As New OleDb.OleDbDataAdapter(mSqlVw, myConn)
            mDaVwChk.SelectCommand.Parameters.AddWithValue("@ContractNo", TxtContractno.Text)
            Dim mDsVwChk As New DataSet
            mDsVwChk.Clear()
            mDaVwChk.Fill(mDsVwChk, "View_chkcard")
            Dim mDtVachk As DataTable = mDsVwChk.Tables("View_chkcard")

            ' When nothing is due yet, the lowest-numbered unpaid installment is billed instead.
            ' It is added as a row to the same table so the loop below handles both cases alike.
            If mDtVachk.Rows.Count = 0 Then
                Dim XItem As Integer = 0
                mSqlVw = "Select * From View_arcard  " & _
                  "Where Contractno=? And Status='N' Order by Item"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlVw
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                End With
                drDocNo = mCmd.ExecuteReader
                drDocNo.Read()
                If drDocNo.HasRows Then
                    XItem = drDocNo.Item("Item")
                    nOldLoanPaymoney = drDocNo.Item("Loan_pay")
                    nOldInterresPaymoney = drDocNo.Item("Interres_pay")
                    nOldVatPaymoney = drDocNo.Item("Vat_pay")
                End If
                drDocNo.Close()
                ' An XItem of 0 means the contract has no unpaid installment, so the zero-valued
                ' row is left as it is.
                If XItem = 0 Then Exit Sub
                Dim newRow As DataRow = mDtVachk.NewRow()
                newRow("Item") = XItem
                newRow("Loan_pay") = nOldLoanPaymoney
                newRow("Interres_pay") = nOldInterresPaymoney
                newRow("Vat_pay") = nOldVatPaymoney
                mDtVachk.Rows.Add(newRow)
            End If
            ' The first row supplies the starting item and the per-installment loan, interest and
            ' VAT amounts. The last row supplies the ending item, and with a single row both
            ' happen in the same pass.
            For i As Integer = 0 To mDtVachk.Rows.Count - 1
                If i = 0 Then
                    nOldInstallFrom = mDtVachk.Rows(i).Item("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), nOldInstallFrom)
                    nOldLoanPaymoney = mDtVachk.Rows(i).Item("Loan_pay")
                    nOldInterresPaymoney = mDtVachk.Rows(i).Item("Interres_pay")
                    nOldVatPaymoney = mDtVachk.Rows(i).Item("Vat_pay")

                End If
                If i = mDtVachk.Rows.Count - 1 Then
                    nOldInstallTo = mDtVachk.Rows(i).Item("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), nOldInstallTo)
                End If

            Next
            ' The count is inclusive: items 3 to 5 give 5 - 3 + 1 = 3. This holds only if the due
            ' item numbers run without gaps.
            nOldVolume = nOldInstallTo - nOldInstallFrom + 1


            If nOldInstallFrom = nOldInstallTo Then
                mPart = "ชำระค่างวดประจำงวดที่ " & nOldInstallFrom & " "
            Else
                mPart = "ชำระค่างวดตั้งแต่งวดที่ " & nOldInstallFrom & "  ถึงงวดที่  " & nOldInstallTo & " "
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), nOldVolume)
            ' Looks up the last billed installment to use its Dateline as the calculation date; if
            ' no row matches, XDateCal stays today's date.
            mSqlVw = "Select * From View_arcard  Where Contractno=? And Item=" & nOldInstallTo & ""
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlVw
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With
            drDocNo = mCmd.ExecuteReader
            drDocNo.Read()
            If drDocNo.HasRows Then
                XDateCal = drDocNo.Item("Dateline")
            End If
            drDocNo.Close()
            ' Paymoney comes from CalcPaymoney at that date, while the split columns are the first
            ' installment's amounts times the count, e.g. loan 1,000 × 3 = 3,000.
            OldLoanPerInstall = CalcPaymoney(myConn, TxtContractno.Text, XDateCal, "N")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), OldLoanPerInstall)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), nOldLoanPaymoney * nOldVolume)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), nOldInterresPaymoney * nOldVolume)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), nOldVatPaymoney * nOldVolume)
            GridViewDetail.UpdateTotalSummary()
            ' The fine is computed for the TxtDays date, not for the last installment's due date.
            nFine = CalcFine(myConn, TxtContractno.Text, TxtDays.DateTime)
            If nFine > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), nOldInstallFrom)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), nOldInstallTo)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), nOldVolume)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), nFine)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                ' A blank row is added and then deleted at once, which leaves the fine row in
                ' place as a normal row with no empty row behind it.
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            End If
            ' The service row repeats the fine row's pattern, with the same item range and count
            ' and a zero loan, interest and VAT split.
            Service = CalcService(myConn, TxtContractno.Text)
            If Service > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), nOldInstallFrom)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), nOldInstallTo)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), nOldVolume)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Service)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)

            End If
            ' The same add-and-delete step finishes whichever row was added last, so the summary
            ' below includes it.
            If GridViewDetail.RowCount > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()
            End If
            GridViewDetail.UpdateTotalSummary()

            ' The grand total is the sum of the Paymoney column minus both reductions, e.g. 3,500
            ' - 200 - 0 = 3,300.
            TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text)
            ' Tax is worked out last, after the totals and deposit have been set.
            Call CalTax()
        Catch ex As Exception
            ' Any failure shows the exception text, and the rows already written stay in the grid.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
        End Try
    End Sub

End Class
