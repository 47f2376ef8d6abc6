' Saves edits to an existing receipt, identified by its reference number, inside one database
' transaction. It refuses contracts whose card status marks them closed or cancelled, then calls
' RecallData and rewrites the receipt header. It replaces the detail lines and the payment lines
' with the rows of two grids. Installment and service-charge lines mark the matching contract rows
' as paid, and deposit money is taken from open deposits, oldest first. When no unpaid installment
' is left, the card is closed. The shared connection is reopened at the start and closed in
' Finally, and one command object, bound to the transaction, runs every statement.
Imports DevExpress
Imports DevComponents.DotNetBar
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft
Imports System.Security.Cryptography

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a value into text that can sit inside a quoted SQL literal: Nothing and DBNull become
    ''' an empty string, and each single quote is doubled, so it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Does nothing when mCanedit is False. It checks the three key fields and asks for
    ''' confirmation before touching the database, so a failed check or a No answer leaves all
    ''' tables unchanged.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim Mytran As OleDb.OleDbTransaction
        Dim cmd As New OleDbCommand
        Dim i, j, k As Integer
        Dim sSQL As String
        Dim MyDataReader As OleDbDataReader
        Dim iClosecount As Integer
        Dim iStatus As String
        Dim strGetDate As Date
        Dim iDayamt As Decimal
        ' These buffers have indices 0 to 100, so they hold at most 101 rows. Each is ReDim'd
        ' before reuse, which resets it to the same size.
        Dim miDays(100) As Integer
        Dim mDate(100) As DateTime
        Dim mPayno(100) As String
        Dim mUseamt As Decimal
        Dim mContractno(100) As String
        Dim mItem(100) As Integer
        Dim mRemain(100), iCutamt(100) As Decimal
        Dim iItemcuts, iDepositsum, iDepositcut As Decimal
        Dim mValChk As String
        Dim mRemainrefs As Decimal

        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtRefNo.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The connection is opened only after this confirmation.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myModule.myConn
                ' The shared connection is closed if it is still open and reopened from myStrConn,
                ' so the transaction always starts on a fresh connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            ' Every later statement joins this transaction, so the header, detail, deposit,
            ' payment, card and log changes commit or roll back together.
            Mytran = myModule.myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '
            sSQL = "Select * From Arcardhead Where Contractno='" & SqlText(TxtContractno.Text) & "'"
            With cmd
                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                MyDataReader = .ExecuteReader
            End With
            ' HasRows is checked after Read. A contract with no card header row skips the status
            ' check and the edit goes on.
            MyDataReader.Read()
            If MyDataReader.HasRows = True Then
                iStatus = MyDataReader("Cardstatus")
                ' Status 2 is also the value this method writes when the last installment is paid,
                ' so a receipt that closed a card can't be edited again through here.
                If iStatus = "2" Or iStatus = "3" Or iStatus = "5" Or iStatus = "7" Then
                    MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    MyDataReader.Close()
                    ' This exit leaves the transaction uncommitted, and the Finally block closes
                    ' the connection.
                    Exit Sub
                End If
            End If
            MyDataReader.Close()
            '
            Call RecallData(myModule.myConn, Mytran, TxtContractno.Text, TxtRefNo.Text)
            ' Rewrites every header column from the form and sets Billstatus to 1. Numeric fields
            ' are placed unquoted, while text fields go through SqlText.
            sSQL = "Update Billhead Set  "
            sSQL &= "Days='" & CheckDate(TxtDays.DateTime) & "',"
            sSQL &= "Contractno='" & SqlText(TxtContractno.Text) & "',"
            sSQL &= "IDCard='" & SqlText(TxtIDCard.Text) & "',"
            sSQL &= "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            sSQL &= "Arname='" & SqlText(TxtArname.Text) & "',"
            sSQL &= "Araddr1='" & SqlText(TxtAraddr1.Text) & "',"
            sSQL &= "Araddr2='" & SqlText(TxtAraddr2.Text) & "',"
            sSQL &= "Artel='" & SqlText(TxtArtel.Text) & "',"
            ' Only the first character of the combo text is stored; ComboArtype is handled the
            ' same way.
            sSQL &= "Taxtype='" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            sSQL &= "Taxrate=" & TxtTaxrate.Value & ","
            sSQL &= "Artype='" & SqlText(Mid(ComboArtype.Text, 1, 1)) & "',"
            sSQL &= "Docno='" & SqlText(TxtDocno.Text) & "',"
            sSQL &= "Totalpay=" & TxtTotalpay.Value & ","
            sSQL &= "Totalreduce=" & TxtTotalreduce.Value & ","
            sSQL &= "Reduceclose=" & TxtReduceclose.Value & ","
            sSQL &= "Totalamount=" & TxtTotalamount.Value & ","
            sSQL &= "Totaltrade=" & TxtTotaltrade.Value & ","
            sSQL &= "Totaltax=" & TxtTotaltax.Value & ","
            sSQL &= "Totalall=" & TxtTotalall.Value & ","
            sSQL &= "Depositmoney=" & TxtDepositmoney.Value & ","
            sSQL &= "Realpay=" & TxtRealpay.Value & ","
            sSQL &= "Usercode='" & SqlText(TxtUsercode.Text) & "',"
            sSQL &= "Username='" & SqlText(TxtUsername.Text) & "',"
            sSQL &= "Comments='" & SqlText(TxtComments.Text) & "',"
            sSQL &= "Billstatus='1' "
            sSQL &= " Where RefNo='" & SqlText(TxtRefNo.Text) & "' "
            With cmd
                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                .ExecuteNonQuery()
            End With
            '
            sSQL = "Delete From Billdetail Where RefNo='" & SqlText(TxtRefNo.Text) & "' "
            With cmd
                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                .ExecuteNonQuery()
            End With
            With GridViewDetail
                ' The loop reads the focused row, so it relies on MoveFirst and then MoveNext
                ' after each row to step through all RowCount rows in order.
                .MoveFirst()
                For i = 0 To .RowCount - 1
                    ' Rows with a zero Paymoney are skipped entirely, so they write no detail line
                    ' and mark nothing as paid.
                    If .GetFocusedRowCellValue("Paymoney") <> 0 Then
                        sSQL = "INSERT INTO Billdetail ( RefNo, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                        sSQL &= " Interres_paymoney,Vat_paymoney ) Values ('" & SqlText(TxtRefNo.Text) & "',"
                        ' Only the first two characters of Paytype are stored. These are the same
                        ' codes that the 01 and 10 branches below test.
                        sSQL &= "'" & SqlText(Mid(.GetFocusedRowCellValue("Paytype"), 1, 2)) & "',"
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Item") & ","
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Itemend") & ","
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Itemquan") & ","
                        sSQL &= "'" & SqlText(.GetFocusedRowCellValue("Part")) & "',"
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Paymoney") & ","
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Loan_paymoney") & ","
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Interres_paymoney") & ","
                        sSQL &= "" & "" & .GetFocusedRowCellValue("Vat_paymoney") & ")"
                        With cmd
                            .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                            .ExecuteNonQuery()
                        End With
                        '
                        If Mid(.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                            'หากเป็นการตัดชำระบัตร ให้ตัดบัตร
                            sSQL = "Update Arcarddetail Set Status='Y',RefNo='" & SqlText(TxtRefNo.Text) & "',Daypay='" & CheckDate(TxtDays.DateTime) & "'"
                            sSQL = sSQL & " Where Contractno='" & SqlText(TxtContractno.Text) & "' And "
                            ' Between is inclusive, so Item 3 and Itemend 5 mark installments 3, 4
                            ' and 5 as paid under this receipt and payment date.
                            sSQL = sSQL & "Item Between  " & "" & .GetFocusedRowCellValue("Item") & " And " & .GetFocusedRowCellValue("Itemend") & " "
                            '
                            With cmd
                                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                .ExecuteNonQuery()
                            End With
                            '
                            sSQL = "Select * From Arcarddetail Where Contractno='" & SqlText(TxtContractno.Text) & "' And "
                            sSQL = sSQL & "Item Between  " & "" & .GetFocusedRowCellValue("Item") & " And " & "" & .GetFocusedRowCellValue("Itemend") & " "
                            '
                            With cmd
                                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                MyDataReader = .ExecuteReader()
                            End With
                            '
                            iDayamt = 0
                            ' Up to 101 installments of the range are buffered before any update
                            ' runs, because the reader must be closed before the command runs
                            ' again. A wider range would overflow the arrays and raise an
                            ' exception, which rolls everything back.
                            ReDim mDate(100) : ReDim miDays(100) : j = 0 : k = 0
                            Do While MyDataReader.Read
                                mDate(k) = MyDataReader("Dateline")
                                miDays(k) = MyDataReader("Item")
                                k = k + 1
                            Loop
                            MyDataReader.Close()
                            'อัพเดทงวดปิด
                            For j = 0 To k - 1
                                strGetDate = mDate(j)
                                ' Totalday is the number of days from the installment's Dateline
                                ' to the receipt date, minus myDayadj. For example, a due date ten
                                ' days before the receipt, with myDayadj of 0, stores 10. Paying
                                ' before the due date gives a negative number.
                                iDayamt = DateDiff("d", strGetDate, TxtDays.DateTime, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) - myDayadj
                                '
                                sSQL = "Update Arcarddetail Set Totalday=" & iDayamt & ""
                                sSQL &= " Where Contractno='" & SqlText(TxtContractno.Text) & "' And Item=" & miDays(j)
                                '
                                With cmd
                                    .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                    .ExecuteNonQuery()
                                End With
                            Next
                        End If
                        '
                        If Mid(.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                            'ค่าบริการ
                            sSQL = "Update Servicedetail Set Status='Y',RefNo='" & SqlText(TxtRefNo.Text) & "'"
                            ' Every Servicedetail row under any Servicehead of this contract is
                            ' marked paid. The update isn't limited to the items on this line.
                            sSQL &= " Where Docno in (Select Docno From Servicehead Where Contractno='" & SqlText(TxtContractno.Text) & "')"
                            '
                            With cmd
                                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    .MoveNext()
                Next
                ' The grid focus goes back to the first row after the loop, so the form shows the
                ' list from the top again.
                .MoveFirst()
                '
                'ตัดชำระ เงินฝากก่อน เพราะถ้าโป๊ะจะเป็นชื่อซ้ำกัน ทำให้ผิด Primary
                If TxtDepositmoney.Value > 0 Then
                    ' Only open deposits (Status N) are read, ordered by Days, so the oldest
                    ' deposit is used first.
                    sSQL = "Select * From Depositdetail  Where Contractno='" & SqlText(TxtContractno.Text) & "' And Status='N' Order By Days"
                    With cmd
                        .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                        MyDataReader = .ExecuteReader()
                    End With
                    ' The deposit amount entered on the receipt is what gets spread across these
                    ' rows.
                    mUseamt = TxtDepositmoney.Value
                    ReDim mItem(100) : ReDim mContractno(100) : ReDim mRemain(100) : ReDim iCutamt(100) : ReDim mPayno(100)
                    j = 0 : k = 0
                    Do While MyDataReader.Read
                        mItem(k) = MyDataReader("Item")
                        mContractno(k) = MyDataReader("Contractno")
                        mRemain(k) = MyDataReader("Depositremain")
                        iCutamt(k) = 0
                        mPayno(k) = "N"
                        k = k + 1
                    Loop
                    MyDataReader.Close()
                    ' The amount is allocated greedily. With 500 to use and remains of 300 and
                    ' 400, the first row gives 300 and the second 200, and any later rows stay at
                    ' N once the amount reaches zero.
                    For j = 0 To k - 1
                        If mUseamt > 0 Then
                            If mRemain(j) >= mUseamt Then
                                iCutamt(j) = mUseamt
                            Else
                                iCutamt(j) = mRemain(j)
                            End If
                            mPayno(j) = "Y"
                            mUseamt = mUseamt - iCutamt(j)
                        End If
                    Next
                    'บันทัก
                    For j = 0 To k - 1
                        ' Only rows that received a cut get a Depositref record linking the
                        ' deposit item to this receipt.
                        If mPayno(j) = "Y" Then
                            sSQL = "Insert into Depositref(Contractno,Item,Refno,Itemcut) "
                            sSQL &= "Values('" & SqlText(mContractno(j)) & "',"
                            sSQL &= "" & mItem(j) & ","
                            sSQL &= "'" & SqlText(TxtRefNo.Text) & "',"
                            sSQL &= "" & iCutamt(j) & ")"
                            '
                            With cmd
                                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                .ExecuteNonQuery()
                            End With
                        End If
                    Next
                    'ตรวจสอบว่าถ้าใบเสร็จนี้เคยตัดเงินฝากเลขนี้ไปแล้ว ให้คำนวณย้อนกลับ แล้วนำยอดใหม่มาหักกลับ หรือบวกขึ้นใหม่
                    'ตรวจสอบใบเสร็จอ้างอิงเลขสัญญานี้ + เลขงวด
                    For j = 0 To k - 1
                        iItemcuts = 0 : iDepositcut = 0 : iDepositsum = 0 : mRemainrefs = 0
                        'เอาจำนวนที่เก็บจาก ฝากเลขที่ใบเสร็จ เพื่อบวกให้ และหัก Depositremain
                        sSQL = "Select Sum(Itemcut) As mItemcuts From Depositref Where RefNo='" & SqlText(TxtRefNo.Text) & "' And Item=" & mItem(j) & ""
                        '
                        With cmd
                            .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                            MyDataReader = .ExecuteReader()
                        End With
                        MyDataReader.Read()
                        If MyDataReader.HasRows = True Then
                            If Not IsDBNull(MyDataReader("mItemcuts")) Then iItemcuts = MyDataReader("mItemcuts")
                        End If
                        MyDataReader.Close()
                        'เอา Cutdeposit-mItemcuts ผลรวมบวกทบสะสม
                        'Cutdeposit + mItemcuts
                        sSQL = "Select Cutdeposit,Deposit From Depositdetail Where Contractno='" & SqlText(TxtContractno.Text) & "' And Item=" & mItem(j) & ""
                        '
                        With cmd
                            .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                            MyDataReader = .ExecuteReader()
                        End With
                        MyDataReader.Read()
                        If MyDataReader.HasRows = True Then
                            If Not IsDBNull(MyDataReader("Cutdeposit")) Then iDepositcut = MyDataReader("Cutdeposit")
                            If Not IsDBNull(MyDataReader("Deposit")) Then iDepositsum = MyDataReader("Deposit")
                        End If
                        MyDataReader.Close()
                        ' For example, Deposit 1000, Cutdeposit 200 and a receipt sum of 300 give
                        ' Cutdeposit 500 and Depositremain 500, so the status stays N. A remainder
                        ' of zero or less marks the deposit as used up (Y).
                        iDepositcut = iDepositcut + iItemcuts
                        mRemainrefs = iDepositsum - iDepositcut
                        If mRemainrefs <= 0 Then mValChk = "Y" Else mValChk = "N"
                        '
                        sSQL = "Update Depositdetail Set Cutdeposit=" & iDepositcut & ""
                        sSQL &= ",Depositremain=" & mRemainrefs & ""
                        sSQL &= ",Status='" & mValChk & "'"
                        sSQL &= "Where Contractno='" & SqlText(TxtContractno.Text) & "' And Item=" & mItem(j) & ""
                        '
                        With cmd
                            .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                            .ExecuteNonQuery()
                        End With
                    Next
                End If
                ' Payment lines are also deleted and then reinserted from GridViewPay, using the
                ' same focused-row stepping as the detail grid.
                sSQL = "Delete From Billpay Where RefNo='" & SqlText(TxtRefNo.Text) & "' "
                With cmd
                    .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                    .ExecuteNonQuery()
                End With
                With GridViewPay
                    .MoveFirst()
                    For i = 0 To .RowCount - 1
                        ' Payment rows with a zero amount are not saved.
                        If .GetFocusedRowCellValue("Paybymoney") <> 0 Then
                            sSQL = "INSERT INTO Billpay ( RefNo, Payby,Paypart, Accnumber, Accdays, Paybymoney )"
                            sSQL &= " Values ('" & SqlText(TxtRefNo.Text) & "',"
                            ' Only the first character of Payby is stored.
                            sSQL &= "'" & SqlText(Mid(.GetFocusedRowCellValue("Payby"), 1, 1)) & "',"
                            sSQL &= "'" & SqlText(.GetFocusedRowCellValue("Paypart")) & "',"
                            sSQL &= "'" & SqlText(.GetFocusedRowCellValue("Accnumber")) & "',"
                            sSQL &= "'" & SqlText(.GetFocusedRowCellValue("Accdays")) & "',"
                            sSQL &= "" & "" & .GetFocusedRowCellValue("Paybymoney") & ")"
                            '
                            With cmd
                                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                                .ExecuteNonQuery()
                            End With
                        End If
                        .MoveNext()
                    Next
                    .MoveFirst()
                End With
            End With
            iClosecount = 0
            ' Runs after all installments are marked, so the count sees this receipt's payments.
            ' Count always returns one row, so a contract with no unpaid installments gives 0.
            sSQL = "Select Count(*) As ChkClose From Arcarddetail Where Contractno='" & SqlText(TxtContractno.Text) & "' And Status='N' "
            With cmd
                .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                MyDataReader = .ExecuteReader
            End With
            MyDataReader.Read()
            If MyDataReader.HasRows = True Then iClosecount = MyDataReader("ChkClose")
            MyDataReader.Close()
            ' Zero unpaid installments closes the card with status 2, which blocks later edits
            ' through the check at the top.
            If iClosecount = 0 Then
                ' หากงวดหมด ให้ปิดบัตร
                sSQL = "Update Arcardhead Set Cardstatus='2' Where Contractno='" & SqlText(TxtContractno.Text) & "'"
                '
                With cmd
                    .CommandType = CommandType.Text : .CommandText = sSQL : .Connection = myModule.myConn : .Transaction = Mytran
                    .ExecuteNonQuery()
                End With
            End If
            ' The log entry is written with the same transaction before the commit, so it is kept
            ' only if the edit is kept.
            Call SaveLog("E", Mytran)
            Mytran.Commit()
            ' Clearing the form after a successful save depends on the myClearText setting.
            If myClearText = "Y" Then Call ClearText()
        Catch myerror As Exception
            ' Any failure in the block shows its message, and the whole transaction is rolled
            ' back.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myerror.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Errors from the rollback itself are swallowed, including a failure before the
            ' transaction was started, so only the first message is shown.
            Try
                Mytran.Rollback()
            Catch : End Try
            Exit Sub
        Finally
            ' The shared connection is closed on every path: after a commit, after a rollback, and
            ' after the early exit on a closed contract.
            myModule.myConn.Close()
        End Try
    End Sub

End Class
