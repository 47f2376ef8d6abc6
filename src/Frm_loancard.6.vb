' Keeps the loan-card entry fields in step, loads a chosen product or person into the form, and
' appends installment rows to GridViewCard. Leave handlers recompute price as quantity × unit
' amount and loan amount as price − down payment. Seek buttons open a modal lookup dialog, then
' read the chosen key from myFormParameterStrA and query it through the shared myConn. The first
' character of ComboStgroup picks the product table, and the first character of ComboInteresttype
' picks the interest rule. The first grid row is built from the loan amount and rate, and each
' later row carries forward the last row's balances plus the interest for the days since its
' Daypay.
Imports System.Data.OleDB
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.IO.File
Imports System.String
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

#Region "Varible"
#End Region

#Region "ช่องข้อมูลใบเบิก"
    ''' <summary>
    ''' Recomputes price when leaving the unit amount box, e.g. quantity 2 and amount 1,500 give
    ''' 3,000. The loan amount does not change here; it is only recalculated when TxtPrice or
    ''' TxtDown is left.
    ''' </summary>
    Private Sub TxtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub
    ''' <summary>
    ''' Loan amount is price minus down payment, e.g. 3,000 − 500 = 2,500. TxtDown_Leave does the
    ''' same, so editing either box keeps it in step, and a down payment above the price gives a
    ''' negative value.
    ''' </summary>
    Private Sub TxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtLoanmoney.Value = TxtPrice.Value - TxtDown.Value
    End Sub
    Private Sub TxtDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDown.Leave
        TxtLoanmoney.Value = TxtPrice.Value - TxtDown.Value
    End Sub
    ''' <summary>
    ''' The first character of the group combo picks the dialog: 1 electronic, 2 car, 3 property, 4
    ''' other; any other text does nothing. Each branch shows its dialog modally at the same
    ''' position, then passes whatever myFormParameterStrA holds after it closes to ShowRefproduct.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click
        If Mid$(ComboStgroup.Text, 1, 1) = "1" Then
            Dim FrmSeekElectronic As New Frm_seekelectronic
            FrmSeekElectronic.Location = New Point(159, 101)
            FrmSeekElectronic.ShowDialog(Me)
            ' This runs only once ShowDialog returns; if the value is empty, ShowRefproduct
            ' returns without querying.
            Call ShowRefproduct(myFormParameterStrA)
            TxtRefproduct.Focus()
        ElseIf Mid$(ComboStgroup.Text, 1, 1) = "2" Then
            Dim FrmSeekCar As New Frm_seekcar
            FrmSeekCar.Location = New Point(159, 101)
            FrmSeekCar.ShowDialog(Me)
            Call ShowRefproduct(myFormParameterStrA)
            TxtRefproduct.Focus()
        ElseIf Mid$(ComboStgroup.Text, 1, 1) = "3" Then
            Dim FrmSeekProperty As New Frm_seekproperty
            FrmSeekProperty.Location = New Point(159, 101)
            FrmSeekProperty.ShowDialog(Me)
            Call ShowRefproduct(myFormParameterStrA)
            TxtRefproduct.Focus()
        ElseIf Mid$(ComboStgroup.Text, 1, 1) = "4" Then
            Dim FrmSeekOther As New Frm_seekother
            FrmSeekOther.Location = New Point(159, 101)
            FrmSeekOther.ShowDialog(Me)
            Call ShowRefproduct(myFormParameterStrA)
            TxtRefproduct.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Finds the item keyed by SeekCode in the table matching the group combo and fills reference,
    ''' quantity, amount, price and loan amount from it. A key with no match leaves every box
    ''' unchanged. Any exception is shown in a message box and the connection is closed.
    ''' </summary>
    Private Sub ShowRefproduct(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dao As OleDbDataReader
        Dim strSql As String
        Try
            ' Returns before the connection is touched, so an empty code leaves myConn as it was.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' myConn is shared, and its connection string cannot be reassigned while it is
                ' open, so it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Uses the same digit test as BtnSeekRefdoc_Click, so the table queried matches the
            ' dialog shown unless the combo changed in between.
            If Mid$(ComboStgroup.Text, 1, 1) = "1" Then
                strSql = "Select * From Electronic Where Electronic_SN=? "
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    ' OleDb binds ? placeholders by position, so the parameter name is only a
                    ' label.
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    dao = .ExecuteReader
                End With
                ' Read is called once, and HasRows then tells whether anything matched, so only
                ' the first match is used.
                dao.Read()
                If dao.HasRows = True Then
                    TxtRefproduct.Text = dao.Item("Electronic_SN")
                    ' Quantity is forced to 1, and amount, price and loan amount all take the
                    ' stored price. A down payment already entered is therefore not subtracted
                    ' until TxtPrice or TxtDown is left again.
                    TxtQuan.Value = 1
                    TxtAmount.Value = dao.Item("Electronic_price")
                    TxtPrice.Value = dao.Item("Electronic_price")
                    TxtLoanmoney.Value = dao.Item("Electronic_price")
                End If
                dao.Close()
            ElseIf Mid$(ComboStgroup.Text, 1, 1) = "2" Then
                strSql = "Select * From Car Where Car_machineno=? "
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    dao = .ExecuteReader
                End With
                dao.Read()
                If dao.HasRows = True Then
                    TxtRefproduct.Text = dao.Item("Car_machineno")
                    TxtQuan.Value = 1
                    TxtAmount.Value = dao.Item("Totalprice")
                    TxtPrice.Value = dao.Item("Totalprice")
                    TxtLoanmoney.Value = dao.Item("Totalprice")
                End If
                dao.Close()
            ElseIf Mid$(ComboStgroup.Text, 1, 1) = "3" Then
                strSql = "Select * From Property Where PropertyID=? "
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    dao = .ExecuteReader
                End With
                dao.Read()
                If dao.HasRows = True Then
                    TxtRefproduct.Text = dao.Item("PropertyID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = dao.Item("Property_price")
                    TxtPrice.Value = dao.Item("Property_price")
                    TxtLoanmoney.Value = dao.Item("Property_price")
                End If
                dao.Close()
            ElseIf Mid$(ComboStgroup.Text, 1, 1) = "4" Then
                strSql = "Select * From Other Where OtherID=? "
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    .Connection = myConn
                    dao = .ExecuteReader
                End With
                dao.Read()
                If dao.HasRows = True Then
                    TxtRefproduct.Text = dao.Item("OtherID")
                    TxtQuan.Value = 1
                    TxtAmount.Value = dao.Item("Other_price")
                    TxtPrice.Value = dao.Item("Other_price")
                    TxtLoanmoney.Value = dao.Item("Other_price")
                End If
                dao.Close()
            End If
            ' When the digit is not 1–4, no query runs and the connection is simply closed.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' After the modal person lookup closes, the code it left in myFormParameterStrA is loaded.
    ''' Focusing the code box means that leaving it later runs ShowPerson again with the filled
    ''' code.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim FrmSeekPersoncode As New Frm_seekpersoncode
        FrmSeekPersoncode.Location = New Point(159, 101)
        FrmSeekPersoncode.ShowDialog(Me)
        Call ShowPerson(myFormParameterStrA)
        TxtPersonmoneycode.Focus()
    End Sub
    ''' <summary>
    ''' Resolves a typed code without the dialog; ShowPerson ignores an empty box.
    ''' </summary>
    Private Sub TxtPersonmoneycode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersonmoneycode.Leave
        Call ShowPerson(TxtPersonmoneycode.Text)
    End Sub
    ''' <summary>
    ''' Looks up one Personcode row and copies its code and name into the two text boxes; if nothing
    ''' matches, they stay unchanged.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dao As OleDbDataReader
        Dim strSql As String
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Personcode Where Personcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                .Connection = myConn
                dao = .ExecuteReader
            End With
            dao.Read()
            If dao.HasRows = True Then
                ' mChkLoop is False only while the two boxes are written. The Catch also sets it
                ' back to True, so an exception cannot leave it False.
                mChkLoop = False
                TxtPersonmoneycode.Text = dao.Item("Personcode")
                TxtPersonmoneyname.Text = dao.Item("Personname")
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' An empty grid gets its opening row from the loan fields; otherwise a row is appended from
    ''' the last row's balances.
    ''' </summary>
    Private Sub BtnAddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCard.Click
        If GridViewCard.RowCount < 1 Then
            'บันทึกเริ่มแรก
            Call AddFristTemp()
        Else
            Call AddNextTemp()
        End If
    End Sub
    ''' <summary>
    ''' Each pass adds a row and fills it identically. After the loop, the still-focused second row
    ''' is deleted and the grid moves to the top, so only the first row is kept.
    ''' </summary>
    Private Sub AddFristTemp()
        Dim lnInterest As Decimal
        Dim xNum As Integer = 0
        For xNum = 0 To 1
            GridViewCard.AddNewRow()
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Daypay"), TxtDays.DateTime.Date)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refno"), "")
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan"), TxtLoanmoney.Value)
            ' Opening interest is one period's rate on the full loan: 10,000 at rate 2 gives 200,
            ' so Totalremain is 10,200. Totalday and both payment columns start at 0, and Daypay
            ' is the date in TxtDays.
            lnInterest = (TxtLoanmoney.Value * TxtInterestrate.Value) / 100
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest"), lnInterest)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_pay"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_pay"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), TxtLoanmoney.Value)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), lnInterest)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), TxtLoanmoney.Value + lnInterest)
        Next xNum
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
        GridViewCard.MoveFirst()
    End Sub
    ''' <summary>
    ''' Appends a row dated now that carries forward the last row's remaining loan and adds the
    ''' interest accrued since that row's Daypay. As in AddFristTemp, two rows are added and the
    ''' focused second one is deleted afterwards; in the second pass the last row is the one just
    ''' dated now, so its day count is 0.
    ''' </summary>
    Private Sub AddNextTemp()
        Dim lnInterestremain As Decimal
        Dim lnInterestMo As Decimal
        Dim lnTotalday As Decimal
        Dim lnInterestMos As Decimal
        Dim lnLoanremain As Decimal
        Dim lnTotalremain As Decimal
        Dim dtmDaypay As Date
        Dim xNum As Integer = 0
        For xNum = 0 To 1
            GridViewCard.MoveLast()
            lnTotalremain = GridViewCard.GetFocusedRowCellValue("Totalday")
            lnLoanremain = GridViewCard.GetFocusedRowCellValue("Loan_remain")
            lnInterestremain = GridViewCard.GetFocusedRowCellValue("Interest_remain")
            dtmDaypay = GridViewCard.GetFocusedRowCellValue("Daypay")
            ' Counts whole days from the last payment date to today; a Daypay in the future gives
            ' a negative count.
            lnTotalday = DateDiff(DateInterval.DayOfYear, dtmDaypay.Date, Date.Now.Date)
            GridViewCard.AddNewRow()
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Daypay"), Date.Now)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refno"), "")
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), lnTotalday)
            ' Loan and Loan_remain both repeat the previous remaining loan, because this row
            ' records no repayment (both pay columns are 0).
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan"), lnLoanremain)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_pay"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_pay"), 0.0)
            ' Interest type 1 is daily: remaining loan × days × rate / 100, e.g. 10,000 × 15 × 0.1
            ' / 100 = 150, added to the previous unpaid interest. Interest and Interest_remain
            ' hold the same running total.
            If Mid$(ComboInteresttype.Text, 1, 1) = "1" Then
                lnInterestMo = (lnLoanremain * (lnTotalday * TxtInterestrate.Value)) / 100
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest"), lnInterestremain + lnInterestMo)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), lnLoanremain)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), lnInterestremain + lnInterestMo)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), lnLoanremain + (lnInterestremain + lnInterestMo))
            Else
                Dim lnMo As Decimal
                ' Other types charge only whole 30-day months. For example, 75 days gives 2.5,
                ' truncated to 2, so 10,000 at rate 2 accrues 10,000 × 2 × 2 / 100 = 400. Fewer
                ' than 30 days, or a negative count, accrues 0.
                lnMo = lnTotalday / 30
                If lnMo >= 1 Then
                    lnInterestMos = (lnLoanremain * (Math.Truncate(lnMo) * TxtInterestrate.Value)) / 100
                Else
                    lnInterestMos = 0
                End If
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest"), lnInterestremain + lnInterestMos)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), lnLoanremain)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), lnInterestremain + lnInterestMos)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), lnLoanremain + (lnInterestremain + lnInterestMos))
            End If
        Next xNum
        ' Drops the row added by the second pass, leaving one new row, and refocuses the end of
        ' the grid.
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
        GridViewCard.MoveLast()
    End Sub
#End Region


End Class
