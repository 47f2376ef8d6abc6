' Recalculates a loan card grid row whenever one of its cells changes, and starts a fresh
' calculation for a contract from a button. A new pay date yields the day count from the previous
' row. The day count yields interest on the previous row's remaining principal. Edits to amounts
' or payments recompute remaining principal, remaining interest and the total. Each
' SetFocusedRowCellValue raises CellValueChanged again, so one edit cascades down the columns, and
' the handler runs only while mChkLoop is True. The button checks its inputs, opens the shared
' myConn, asks before redoing an existing card, then calls SetTemp and AddFristTemp.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb

Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

    '#################################################################################################################
    '####################################สร้างตารางข้อมูล##########################################

#Region "ประกาศตัวแปล Loan Card"
    'ติั้ง CellValueChanged
    Private Sub GridViewCard_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewCard.CellValueChanged

        'ตัวแปรสำหรับคำนวณ
        Dim Chkdate As Date
        Dim Totaldayold As Date
        Dim Totaldaynew As Decimal
        Dim Interest_taday As Decimal
        Dim Interest_taday_total As Decimal
        Dim Totalmonth As Decimal
        Dim Loan_remain As Decimal
        Dim Loan_true As Decimal
        Dim Interest_true As Decimal
        Dim TotalTrue As Decimal
        Dim Interest_addpay As Decimal
        Dim Interest_rem As Decimal
        Dim Loan As Decimal
        Dim Interest As Decimal

        ' Guard flag shared with the rest of the form: while it is False, edits made to the grid
        ' pass through without any recalculation.
        If mChkLoop = False Then Exit Sub

        '#############################################################
        ' ติดตั้ง ระบบนับวันอัตโนมัติ ###################################
        ' DISPLAY# Column and values for the currently focused cell.
        If e.Column.Name = "Daypay" AndAlso Not GridViewCard.IsFirstRow Then
            ' Only rows after the first get a day count, because the previous row's pay date is
            ' the starting point.
            Chkdate = CType(e.Value, Date)
            ' DISPLAY# Column and value for the focused row's cell.
            GridViewCard.MovePrev()
            Totaldayold = CType(GridViewCard.GetFocusedRowCellValue("Daypay"), Date)
            ' The DayOfYear interval counts whole days between the dates, e.g. 1 Jan to 31 Jan
            ' gives 30. Writing it to Totalday re-enters this handler and triggers the interest
            ' block.
            Totaldaynew = DateDiff(DateInterval.DayOfYear, Totaldayold, Chkdate.Date) 'หา วัน ที่ต่่างกัน
            GridViewCard.MoveNext()
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), Totaldaynew) ' ค่า ใส่ ลงช่อง "TotalDate"
        End If

        '#############################################################
        ' ติดตั่้ง ค่าคำนวณดอกเบี้ย  ###################################
        If e.Column.Name = "Totalday" Then
            ' Holds the day count from Totalday, not a month count.
            Totalmonth = e.Value
            ' The first row has no previous balance to charge interest on, so it is skipped.
            If GridViewCard.RowCount > 1 AndAlso Not GridViewCard.IsFirstRow Then 'นับเพื่อเลื่อนที่
                GridViewCard.MovePrev()
                ' Unpaid interest carried from the previous row is added to the new interest
                ' further down.
                Interest_rem = CType(GridViewCard.GetFocusedRowCellValue("Interest_remain"), Decimal) 'ค่าดอกเบี้ยจากแถวแรก
                Loan_remain = CType(GridViewCard.GetFocusedRowCellValue("Loan_remain"), Decimal) 'ค่าเงินจากแถวแรก
                'คำนวณ ดอกเบี้ย
                If Mid(ComboInteresttype.Text, 1, 1) = "1" Then 'แบบ อัตตราดอกเบี้ยต่อเดือน
                    ' Interest-type texts starting with "1" multiply the remaining principal by
                    ' days times rate, e.g. 10000 remaining, 30 days, rate 1 gives 10000*30*1/100
                    ' = 3000.
                    Interest_taday = ((Loan_remain * (Totalmonth * TxtInterestrate.Value)) / 100)
                Else 'รายวัน
                    ' Other types charge only whole 30-day blocks, e.g. 45 days gives 1.5,
                    ' truncated to 1. With 10000 remaining and rate 2 that is 200.
                    Interest_taday_total = CType((Totalmonth / 30), Decimal)
                    If Interest_taday_total >= 1 Then
                        ' Math.Truncate drops the partial block, so a period under 30 days never
                        ' adds interest.
                        Interest_taday = CType(((Loan_remain * (Math.Truncate(Interest_taday_total) * TxtInterestrate.Value)) / 100), Decimal)
                    Else
                        Interest_taday = 0
                    End If
                End If
                ' Returns focus to the edited row before its payment cells are read and its
                ' results written.
                GridViewCard.MoveNext()

                'ค่าเงินรับ
                If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan_pay")) = False Then
                    ' An empty Loan_pay keeps the carried remaining principal.
                    Loan_true = CType(Loan_remain - GridViewCard.GetFocusedRowCellValue("Loan_pay"), Decimal)
                Else
                    ' With no principal payment on this row, the previous row's remaining
                    ' principal carries over unchanged.
                    Loan_true = Loan_remain
                End If

                'ค่าดอกเบี้ยรับ
                If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest_pay")) = False Then
                    ' Outstanding interest is new interest plus the carried amount minus this
                    ' row's payment, e.g. 200 + 50 - 100 = 150.
                    Interest_addpay = CType((Interest_taday + Interest_rem) - GridViewCard.GetFocusedRowCellValue("Interest_pay"), Decimal)
                Else
                    Interest_addpay = Interest_taday + Interest_rem
                End If

                ' Each write below raises CellValueChanged for its column. The Loan_remain and
                ' Interest_remain blocks then recompute Totalremain from the same values.
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest"), Interest_taday + Interest_rem) 'ใส่ค่าดอกเบี้ยของวัน(รายวัน)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Loan_true) 'จำนวนค้างรับในวันนั้น(รายวัน)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), Interest_addpay) 'ให้นับจำนวนค้างรับสะสม(สะสม)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), Loan_true + Interest_addpay)
            End If
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ เงินต้น  ###################################
        If e.Column.Name = "Loan" Then
            'ค่าเงินรับ
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan_pay")) = False Then
                ' Remaining principal is the row's loan amount minus its principal payment. An
                ' empty Loan_pay gives 0 here rather than the full amount.
                Loan_true = CType(e.Value - GridViewCard.GetFocusedRowCellValue("Loan_pay"), Decimal)
            Else
                Loan_true = 0
            End If
            'ค่าดอกเบี้ยรับ
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest_pay")) = False And IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest")) = False Then
                ' Remaining interest is only worked out when both Interest and Interest_pay hold
                ' values. Otherwise it counts as 0 in the total.
                Interest_rem = CType(GridViewCard.GetFocusedRowCellValue("Interest") - GridViewCard.GetFocusedRowCellValue("Interest_pay"), Decimal)
            Else
                Interest_rem = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Loan_true) 'ใส่ค่าเท่่ากับ
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), Loan_true + Interest_rem)
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ ดอกเบี้ย  ###################################
        If e.Column.Name = "Interest" Then
            'ค่าเงินรับ
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan_pay")) = False And IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan")) = False Then
                ' Editing Interest recomputes principal from the row's own Loan and Loan_pay, and
                ' needs both to be present.
                Loan = CType(GridViewCard.GetFocusedRowCellValue("Loan") - GridViewCard.GetFocusedRowCellValue("Loan_pay"), Decimal)
            Else
                Loan = 0
            End If
            'ค่าดอกเบี้ยรับ
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest_pay")) = False Then
                ' An empty Interest_pay makes the remaining interest 0 instead of the full
                ' interest.
                Interest_true = CType(e.Value - GridViewCard.GetFocusedRowCellValue("Interest_pay"), Decimal)
            Else
                Interest_true = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), Interest_true) 'ใส่ค่าเท่่ากับ
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), Loan + Interest_true)
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ เงินต้นรับ###################################
        If e.Column.Name = "Loan_pay" Then
            'ค่าคำนวณ เงินต้น
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan")) = False Then
                ' The new payment is taken from the row's Loan. Without a Loan value, remaining
                ' principal becomes 0.
                Loan = CType(GridViewCard.GetFocusedRowCellValue("Loan") - e.Value, Decimal)
            Else
                Loan = 0
            End If
            'ค่าคำนวณ ดอกเบี้ย
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest")) = False And IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest_pay")) = False Then
                ' Interest still owed is unchanged by a principal payment and is read back from
                ' the row's cells.
                Interest = CType(GridViewCard.GetFocusedRowCellValue("Interest") - GridViewCard.GetFocusedRowCellValue("Interest_pay"), Decimal)
            Else
                Interest = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), Loan) 'ใส่ค่าเท่่ากับ
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), Loan + Interest)
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ ดอกเบี้ยรับ###################################
        If e.Column.Name = "Interest_pay" Then
            'ค่าคำนวณ เงินต้น
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan")) = False And IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan_pay")) = False Then
                ' Principal still owed is recomputed from the row so Totalremain stays the sum of
                ' both remainders.
                Loan = CType(GridViewCard.GetFocusedRowCellValue("Loan") - GridViewCard.GetFocusedRowCellValue("Loan_pay"), Decimal)
            Else
                Loan = 0
            End If
            'ค่าคำนวณ ดอกเบี้ย
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest")) = False Then
                ' The new interest payment is subtracted from the row's Interest, e.g. 300 - 120
                ' leaves 180.
                Interest = CType(GridViewCard.GetFocusedRowCellValue("Interest") - e.Value, Decimal)
            Else
                Interest = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interest_remain"), Interest) 'ใส่ค่าเท่่ากับ
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), Loan + Interest)
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ เงินต้นค้าง###################################
        If e.Column.Name = "Loan_remain" Then
            ' Totalremain is Loan_remain plus Interest_remain. If the other side is empty, the
            ' total becomes 0 rather than just this value.
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Interest_remain")) = False Then
                'ค่าเงินค้าง+ ค่าดอกเบี้ยค้าง
                TotalTrue = CType(e.Value + GridViewCard.GetFocusedRowCellValue("Interest_remain"), Decimal)
            Else
                TotalTrue = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), TotalTrue) 'ใส่ค่าเท่่ากับ
        End If

        '#############################################################
        ' ติดตั่้ง คำนวณ ดอกเบี้ย ค้าง###################################
        If e.Column.Name = "Interest_remain" Then
            ' Mirror of the block above, so that a write to either remainder keeps the total in
            ' step.
            If IsDBNull(GridViewCard.GetFocusedRowCellValue("Loan_remain")) = False Then
                'ค่าเงินค้าง+ ค่าดอกเบี้ยค้าง
                TotalTrue = CType(e.Value + GridViewCard.GetFocusedRowCellValue("Loan_remain"), Decimal)
            Else
                TotalTrue = 0
            End If
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalremain"), TotalTrue) 'ใส่ค่าเท่่ากับ 
        End If
        ' Left True after every pass, so the nested calls raised by the writes above also run.
        mChkLoop = True
    End Sub


