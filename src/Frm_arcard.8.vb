' Handles a contract card's product lookup, grid shortcut keys, installment calculation and
' hand-off to the payment screen. The seek button opens one of four dialogs chosen by the first
' character of ComboStgroup. After the dialog closes, ShowRefproduct reads
' myModule.myFormParameterStrA and copies that product's price into the amount, price and loan
' fields. Leaving any calculation input, or clicking BtnCalmoney, reruns CalcFunc, which rewrites
' every read-out total. Database work opens and closes the shared myModule.myConn on each call.
' OpenPaymoney passes values to the payment form through myFormParameterStrA/B and then starts
' Frm_main's TimerShow.
#Region "Imports"
Imports System.Data.OleDb
#End Region

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

#Region "BtnSeek"

    ''' <summary>
    ''' Only the first character of ComboStgroup matters, so any group text starting with 1 to 4
    ''' selects a dialog and anything else does nothing. Each dialog is shown modally at the same
    ''' point, so ShowRefproduct runs only after the dialog has closed.
    ''' </summary>
    Private Sub BtnSeekRefdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRefdoc.Click

        If Mid(ComboStgroup.Text, 1, 1) = "1" Then
            Dim MyFrmInv_Seekelectronic As New Frm_seekelectronic
            MyFrmInv_Seekelectronic.Location = New Point(159, 101)
            MyFrmInv_Seekelectronic.ShowDialog(Me)
            Call ShowRefproduct(myModule.myFormParameterStrA)
            TxtRefproduct.Focus()

        ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then
            Dim MyFrmInv_Seekcar As New Frm_seekcar
            MyFrmInv_Seekcar.Location = New Point(159, 101)
            MyFrmInv_Seekcar.ShowDialog(Me)
            Call ShowRefproduct(myModule.myFormParameterStrA)
            TxtRefproduct.Focus()

        ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then
            Dim MyFrmInv_Seekproperty As New Frm_seekproperty
            MyFrmInv_Seekproperty.Location = New Point(159, 101)
            MyFrmInv_Seekproperty.ShowDialog(Me)
            Call ShowRefproduct(myModule.myFormParameterStrA)
            TxtRefproduct.Focus()

        ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then
            Dim MyFrmInv_Seekother As New Frm_seekother
            MyFrmInv_Seekother.Location = New Point(159, 101)
            MyFrmInv_Seekother.ShowDialog(Me)
            Call ShowRefproduct(myModule.myFormParameterStrA)
            TxtRefproduct.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The group character picks the table and key column, and the same character is read again
    ''' here. Whatever the dialog left in myFormParameterStrA is the lookup key. The placeholder is
    ''' positional (?), so OleDb binds by order and the parameter name has no effect.
    ''' </summary>
    Private Sub ShowRefproduct(ByVal SeekCode As String)

        Dim MyCmdSeek As New OleDbCommand
        Dim MySqlSeek As String
        Dim MyReader As OleDbDataReader

        Try

            ' An empty code returns before the connection is touched, so the form keeps its
            ' current values.
            If SeekCode.Length = 0 Then Exit Sub

            With myModule.myConn
                ' The shared connection is closed if still open and then reopened, so each lookup
                ' starts from a fresh open. Both the normal path and the Catch close it again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn : .Open()
            End With

            If Mid(ComboStgroup.Text, 1, 1) = "1" Then

                MySqlSeek = "Select * From Electronic Where Electronic_SN=? "
                With MyCmdSeek
                    .CommandType = CommandType.Text : .CommandText = MySqlSeek : .Connection = myModule.myConn
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    MyReader = .ExecuteReader
                End With
                ' Read moves to the first matching row, and only that row is used. With no match
                ' the fields keep their old values.
                MyReader.Read()
                If MyReader.HasRows Then
                    TxtRefproduct.Text = MyReader!Electronic_SN
                    ' The quantity becomes 1 and the price fills amount, price and loan alike. The
                    ' down payment is subtracted only later, when TxtPrice or TxtDown is left.
                    TxtQuan.Value = 1
                    TxtAmount.Value = MyReader!Electronic_price
                    TxtPrice.Value = MyReader!Electronic_price
                    TxtLoan.Value = MyReader!Electronic_price
                End If
                MyReader.Close()

            ElseIf Mid(ComboStgroup.Text, 1, 1) = "2" Then

                MySqlSeek = "Select * From Car Where Car_machineno=? "
                With MyCmdSeek
                    .CommandType = CommandType.Text : .CommandText = MySqlSeek : .Connection = myModule.myConn
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    MyReader = .ExecuteReader
                End With
                MyReader.Read()
                If MyReader.HasRows Then
                    TxtRefproduct.Text = MyReader!Car_machineno
                    TxtQuan.Value = 1
                    TxtAmount.Value = MyReader!Totalprice
                    TxtPrice.Value = MyReader!Totalprice
                    TxtLoan.Value = MyReader!Totalprice
                End If
                MyReader.Close()

            ElseIf Mid(ComboStgroup.Text, 1, 1) = "3" Then

                MySqlSeek = "Select * From Property Where PropertyID=? "
                With MyCmdSeek
                    .CommandType = CommandType.Text : .CommandText = MySqlSeek : .Connection = myModule.myConn
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    MyReader = .ExecuteReader
                End With
                MyReader.Read()
                If MyReader.HasRows Then
                    TxtRefproduct.Text = MyReader!PropertyID
                    TxtQuan.Value = 1
                    TxtAmount.Value = MyReader!Property_price
                    TxtPrice.Value = MyReader!Property_price
                    TxtLoan.Value = MyReader!Property_price
                End If
                MyReader.Close()

            ElseIf Mid(ComboStgroup.Text, 1, 1) = "4" Then

                MySqlSeek = "Select * From Other Where OtherID=? "
                With MyCmdSeek
                    .CommandType = CommandType.Text : .CommandText = MySqlSeek : .Connection = myModule.myConn
                    .Parameters.AddWithValue("@SeekCode", SeekCode)
                    MyReader = .ExecuteReader
                End With
                MyReader.Read()
                If MyReader.HasRows Then
                    TxtRefproduct.Text = MyReader!OtherID
                    TxtQuan.Value = 1
                    TxtAmount.Value = MyReader!Other_price
                    TxtPrice.Value = MyReader!Other_price
                    TxtLoan.Value = MyReader!Other_price
                End If
                MyReader.Close()

            End If

            myModule.myConn.Close()

        Catch ex As Exception
            ' Any failure, including a missing column or a bad cast from the row, is shown with
            ' the exception message, and the connection is closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        End Try

    End Sub

