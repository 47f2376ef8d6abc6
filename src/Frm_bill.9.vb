' Fills the bill's detail grid for one contract over a range of installment items, then recomputes
' the bill's totals. CalcPayBetween opens the shared connection myConn and previews the next
' document number from Docno. It reads the View_arcard rows in the range to fix the real first and
' last item and the per-item loan, interest and VAT amounts. It then adds a pay-type 01 row, an
' optional 02 row and an optional 10 row to GridViewDetail. Finally it sets the close reduction by
' whether the range reaches the contract's last item, and fills the total, amount and deposit
' fields before calling CalTax.
Imports System.IO.Path
Imports System.IO.File

Imports System.Data.OleDb
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Calculate"
    ''' <summary>
    ''' mCalcItembegin and mCalcItemend are the requested range; they are first written into the new
    ''' row as given and later replaced by the first and last item actually found in View_arcard.
    ''' Any exception is caught and shown as a warning message instead of reaching the caller.
    ''' </summary>
    Private Sub CalcPayBetween(ByVal mCalcItembegin As Decimal, ByVal mCalcItemend As Decimal)
        Try
            '============== Initial Variable =====================

            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub

            ' mChkLoop stays False for the whole calculation and is restored only in Finally, on
            ' success, early exit or error alike.
            mChkLoop = False
            SetTemp()
            ' AddNewRow makes the new row the focused row, so every SetFocusedRowCellValue that
            ' follows writes into it.
            GridViewDetail.AddNewRow()
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mCalcItembegin)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mCalcItemend)
            ' Both ends are counted: begin 3 and end 5 give an item quantity of 3.
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), (mCalcItemend - mCalcItembegin) + 1)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

            Dim vLoanpay As Decimal = 0 ' Variable Loanpay
            Dim vInterrespay As Decimal = 0 ' Variable Interrespay 
            Dim vVatpay As Decimal = 0 ' Variable Vatpay

            Dim vTotalItemquan As Decimal = 0 ' Variable Total Item

            Dim mItembegin As Decimal = 0 ' Variable Item Begin
            Dim mItemend As Decimal = 0 ' Variable Item End

            Dim mCalcPara As Decimal = 0 ' Variable Calcpara
            Dim mPartText As String = "" ' Variable Part

            Dim vSelectCMD As New OleDbCommand 'Variable Command
#Region "ชำระค่างวด "
            ' =================== เลขที่เอกสาร ========================================
            Dim mDateline As Date

            Dim mBillTempdocref As Decimal
            Dim mBillTempdocrun As Decimal

            ' Today's date is only a default; it is replaced if the last-item query below returns
            ' a row.
            mDateline = DateAndTime.Now.Date

            mCalcPara = 0
            mBillTempdocref = 0
            mBillTempdocrun = 0

            '=========== Select Document ===========================
            Dim mSQLString As String
            Dim vCommand As OleDbCommand
            Dim mOleDbDataReader As OleDbDataReader

            ' The shared connection is closed if open and reopened from myStrConn, so every query
            ' below runs on a newly opened connection.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()


            mSQLString = "Select * From Docno"

            vCommand = vSelectCMD
            With vCommand
                .CommandType = CommandType.Text
                .CommandText = mSQLString
                .Connection = myConn
            End With

            mOleDbDataReader = vCommand.ExecuteReader

            ' Only the first Docno row is read. When ComboArtype's text starts with N the temp
            ' prefix and run are used, otherwise the recv ones; the number shown is the prefix
            ' plus the stored run plus one, passed through RunDigit. The counter is not written
            ' back here.
            mOleDbDataReader.Read()
            If mOleDbDataReader.HasRows = True Then
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = mOleDbDataReader("Billtempdocref") & RunDigit(mOleDbDataReader("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = mOleDbDataReader("Billrecvdocref") & RunDigit(mOleDbDataReader("Billrecvdocrun") + 1)

                End If
            End If

            mOleDbDataReader.Close()
#End Region
            'Get Row Begin And End
            Dim vAdapter As OleDbDataAdapter
            Dim vDataSet As DataSet
            ' The contract number is bound as an OleDb positional parameter while the item bounds
            ' are joined into the text; Order By Item makes the first row the lowest item and the
            ' last row the highest.
            mSQLString = "Select * From View_arcard   Where ContractNo = ? And  Item Between " & mCalcItembegin & " And " & mCalcItemend & " Order By Item "

            vAdapter = New OleDbDataAdapter(mSQLString, myConn)
            vAdapter.SelectCommand.Parameters.AddWithValue("@ContractNo", TxtContractno.Text)
            vDataSet = New DataSet
            vDataSet.Clear()

            vAdapter.Fill(vDataSet, "View_chkcard")

            Dim vDataTable As DataTable
            Dim vndex As Integer
            vDataTable = vDataSet.Tables("View_chkcard")
            ' Only the first and last rows are used: the first gives mItembegin and the per-item
            ' Loan_pay, Interres_pay and Vat_pay, the last gives mItemend. With one row both
            ' branches run on it; with no rows every value stays 0.
            For vndex = 0 To (vDataTable.Rows.Count - 1)
                If vndex = 0 Then
                    mItembegin = vDataTable.Rows(vndex).Item("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)

                    vLoanpay = vDataTable.Rows(vndex).Item("Loan_pay")
                    vInterrespay = vDataTable.Rows(vndex).Item("Interres_pay")
                    vVatpay = vDataTable.Rows(vndex).Item("Vat_pay")
                End If
                If vndex = (vDataTable.Rows.Count - 1) Then
                    mItemend = vDataTable.Rows(vndex).Item("Item")
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                End If
            Next

            ' Example: rows found for items 4 to 6 give 3, which later multiplies the first row's
            ' per-item amounts.
            vTotalItemquan = ((mItemend - mItembegin) + 1)

            ' A single item gets the one-item Part text; a range gets the from-to text with both
            ' item numbers.
            If mItembegin = mItemend Then
                mPartText = "ชำระค่างวดประจำงวดที่ " & mItembegin & " "
            Else
                mPartText = "ชำระค่างวดตั้งแต่งวดที่ " & mItembegin & "  ถึงงวดที่  " & mItemend & " "

            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), vTotalItemquan)

            'Last Item
            mSQLString = "Select * From View_arcard  Where Contractno=? And Item=" & mItemend & ""

            ' The command object is reused; Parameters.Clear leaves exactly one positional value
            ' for the single question mark in this query.
            Dim cmd As OleDb.OleDbCommand = vSelectCMD
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSQLString
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With

            mOleDbDataReader = vSelectCMD.ExecuteReader
            cmd = Nothing
            mOleDbDataReader.Read()

            If mOleDbDataReader.HasRows = True Then
                ' The Dateline of the last item found becomes the date passed to CalcPaymoney.
                mDateline = mOleDbDataReader.Item("Dateline")
            End If

            mOleDbDataReader.Close()

            'Calc principal    

            Dim vCalQuarrympay As Decimal = 0
            ' The 01 row's Paymoney comes from myModule.CalcPaymoney for that date, while its
            ' loan, interest and VAT columns are the first row's per-item amounts times the item
            ' count, e.g. Loan_pay 1000 over 3 items gives 3000.
            vCalQuarrympay = myModule.CalcPaymoney(myConn, TxtContractno.Text, mDateline, "N")

            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartText)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), vCalQuarrympay)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), vLoanpay * vTotalItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), vInterrespay * vTotalItemquan)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), vVatpay * vTotalItemquan)

            ' Adding and then deleting a new row moves focus away from the filled row before the
            ' total summary is refreshed; the same pair follows every row added below.
            GridViewDetail.AddNewRow()
            GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
            GridViewDetail.UpdateTotalSummary()

            Dim mTotalFine As Decimal = 0

            ' The fine is computed as of the TxtDays date; a 02 row is added only when it is above
            ' zero and reuses the 01 row's item range and quantity.
            mTotalFine = myModule.CalcFine(myConn, TxtContractno.Text, TxtDays.DateTime)

            If mTotalFine > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), vTotalItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mTotalFine)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()
            End If

            Dim mCalcService As Decimal

            ' A 10 row is added only when myModule.CalcService returns more than zero, again with
            ' the same item range and quantity.
            mCalcService = myModule.CalcService(myConn, TxtContractno.Text)
            If mCalcService > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), vTotalItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mCalcService)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()

            End If

            ' One more add-and-delete pass and summary refresh runs whenever the grid has any row.
            If GridViewDetail.RowCount > 0 Then
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()
            End If

            Dim mLastItem As Decimal = 0

            ' Sorted descending, the first row read holds the contract's highest item number; with
            ' no rows mLastItem stays 0.
            mSQLString = "Select * From View_arcard  Where Contractno=? Order by Item Desc "

            cmd = vSelectCMD
            With cmd
                .CommandType = CommandType.Text
                .CommandText = mSQLString
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            End With

            mOleDbDataReader = vSelectCMD.ExecuteReader
            cmd = Nothing
            mOleDbDataReader.Read()
            If mOleDbDataReader.HasRows = True Then
                mLastItem = mOleDbDataReader.Item("Item")
            End If

            ' When the paid range reaches or passes the last item, TxtReduceclose comes from
            ' CalcReduceclose, otherwise it is 0, e.g. last item 24 and mItemend 24 takes the
            ' first branch. The reader is closed in both branches before the module call uses
            ' myConn.
            If mLastItem <= mItemend Then
                mOleDbDataReader.Close()
                TxtReduceclose.Value = myModule.CalcReduceclose(myConn, TxtContractno.Text)
            Else
                mOleDbDataReader.Close()
                TxtReduceclose.Value = 0

            End If

            GridViewDetail.UpdateTotalSummary()

            ' TxtTotalpay takes the Paymoney column summary after the final refresh;
            ' TxtTotalamount then subtracts both reductions, e.g. 5000 - 200 - 300 = 4500.
            TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
            TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            TxtDepositmoney.Value = myModule.CalcDeposit(myConn, TxtContractno.Text)
            ' CalTax is called only after the total, amount, reduction and deposit fields have all
            ' been set.
            CalTax()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every path, so mChkLoop is True again after each call.
            mChkLoop = True
        End Try
    End Sub
#End Region
End Class
