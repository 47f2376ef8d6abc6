' Builds a repayment schedule for one contract in the card grid from the loan figures on the form,
' with a row per installment. CalcCard first checks the form inputs and asks before recalculating
' a contract that already has saved detail rows. It then binds the grid to a DataTable filled from
' Arcarddetail, which supplies the grid's columns. It picks one of six schedule layouts from the
' first character of the interest-type and payment-type combos. The shared connection myConn is
' opened on entry and closed on every exit path shown.
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each guard shows a warning and leaves before any database work, so a rejected input never
    ''' touches myConn. Rows are only generated for six pairs of interest-type and payment-type
    ''' codes. Any other pair passes every check but leaves the grid bound to the freshly loaded
    ''' table with no schedule rows added.
    ''' </summary>
    Private Sub CalcCard()
        Dim objDataSet As DataSet
        Dim objDataAdapter As OleDb.OleDbDataAdapter
        ' daA_round holds the installment count taken from TxtPayment, and daB_round is the
        ' 1-based installment number inside whichever schedule loop runs.
        Dim daA_round, daB_round As Integer
        Dim strSQL As String
        Dim myCmd As New OleDb.OleDbCommand
        ' The unsuffixed balances are used by the daily schedule. The _m, _y, _m_y and _y_m sets
        ' below belong to the other loops, and each pair of codes uses one set. Every set is
        ' recomputed from the form totals on each pass, so nothing carries over between
        ' installments or between loops.
        Dim Amt_prin_bal, Amt_Int_bal, Amt_VAT_bal, Amt_All_bal As Decimal
        Dim tmpDateStart_1 As Date
        Dim r As OleDb.OleDbDataReader

        Dim Amt_prin_bal_m, Amt_Int_bal_m, Amt_VAT_bal_m, Amt_All_bal_m As Decimal
        Dim tmpDateStart_1_m As Date

        Dim Amt_prin_bal_y, Amt_Int_bal_y, Amt_VAT_bal_y, Amt_All_bal_y As Decimal
        Dim tmpDateStart_1_y As Date

        Dim Amt_prin_bal_m_y, Amt_Int_bal_m_y, Amt_VAT_bal_m_y, Amt_All_bal_m_y As Decimal
        Dim tmpDateStart_1_m_y As Date

        Dim Amt_prin_bal_y_m, Amt_Int_bal_y_m, Amt_VAT_bal_y_m, Amt_All_bal_y_m As Decimal
        Dim tmpDateStart_1_y_m As Date
        Try

            ' Code "4" on either combo is rejected before the empty-text checks. Mid on an empty
            ' string returns an empty string, so an empty combo falls through to its own check
            ' further down.
            If Mid(Me.ComboInteresttype.Text, 1, 1) = "4" Then
                MessageBox.Show("ไม่สามารถคำนวณได้เพราะเป็นการคิดดอกเบี้ยแบบกำหนดเอง โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Mid(Me.ComboPaymenttype.Text, 1, 1) = "4" Then
                MessageBox.Show("ไม่สามารถคำนวณได้เพราะจำนวนงวดการชำระเป็นแบบกำหนดเอง โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' TxtPayment becomes the loop bound, so zero would produce no rows at all. Its value
            ' is converted with Convert.ToInt32, which rounds, so a fractional count such as 2.5
            ' becomes 2.
            If Me.TxtPayment.Value = 0 Then
                MessageBox.Show("ไม่มีการป้อนจำนวนงวด โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Trim(Me.ComboInteresttype.Text).Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนวิธีการคิดดอกเบี้ย โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If Trim(Me.ComboPaymenttype.Text).Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนวิธีการคำนวณงวดแบบ โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Only an exact zero is rejected. A negative principal still produces a schedule.
            If Me.TxtLoan.Value = 0 Then
                MessageBox.Show("ไม่มีการป้อนเงินต้น โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' myConn is shared outside this method, so it is closed first if already open and then
            ' reopened with myStrConn. That way the queries below always run on a fresh
            ' connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = "" & myStrConn & ""
                .Open()
            End With
            ' The query only detects whether detail rows already exist for this contract number.
            ' Its columns are not used.
            strSQL = "Select * From  Arcarddetail  Where Contractno = ? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                ' OleDb binds parameters by position, so the "?" name is ignored and TxtContractno
                ' fills the single placeholder.
                .Parameters.AddWithValue("?", Me.TxtContractno.Text)
                .Connection = myConn
                r = .ExecuteReader
            End With
            ' HasRows reports whether the query matched anything regardless of this Read. The
            ' reader must be closed before the adapter reuses myConn, which is why both branches
            ' close it.
            r.Read()
            If r.HasRows Then
                ' Answering No closes the reader and connection and leaves without changing the
                ' grid. Answering Yes continues, and the saved rows are not removed here.
                If MessageBox.Show("มีการคำนวณก่อนหน้านี้แล้ว คุณต้องการคำนวณซ้ำหรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    r.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End If
            r.Close()
            ' This query gives a DataTable with the Arcarddetail columns that the grid cells below
            ' are set by name. Its rows are whatever matches the literal contract number 'Blank'.
            strSQL = "Select * From Arcarddetail Where Contractno='Blank'"
            objDataAdapter = New OleDb.OleDbDataAdapter(strSQL, myConn)
            objDataSet = New DataSet
            objDataSet.Clear()
            objDataAdapter.Fill(objDataSet, "Arcarddetail")
            ' Binding to this table replaces whatever the grid showed before. New rows added
            ' through GridViewCard go into this table, not into the database.
            GridControlCard.DataSource = objDataSet.Tables("Arcarddetail")

            ' Daily schedule, codes 1 and 1: installment n falls n-1 days after TxtFirstpayday.
            ' For example, a first pay day on the 30th of a 31-day month gives the 30th, the 31st,
            ' then the 1st.
            If Mid(Me.ComboInteresttype.Text, 1, 1) = "1" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "1" Then
                '1
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Each date is offset from the first pay day rather than from the previous
                    ' row, so clamping never accumulates across installments.
                    tmpDateStart_1 = DateAdd(DateInterval.Day, daB_round - 1, TxtFirstpayday.DateTime)

                    ' AddNewRow focuses the new row, and every SetFocusedRowCellValue that follows
                    ' writes into it. Calling them in a different order would write into the
                    ' previously focused row.
                    GridViewCard.AddNewRow()
                    ' The item number is taken from the view's RowCount at the moment the row is
                    ' added, so it depends on how many rows the bound table already holds.
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1)
                    ' Totalday is always written as 0, and every installment's Paymoney is the
                    ' same TxtPayround amount.
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    ' Each remaining balance is the form total minus the per-installment amount
                    ' times the installment number. For example, with TxtLoan 12000 and
                    ' TxtLoan_pay 1000, installment 3 shows 12000 - 3000 = 9000. Interest, VAT and
                    ' the overall total follow the same pattern with their own fields.
                    Amt_prin_bal = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    ' On the last installment, all four remaining balances are overwritten with 0.
                    ' This hides any leftover from rounded per-installment amounts. For example,
                    ' 10000 over 3 payments of 3333.33 would otherwise leave 0.01.
                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If


                Next
            End If


            '  **********************

            If Mid(Me.ComboInteresttype.Text, 1, 1) = "1" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "2" Then
                '2
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Monthly schedule, codes 1 and 2: DateAdd by month clamps to the end of a
                    ' shorter month. A start on the 31st of a 31-day month falls on the last day
                    ' of a 30-day month, and because the offset is from the start date, later
                    ' months return to the 31st when they have one.
                    tmpDateStart_1_m = DateAdd(DateInterval.Month, daB_round - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                    ' The balances use the same formula as the daily schedule. Only the date step
                    ' differs.
                    Amt_prin_bal_m = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal_m = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal_m = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal_m = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    ' As in the daily schedule, the last row is forced to zero balances after the
                    ' computed values are written.
                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If

                Next
            End If

            '  **********************

            If Mid(Me.ComboInteresttype.Text, 1, 1) = "2" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "2" Then
                '3
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Codes 2 and 2 give the same monthly layout as codes 1 and 2, stored in the
                    ' _y_m balance set.
                    tmpDateStart_1_y_m = DateAdd(DateInterval.Month, daB_round - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1_y_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                    Amt_prin_bal_y_m = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal_y_m = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal_y_m = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal_y_m = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal_y_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal_y_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal_y_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal_y_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If


            '  **********************

            If Mid(Me.ComboInteresttype.Text, 1, 1) = "2" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "3" Then
                '4
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Codes 2 and 3 step by whole years from the first pay day. For example, four
                    ' installments from a given date fall on that date in four consecutive years.
                    tmpDateStart_1_y = DateAdd(DateInterval.Year, daB_round - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                    Amt_prin_bal_y = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal_y = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal_y = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal_y = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If


            '  **********************

            If Mid(Me.ComboInteresttype.Text, 1, 1) = "3" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "2" Then
                '5
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Codes 3 and 2 step monthly, identical in shape to the other monthly layouts,
                    ' using the _m_y balance set.
                    tmpDateStart_1_m_y = DateAdd(DateInterval.Month, daB_round - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1_m_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                    Amt_prin_bal_m_y = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal_m_y = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal_m_y = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal_m_y = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal_m_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal_m_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal_m_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal_m_y)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            '  **********************

            If Mid(Me.ComboInteresttype.Text, 1, 1) = "3" And Mid(Me.ComboPaymenttype.Text, 1, 1) = "3" Then
                '6
                daA_round = Convert.ToInt32(Me.TxtPayment.Value)
                For daB_round = 1 To daA_round
                    ' Codes 3 and 3 step yearly but reuse the _m date and balance variables from
                    ' the codes 1 and 2 layout. This is harmless because only one layout's
                    ' condition can be true in a single call.
                    tmpDateStart_1_m = DateAdd(DateInterval.Year, daB_round - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), tmpDateStart_1_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                    Amt_prin_bal_m = TxtLoan.Value - (TxtLoan_pay.Value * daB_round)
                    Amt_Int_bal_m = TxtInteresting.Value - (TxtInterres_pay.Value * daB_round)
                    Amt_VAT_bal_m = TxtVat.Value - (TxtVat_pay.Value * daB_round)
                    Amt_All_bal_m = TxtTotalall.Value - (TxtPayround.Value * daB_round)

                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Amt_prin_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), Amt_Int_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), Amt_VAT_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), Amt_All_bal_m)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If daA_round = daB_round Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            ' Focus returns to the first schedule row once generation ends, and the connection is
            ' released. The grid's DataTable keeps the generated rows after the connection closes.
            GridViewCard.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            ' Any exception, including a failed open, query or cell write, is reported with its
            ' message and the shared connection is closed. Rows already added before the failure
            ' stay in the grid.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