#End Region

#Region "ShortCutKey"

    ''' <summary>
    ''' Each key is tested on its own, so only the pressed key's action runs. F9 closes the form.
    ''' GridViewSecure uses the same mapping.
    ''' </summary>
    Private Sub GridViewCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCard.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData()
        If e.KeyCode = Keys.F6 Then Call DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub
    Private Sub GridViewSecure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSecure.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData()
        If e.KeyCode = Keys.F6 Then Call DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

#End Region

#Region "CalFunc"

    ''' <summary>
    ''' The loan is derived before CalcFunc reads it, so the calculation sees the new value. For
    ''' example, a price of 50000 with 10000 down gives a loan of 40000.
    ''' </summary>
    Private Sub TxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' Same derivation as TxtPrice_Leave, so changing either field keeps loan = price − down.
    ''' </summary>
    Private Sub TxtDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDown.Leave
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtPayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPayment.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' The inputs are one-character codes taken from the combos plus numeric values. The
    ''' interest/payment pair sets InterestCarry, the number of interest periods, and InterestDay,
    ''' the interest for one period. Totals, tax and per-payment amounts follow from these. Example
    ''' with codes 2/2, loan 40000, rate 1.5, 12 payments and tax code 3: 600 per period × 12 gives
    ''' 7200 interest. Principal per payment is 3333.33, total is 47200, and each payment is
    ''' 3933.33, rounded to 3933.
    ''' </summary>
    Private Sub CalcFunc(ByVal ChkInteresttype As String, ByVal ChkPaymenttype As String, ByVal ChkLoan As Decimal, ByVal ChkInterestrate As Decimal, ByVal ChkPayment As Decimal, ByVal ChkVat As String, ByVal ChkTaxrate As Decimal)

        Dim InterestCarry, InterestDay, InterestTotal, LoanPay, InterestperPay As Decimal
        Dim vatTotal, vatTotalall, vatPay, incVatPay As Decimal
        Dim InterestDate1 As Date
        Dim ChkCountdate As Long
        Dim TxtchkDays, TxtchkFirstpayday As Date
        Dim ChkPay, ChkPayround As Decimal

        ' Any failed guard exits before a field is written, so the previous results stay on
        ' screen. Code 4 (custom) is never calculated here. A zero payment count exits, which also
        ' keeps every later division by ChkPayment from dividing by zero.
        If Trim(ChkInteresttype).Length = 0 Then Exit Sub
        If ChkInteresttype = "4" Then Exit Sub
        If Trim(ChkPaymenttype).Length = 0 Then Exit Sub
        If ChkPaymenttype = "4" Then Exit Sub
        If ChkLoan = 0 Then Exit Sub
        If ChkPayment = 0 Then Exit Sub
        If Trim(ChkVat).Length = 0 Then Exit Sub

        LoanPay = 0
        vatTotal = 0 : InterestTotal = 0 : vatTotalall = 0 : vatPay = 0 : incVatPay = 0

        InterestDay = 0 : InterestCarry = 0

        InterestperPay = 0 : ChkPay = 0 : ChkPayround = 0

        'Case-1 'รายวัน
        If ChkInteresttype = "1" And ChkPaymenttype = "1" Then

            ' Daily interest with daily payments: one interest period per payment. For example,
            ' 10000 at 1 % is 100 per day, and 30 payments give 3000.
            InterestCarry = ChkPayment
            InterestDay = (ChkLoan * ChkInterestrate) / 100

        End If

        'Case-2 'รายวัน 
        If ChkInteresttype = "1" And ChkPaymenttype = "2" Then

            ' Daily interest with monthly payments: the last due date is the first pay day plus
            ' (payments − 1) months. Interest days are counted from the TxtDays date to that due
            ' date. If that span is 92 days, InterestCarry is 92. If the due date is earlier than
            ' the TxtDays date, the count and the interest come out negative.
            TxtchkDays = TxtDays.DateTime
            TxtchkFirstpayday = TxtFirstpayday.DateTime
            InterestDate1 = DateAdd(DateInterval.Month, ChkPayment - 1, TxtchkFirstpayday)
            ChkCountdate = DateDiff("d", TxtchkDays, InterestDate1)
            InterestCarry = ChkCountdate
            InterestDay = (ChkLoan * ChkInterestrate) / 100

        End If

        'Case-3 'เดือน เดือน
        If ChkInteresttype = "2" And ChkPaymenttype = "2" Then

            ' Monthly rate with monthly payments: one interest period per payment.
            InterestCarry = ChkPayment
            InterestDay = (ChkLoan * ChkInterestrate) / 100

        End If

        'Case-4 เดือน ปี
        If ChkInteresttype = "2" And ChkPaymenttype = "3" Then
            ' Monthly rate with yearly payments: each payment covers 12 monthly periods, so 3
            ' payments give 36.
            InterestCarry = ChkPayment * 12
            InterestDay = (ChkLoan * ChkInterestrate) / 100
        End If


        'Case-5 ปี เดือน
        If ChkInteresttype = "3" And ChkPaymenttype = "2" Then

            InterestCarry = ChkPayment
            ' A yearly rate is spread over months by dividing it by 12. For example, 12 % on
            ' 100000 gives 1000 per month.
            InterestDay = (ChkLoan * (ChkInterestrate / 12)) / 100

        End If


        'Case-6 ปี ปี
        If ChkInteresttype = "3" And ChkPaymenttype = "3" Then

            ' Yearly rate with yearly payments counts monthly periods, so 100000 at 12 % over 2
            ' payments is 1000 × 24 = 24000.
            InterestCarry = ChkPayment * 12
            InterestDay = (ChkLoan * (ChkInterestrate / 12)) / 100

        End If

        ' A type pair outside these six cases leaves both factors at zero, so interest is zero and
        ' only principal is spread. vatTotal, principal plus interest, is the base for the tax
        ' modes below.
        InterestTotal = InterestDay * InterestCarry
        LoanPay = ChkLoan / ChkPayment
        InterestperPay = InterestTotal / ChkPayment
        vatTotal = ChkLoan + InterestTotal

        'Vat Group1
        If ChkVat = "1" Then
            ' Tax code 1 adds tax on top of the base. With a base of 47200 at 7 %, tax is 3304,
            ' the total is 50504 and 12 payments are 4208.67 each.
            vatPay = (vatTotal * ChkTaxrate) / 100
            incVatPay = vatPay / ChkPayment
            vatTotalall = vatTotal + vatPay
            ChkPay = vatTotalall / ChkPayment
            ' "Y" keeps the exact payment. Any other value rounds to whole units with Decimal
            ' Math.Round, which rounds halves to even: 3933.5 becomes 3934, but 3932.5 becomes
            ' 3932.
            If ComboArtype.Text = "Y" Then
                ChkPayround = ChkPay
            Else
                ChkPayround = System.Math.Round(ChkPay)
            End If
        End If

        'Vat Group2
        If ChkVat = "2" Then
            ' Tax code 2 treats the base as already including tax and extracts the tax part. For
            ' example, 47200 × 7 / 107 = 3087.85, and the total stays at 47200.
            vatPay = (vatTotal * ChkTaxrate) / (100 + ChkTaxrate)
            incVatPay = vatPay / ChkPayment
            vatTotalall = vatTotal
            ChkPay = vatTotalall / ChkPayment
            If ComboArtype.Text = "Y" Then
                ChkPayround = ChkPay
            Else
                ChkPayround = System.Math.Round(ChkPay)
            End If
        End If

        'Vat NoVat
        If ChkVat = "3" Then
            ' Tax code 3 has no tax. A tax code outside 1 to 3 leaves the tax and payment outputs
            ' at zero.
            vatPay = 0
            incVatPay = 0
            vatTotalall = vatTotal
            ChkPay = vatTotalall / ChkPayment
            If ComboArtype.Text = "Y" Then
                ChkPayround = ChkPay
            Else
                ChkPayround = System.Math.Round(ChkPay)
            End If
        End If


        ' Every result field is overwritten on each successful run. TxtPay shows the exact payment
        ' and TxtPayround the rounded one.
        TxtInterestcalc.Value = InterestCarry
        TxtInteresting.Value = InterestTotal
        TxtTotal.Value = vatTotal
        TxtVat.Value = vatPay
        TxtTotalall.Value = vatTotalall

        TxtLoan_pay.Value = LoanPay
        TxtInterres_pay.Value = InterestperPay
        TxtVat_pay.Value = incVatPay

        TxtPay.Value = ChkPay
        TxtPayround.Value = ChkPayround

    End Sub

    Private Sub ComboArtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboArtype.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboTaxtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtLoan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLoan.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboInteresttype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboInteresttype.Leave
        ' The old payment code is read before SetComboPaymenttype clears and refills the list.
        Dim OldPaymentCode As String = Mid(ComboPaymenttype.Text, 1, 1)
        Dim NewIndex As Integer = 0
        Call SetComboPaymenttype()
        ' The current payment type is kept when the rebuilt list still offers it. Otherwise the
        ' first entry is selected, so CalcFunc reads a payment type that belongs to the new
        ' interest type.
        For i As Integer = 0 To ComboPaymenttype.Items.Count - 1
            If Mid(ComboPaymenttype.Items(i).ToString, 1, 1) = OldPaymentCode Then NewIndex = i
        Next
        ' Setting SelectedIndex on an empty list would fail, so selection happens only when
        ' entries exist.
        If ComboPaymenttype.Items.Count > 0 Then ComboPaymenttype.SelectedIndex = NewIndex
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' The list offers exactly the pairs CalcFunc handles. Code 1 allows codes 1 and 2, and codes 2
    ''' and 3 allow codes 2 and 3. Code 4 offers only code 4, which CalcFunc skips. Any other
    ''' interest code leaves the list empty.
    ''' </summary>
    Private Sub SetComboPaymenttype()
        ComboPaymenttype.Items.Clear()
        If Mid(ComboInteresttype.Text, 1, 1) = "1" Then
            ComboPaymenttype.Items.Add("1 = วัน")
            ComboPaymenttype.Items.Add("2 = เดือน")
        End If
        If Mid(ComboInteresttype.Text, 1, 1) = "2" Then
            ComboPaymenttype.Items.Add("2 = เดือน")
            ComboPaymenttype.Items.Add("3 = ปี")
        End If
        If Mid(ComboInteresttype.Text, 1, 1) = "3" Then
            ComboPaymenttype.Items.Add("2 = เดือน")
            ComboPaymenttype.Items.Add("3 = ปี")
        End If
        If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
            ComboPaymenttype.Items.Add("4 = กำหนดเอง")
        End If
    End Sub

    Private Sub TxtInterestrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInterestrate.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboPaymenttype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPaymenttype.Leave
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtFirstpayday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFirstpayday.Leave
        ' The pay day is the day of the month of the first pay day.
        TxtPayday.Value = TxtFirstpayday.DateTime.Day
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' Lets the user recalculate without moving focus out of a field.
    ''' </summary>
    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        Call CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

#End Region

#Region "ToolStripPaymoney"

    ''' <summary>
    ''' The statuses whose first character is 2, 3, 5 or 7 are refused with a warning. Otherwise the
    ''' contract number must exist in Arcardhead. The method opens no form itself: it sets the
    ''' shared parameters and enables Frm_main's TimerShow at 100 ms.
    ''' </summary>
    Private Sub OpenPaymoney()

        Dim MyCmd As New OleDbCommand
        Dim MySql As String
        Dim MyReader As OleDbDataReader

        If Mid(ComboCardstatus.Text, 1, 1) = "2" Or Mid(ComboCardstatus.Text, 1, 1) = "3" Or _
            Mid(ComboCardstatus.Text, 1, 1) = "5" Or Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        With myModule.myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myModule.myStrConn : .Open()
        End With

        MySql = "Select * From Arcardhead Where Contractno=? "
        With MyCmd
            .CommandType = CommandType.Text : .CommandText = MySql : .Connection = myModule.myConn
            .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            MyReader = .ExecuteReader
        End With
        MyReader.Read()

        If Not MyReader.HasRows Then
            MessageBox.Show("ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MyReader.Close()
            myModule.myConn.Close() : Exit Sub
        End If

        myFormParameterStrA = "Frm_arcardcalulate"
        ' The contract number passed on is the one read from the row, not the raw text box value.
        myFormParameterStrB = MyReader.Item("Contractno").ToString
        MyReader.Close()
        myModule.myConn.Close()

        With My.Forms.Frm_main
            .TimerShow.Interval = 100
            .TimerShow.Enabled = True
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Leaving the combo with status 7 empties the product reference. Other statuses leave it
    ''' unchanged.
    ''' </summary>
    Private Sub ComboCardstatus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCardstatus.Leave
        If Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            TxtRefproduct.Text = ""

        End If
    End Sub

    Private Sub ToolStripPaymoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPaymoney.Click
        Call OpenPaymoney()
    End Sub

End Class