#End Region


    ''' <summary>
    ''' Starts a calculation for the contract in TxtContractno, after validating the interest type
    ''' and principal.
    ''' </summary>
    Private Sub BtnCalitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalitem.Click
        '###############################################################################################

        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim Rs As OleDbDataReader

        ' The interest blocks branch on the first character of this text, so an empty type cannot
        ' be calculated.
        If Trim(ComboInteresttype.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนวิธีการคิดดอกเบี้ย โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A zero principal would only produce zero balances, so the calculation is refused.
        If TxtLoanmoney.Value = 0 Then
            MessageBox.Show("ไม่มีการป้อนเงินต้น โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        With myConn
            ' The shared connection may still be open from earlier work. It is closed first
            ' because ConnectionString cannot be changed on an open connection.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        '###############################################################################################
        'Loan Card Tempt
        mySql = "Select * From  Loancarddetail  Where Contractno = ? "
        With myCmd
            .CommandType = System.Data.CommandType.Text 'select 
            .CommandText = mySql 'ประโยค select
            .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            .Connection = myConn
            Rs = .ExecuteReader
        End With
        ' HasRows reports whether any row matched regardless of this Read. Existing detail rows
        ' mean the card was calculated before.
        Rs.Read()
        If Rs.HasRows Then
            ' Answering No leaves the existing card untouched and releases both the reader and the
            ' connection.
            If MessageBox.Show("มีการคำนวณก่อนหน้านี้แล้ว คุณต้องการคำนวณซ้ำหรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Rs.Close()
                myConn.Close()
                Exit Sub
            End If
        End If
        ' The reader is closed before the two calls below, while the connection stays open until
        ' they return.
        Rs.Close()
        ' SetTemp runs before AddFristTemp, and the connection is closed only after both finish.
        Call SetTemp()
        Call AddFristTemp()
        myConn.Close()
    End Sub
End Class
