' Works out what a customer owes on one contract for a run of unpaid instalments, and shows those
' instalments in a grid. ClearText resets the form from the global parameters and empties the
' grid. ShowPaynow then picks the instalments due by the payment date, while ShowCalculate works
' on an item range typed by the user. Both fill the amount fields from the Calc helpers and hand
' off to CalTotalmoney, which applies the tax type and the deposit. Each method opens the shared
' connection myConn if it is closed and closes it before returning, so the methods can call one
' another in sequence.
Imports System.Data.OleDb

Public Class Frm_arcardcalulate

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus to the next control and Up moves it back, by sending Tab or
    ''' Shift+Tab. F4 resets the form and reloads the dues, F5 opens the bill and F9 closes the
    ''' form.
    ''' </summary>
    Private Sub Frm_arcardcalulate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Up) Then
            SendKeys.SendWait("+{Tab}")
        ElseIf (e.KeyCode = Keys.F4) Then
            ClearText()
            ShowPaynow()
        End If
        If (e.KeyCode = Keys.F5) Then
            Openbill()
        End If
        If (e.KeyCode = Keys.F9) Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_arcardcalulate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter character is marked handled because KeyDown has already moved focus with Tab,
        ' so the key does nothing more.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_arcardcalulate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnCalmoney, "คำนวณค่างวด")
        ' ClearText must run before ShowPaynow. It sets the contract number and payment date that
        ' ShowPaynow reads.
        ClearText()
        ShowPaynow()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
        ShowPaynow()
    End Sub

    ''' <summary>
    ''' Restores every field to its starting value. The contract number comes from the global
    ''' myFormParameterStrB, the date is today and the tax rate is myTaxrate. Each combo box needs
    ''' at least one item for SelectedIndex = 0 to work.
    ''' </summary>
    Private Sub ClearText()
        LabelRealpay.Text = "0.00"
        TxtContractno.Text = myFormParameterStrB
        TxtDaypay.DateTime = Now.Date
        TxtIDCard.Text = ""
        ComboArtype.SelectedIndex = 0
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtBeginpay.Value = 0
        TxtEndpay.Value = 0
        ComboFinetype.SelectedIndex = 0
        ComboTaxtype.SelectedIndex = 0
        TxtTotalpay.Value = 0
        TxtTotaladjust.Value = 0
        TxtTotalservice.Value = 0
        TxtTotaldeposit.Value = 0
        TxtTotalreduce.Value = 0
        TxtReduceclose.Value = 0
        TxtTotalall.Value = 0
        TxtRealpay.Value = 0
        TxtTotalamount.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtTaxrate.Value = myTaxrate
        CheckBoxClose.Checked = False
        SetTemp()
    End Sub

    ''' <summary>
    ''' Binds the grid to the Arcarddetail rows whose contract number is the literal BLANK. This
    ''' gives the grid that table's columns while listing no real instalments. The method closes
    ''' myConn, so a caller that still needs the connection must open it again.
    ''' </summary>
    Sub SetTemp()
        Dim cmd As New OleDbCommand
        Dim ReAdapter As OleDbDataAdapter
        Dim ReDataSet As DataSet
        Dim strCmd As String
        With myConn
            If .State = ConnectionState.Closed Then
                .Open()
            End If
        End With

        strCmd = "Select * From Arcarddetail  " & _
            " Where ContractNo = 'BLANK'"

        ReAdapter = New OleDbDataAdapter(strCmd, myConn)
        ReDataSet = New DataSet
        ReDataSet.Clear()
        ReAdapter.Fill(ReDataSet, "Arcarddetail")
        GridControlCard.DataSource = ReDataSet.Tables("Arcarddetail")
        myConn.Close()
    End Sub

    ''' <summary>
    ''' Loads the contract header, then lists the unpaid instalments whose due date is on or before
    ''' the payment date. From them it sets the first and last item numbers and the amount fields.
    ''' </summary>
    Sub ShowPaynow()
        Try
            Dim cmd As OleDbCommand
            Dim ReAdapter As OleDbDataAdapter
            Dim ReDataSet As DataSet
            Dim ReDatatable As DataTable
            Dim ReDataRow As DataRow
            Dim strCmd As String
            Dim rd As OleDbDataReader
            Dim i As Integer
            Dim mydate As Date
            Dim Totalday, Paymoney As Decimal
            ' With an empty contract number the method returns before touching the database.
            If Trim(TxtContractno.Text).Length = 0 Then
                Exit Sub
            End If

            cmd = New OleDbCommand
            Paymoney = 0
            With myConn
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            strCmd = "Select * From Arcardhead Where Contractno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtContractno.Text)
                rd = .ExecuteReader
            End With

            ' Read moves onto the first row so that Item can be used. HasRows reports whether the
            ' query matched anything at all.
            rd.Read()
            If Not rd.HasRows Then
                MessageBox.Show("ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rd.Close()
                myConn.Close()
                Exit Sub
            Else
                TxtIDCard.Text = rd.Item("IDCard")
                TxtArtitle.Text = rd.Item("Artitle")
                TxtArname.Text = rd.Item("Arname")
                ComboArtype.Text = rd.Item("Artype")
                ComboFinetype.Text = rd.Item("Finetype")
                ' Taxtype is stored counting from 1, while the combo box counts from 0. A Taxtype
                ' of 2 selects index 1.
                ComboTaxtype.SelectedIndex = CInt(rd.Item("Taxtype")) - 1
                TxtTaxrate.Text = rd.Item("Taxrate")
                ' Paymoney is one instalment's principal plus interest. It is used below when the
                ' tax type starts with 1.
                Paymoney = rd.Item("Loan_pay") + rd.Item("Interres_pay")
                rd.Close()

            End If

            ' The contract number is passed as a parameter. The payment date is joined into the
            ' SQL text through SeekDate. Only rows with Status N are taken, oldest due date first.
            strCmd = "Select * From View_arcard  " & _
                " Where ContractNo = ? And " & _
                " Dateline <=  " & SeekDate(TxtDaypay.DateTime) & " And Status = 'N' Order By Dateline "

            ReAdapter = New OleDbDataAdapter(strCmd, myConn)
            ReAdapter.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            ReDataSet = New DataSet
            ReDataSet.Clear()
            ReAdapter.Fill(ReDataSet, "View_card")
            ReDatatable = ReDataSet.Tables("View_card")

            ' With nothing due yet, the amounts are zeroed. The next unpaid item from Arcarddetail
            ' is shown as both the first and last item, and the grid is emptied.
            If ReDatatable.Rows.Count = 0 Then
                TxtBeginpay.Value = 0
                TxtEndpay.Value = 0
                TxtTotalall.Value = 0
                TxtTotalpay.Value = 0
                TxtTotaladjust.Value = 0
                TxtTotalservice.Value = 0
                TxtTotaldeposit.Value = 0
                TxtTotalreduce.Value = 0
                TxtReduceclose.Value = 0
                LabelRealpay.Text = "0.00"
                strCmd = "Select * From Arcarddetail  Where Contractno=? And Status='N' Order by Item"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strCmd
                    .Connection = myConn
                    ' cmd still holds the contract parameter from the header query, so it is
                    ' cleared before the same placeholder is added again.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    rd = .ExecuteReader
                End With
                rd.Read()
                If rd.HasRows Then
                    TxtBeginpay.Value = rd.Item("Item")
                    TxtEndpay.Value = rd.Item("Item")
                End If
                rd.Close()
                myConn.Close()
                SetTemp()
                Exit Sub
            End If

            ' Totalday is the number of days from the due date to the payment date, minus
            ' myDayadj. For example, due on the 1st, paid on the 11th, with myDayadj 3, gives 10 -
            ' 3 = 7. The value is written only to the in-memory table.
            For i = 0 To ReDatatable.Rows.Count - 1
                ReDataRow = ReDatatable.Rows(i)
                mydate = ReDatatable.Rows(i).Item("Dateline")
                Totalday = DateDiff("d", mydate, TxtDaypay.DateTime) - myDayadj
                ReDataRow.BeginEdit()
                ReDataRow.Item("Totalday") = Totalday
                ReDataRow.EndEdit()

                ' Both blocks run when there is a single row. With several rows, the last-row
                ' block overwrites the totals set here. The result is that the amount due uses the
                ' last row's due date, while the first item number comes from the first row.
                If i = 0 Then
                    TxtBeginpay.Value = ReDatatable.Rows(i).Item("Item")
                    TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, ReDatatable.Rows(i).Item("Dateline"), "N")
                    TxtTotaladjust.Value = CalcFine(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                    TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                    TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                End If
                If i = ReDatatable.Rows.Count - 1 Then
                    TxtEndpay.Value = ReDatatable.Rows(i).Item("Item")
                    TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, ReDatatable.Rows(i).Item("Dateline"), "N")
                    TxtTotaladjust.Value = CalcFine(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                    TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                    TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                End If
            Next
            ' For tax type 1, the amount due becomes one instalment times the number of items.
            ' Items 3 to 5 with Paymoney 1000 give 1000 × 3 = 3000.
            If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                TxtTotalpay.Value = Paymoney * (TxtEndpay.Value - TxtBeginpay.Value + 1)
            End If
            ' The grid shows the rows with their computed Totalday, and the totals are then
            ' recomputed.
            GridControlCard.DataSource = ReDataSet.Tables("View_card")
            CalTotalmoney()
            myConn.Close()
        Catch ex As Exception
            ' Any failure shows the exception message in a warning and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        ShowCalculate()
    End Sub

    ''' <summary>
    ''' Recomputes the dues for the item range the user typed, not for the payment date.
    ''' </summary>
    Sub ShowCalculate()
        Try
            Dim cmd As OleDbCommand
            Dim ReAdapter As OleDbDataAdapter
            Dim ReDataSet As DataSet
            Dim ReDatatable As DataTable
            Dim ReDataRow As DataRow
            Dim strCmd As String
            Dim rd As OleDbDataReader
            Dim i As Integer
            Dim mydate As Date
            Dim Totalday, MaxItem, Loan_pay As Decimal
            ' An end item below the begin item is raised to match it. Begin 4 with end 2 becomes 4
            ' to 4.
            If TxtEndpay.Value < TxtBeginpay.Value Then
                TxtEndpay.Value = TxtBeginpay.Value
            End If
            If Trim(TxtContractno.Text).Length = 0 Then
                Exit Sub
            End If

            cmd = New OleDbCommand
            MaxItem = 0
            Loan_pay = 0

            With myConn
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With

            ' The rows are sorted by Item in descending order, so the first row holds MaxItem, the
            ' highest item number on the contract whatever its status.
            strCmd = "Select * From View_arcard  Where Contractno=? Order by Item Desc "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtContractno.Text)
                rd = .ExecuteReader
            End With

            rd.Read()
            If Not rd.HasRows Then
                MessageBox.Show("ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                rd.Close()
                myConn.Close()
                Exit Sub
            Else
                MaxItem = rd.Item("Item")
                TxtIDCard.Text = rd.Item("IDCard")
                TxtArtitle.Text = rd.Item("Artitle")
                TxtArname.Text = rd.Item("Arname")
                ComboArtype.Text = rd.Item("Artype")
                ComboFinetype.Text = rd.Item("Finetype")
                Loan_pay = rd.Item("Loan_pay") + rd.Item("Interres_pay")
                rd.Close()
            End If

            ' Between includes both ends. Only unpaid rows in the range are kept, so the begin and
            ' end items are then moved to the first and last unpaid items actually found.
            strCmd = "Select * From View_arcard  " & _
                " Where ContractNo = ? And " & _
                " Item Between " & TxtBeginpay.Value & " And " & TxtEndpay.Value & " And Status = 'N' Order By Dateline "

            ReAdapter = New OleDbDataAdapter(strCmd, myConn)
            ReAdapter.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            ReDataSet = New DataSet
            ReDataSet.Clear()
            ReAdapter.Fill(ReDataSet, "View_card")
            ReDatatable = ReDataSet.Tables("View_card")

            ' When no unpaid rows lie in the range, every amount, including the tax fields, is
            ' reset and the grid is emptied.
            If ReDatatable.Rows.Count = 0 Then
                SetTemp()
                TxtBeginpay.Value = 0
                TxtEndpay.Value = 0
                TxtTotalall.Value = 0
                TxtTotalpay.Value = 0
                TxtTotaladjust.Value = 0
                TxtTotalservice.Value = 0
                TxtTotaldeposit.Value = 0
                TxtTotalreduce.Value = 0
                TxtReduceclose.Value = 0
                TxtTotalamount.Value = 0
                TxtTotaltrade.Value = 0
                TxtTotaltax.Value = 0
                LabelRealpay.Text = "0.00"
                myConn.Close()
                Exit Sub
            End If

            For i = 0 To ReDatatable.Rows.Count - 1
                ReDataRow = ReDatatable.Rows(i)
                mydate = ReDatatable.Rows(i).Item("Dateline")
                Totalday = DateDiff("d", mydate, TxtDaypay.DateTime) - myDayadj
                ReDataRow.BeginEdit()
                ReDataRow.Item("Totalday") = Totalday
                ReDataRow.EndEdit()

                If i = 0 Then
                    TxtBeginpay.Value = ReDatatable.Rows(i).Item("Item")
                    TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, ReDatatable.Rows(i).Item("Dateline"), "N")
                    ' The fine is counted over the items from TxtBeginpay to TxtEndpay. In this
                    ' first-row block TxtEndpay still holds the user's value. The last-row block
                    ' repeats the call with the end item taken from the data.
                    TxtTotaladjust.Value = CalcFineByItem(myConn, TxtContractno.Text, TxtDaypay.DateTime, TxtBeginpay.Value, TxtEndpay.Value, "N")
                    TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                    TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                End If
                If i = ReDatatable.Rows.Count - 1 Then
                    TxtEndpay.Value = ReDatatable.Rows(i).Item("Item")
                    TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, ReDatatable.Rows(i).Item("Dateline"), "N")
                    TxtTotaladjust.Value = CalcFineByItem(myConn, TxtContractno.Text, TxtDaypay.DateTime, TxtBeginpay.Value, TxtEndpay.Value, "N")
                    TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                    TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                End If
            Next
            GridControlCard.DataSource = ReDataSet.Tables("View_card")
            ' The close-out reduction applies only when the range reaches the last instalment.
            ' With MaxItem 24 and an end item of 24 it is computed; with an end item of 23 it is
            ' zero.
            If MaxItem <= TxtEndpay.Value Then
                TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text)
            Else
                TxtReduceclose.Value = 0
            End If
            myConn.Close()
            ' The same per-instalment rule as in ShowPaynow. Loan_pay here comes from the
            ' highest-numbered row.
            If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                TxtTotalpay.Value = Loan_pay * (TxtEndpay.Value - TxtBeginpay.Value + 1)
            End If
            CalTotalmoney()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The base amount is pay, plus adjustment and service, minus both reductions. The deposit is
    ''' left out here and taken off at the end. A tax type whose first character is not 1, 2 or 3
    ''' leaves the tax fields and the grand total unchanged.
    ''' </summary>
    Sub CalTotalmoney()
        Dim Status As String
        TxtTotalamount.Value = TxtTotalpay.Value + TxtTotaladjust.Value + TxtTotalservice.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        Status = Mid(ComboTaxtype.Text, 1, 1)
        If Status = "1" Then
            ' Type 1 adds tax on top: an amount of 1000 at a rate of 7 gives tax 70 and a total of
            ' 1070.
            TxtTotaltax.Value = (TxtTotalamount.Value * TxtTaxrate.Value) / 100
            TxtTotaltrade.Value = TxtTotalamount.Value
            TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
        End If
        If Status = "2" Then
            ' Type 2 treats the amount as already including tax: 1070 × 7 / 107 = 70 tax, leaving
            ' 1000 as the pre-tax part.
            TxtTotaltax.Value = (TxtTotalamount.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
            TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotaltax.Value
            TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
        End If
        If Status = "3" Then
            TxtTotaltrade.Value = 0
            TxtTotaltax.Value = 0
            TxtTotalall.Value = TxtTotalamount.Value
        End If
        ' A deposit larger than the total makes the amount to collect zero, never negative.
        If TxtTotaldeposit.Value > TxtTotalall.Value Then
            TxtRealpay.Value = 0
        Else
            If Mid(ComboArtype.Text, 1, 1) = "N" Then
                ' When the first character of the account type is N, the amount is rounded to a
                ' whole number. Math.Round by default rounds halves to the even neighbour, so
                ' 1070.5 becomes 1070.
                TxtRealpay.Value = Math.Round((TxtTotalall.Value - TxtTotaldeposit.Value))
            Else
                TxtRealpay.Value = TxtTotalall.Value - TxtTotaldeposit.Value
            End If
        End If
        LabelRealpay.Text = Format(TxtRealpay.Value, "##,##0.00")
    End Sub

    ''' <summary>
    ''' Leaving any amount field recomputes the totals so a manual edit carries through. Leaving
    ''' TxtTotalall also recomputes it, which replaces a typed grand total whenever the tax type
    ''' starts with 1, 2 or 3.
    ''' </summary>
    Private Sub TxtTotaladjust_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaladjust.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalpay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalpay.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalservice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalservice.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotaldeposit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaldeposit.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtReduceclose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReduceclose.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalall_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalall.Leave
        CalTotalmoney()
    End Sub

    ''' <summary>
    ''' When the box is ticked, the end item becomes the highest item on the contract and
    ''' ShowCalculate runs over that range. ShowCalculate itself recomputes the close-out reduction
    ''' and closes myConn. Unticking only sets the reduction to zero; the totals are recomputed when
    ''' an amount field is next left or the calculation is run again.
    ''' </summary>
    Private Sub CheckBoxClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxClose.Click
        Dim Cmd As OleDbCommand
        Dim strCmd As String
        Dim Rd As OleDbDataReader
        If CheckBoxClose.Checked Then
            Cmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Closed Then
                    .Open()
                End If
            End With
            strCmd = "Select * From View_arcard " & _
                "Where Contractno=? Order By Item Desc"

            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtContractno.Text)
                Rd = .ExecuteReader
            End With

            Rd.Read()
            If Rd.HasRows Then
                TxtEndpay.Value = Rd.Item("Item")
            End If
            Rd.Close()
            TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text)
            ShowCalculate()
            myConn.Close()
        Else
            TxtReduceclose.Value = 0
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Openbill()
    End Sub


    ''' <summary>
    ''' Does nothing when the contract number is empty. Otherwise it places the bill form name,
    ''' contract number and item range in the global parameters. It then closes the connection,
    ''' starts the main form's timer at 100 ms and closes this form.
    ''' </summary>
    Private Sub Openbill()
        If Trim(TxtContractno.Text).Length > 0 Then
            myFormParameterStrA = "Frm_bill" : myFormParameterStrB = TxtContractno.Text
            myFormParameterDecA = TxtBeginpay.Value
            myFormParameterDecB = TxtEndpay.Value
            myConn.Close()
            My.Forms.Frm_main.TimerShow.Interval = 100
            My.Forms.Frm_main.TimerShow.Enabled = True
            Me.Close()
        End If
    End Sub
End Class
