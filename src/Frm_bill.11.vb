' Keeps the first payment-grid row in step with the amount paid, sets mChkruntemp before calling
' RunDoc when ComboArtype loses focus, and stores form parameters before enabling the main form's
' timer.
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Form Control Enter/Leave "
    Private Sub TxtRealpay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRealpay.ValueChanged
        ' MoveFirst focuses the first row, so the Set calls below write only to that row.
        GridViewPay.MoveFirst()
        ' The row is overwritten only if Payby is blank or it already holds the cash label, so
        ' another pay method keeps its amount.
        If Trim(GridViewPay.GetFocusedRowCellValue("Payby")).Length = 0 Or GridViewPay.GetFocusedRowCellValue("Paypart") = "รับชำระด้วยเงินสด" Then
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Payby"), "1 = เงินสด")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "รับชำระด้วยเงินสด")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paybymoney"), TxtRealpay.Value)
        End If
    End Sub
    Private Sub ComboArtype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboArtype.Leave
        mChkruntemp = "Y"
        RunDoc()
    End Sub
#End Region

#Region " เรียกหน้าแสดงข้อมูลเขียน "
    Private Sub BtnViewcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewcard.Click
        ' A blank or whitespace-only contract number does nothing.
        If Trim(TxtContractno.Text).Length > 0 Then
            myFormParameterStrA = "Frm_arcard"
            myFormParameterStrB = Me.TxtContractno.Text
            ' Both parameters are assigned before the timer is enabled with a 100 ms interval.
            My.Forms.Frm_main.TimerShow.Interval = 100
            My.Forms.Frm_main.TimerShow.Enabled = True
        End If
    End Sub
#End Region

End Class
