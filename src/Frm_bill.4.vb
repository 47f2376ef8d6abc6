' Saves a receipt for one contract in a single OleDb transaction on the shared myConn. After the
' form checks, it refuses contracts in certain closed statuses and can draw the next reference and
' receipt numbers from the Docno counters. It then writes the Billhead row, one Billdetail row per
' nonzero detail line (with matching Arcarddetail or Servicedetail updates), spreads any deposit
' over open Depositdetail rows, and writes one Billpay row per nonzero payment line. Last, it
' marks Arcardhead once no Status 'N' detail rows remain. Every write runs under myTrans, so a
' failure rolls all of them back. Grid rows are read through the focused row, so each loop steps
' focus down from the first row.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports NorsaTor.myModule
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AddData takes all its input from the form's controls and grids, not from parameters. The
    ''' order of steps matters because later steps reuse TxtRefNo and TxtDocno, which the numbering
    ''' step may overwrite.
    ''' </summary>
    Private Sub AddData()
        '------------------------------------------------------------------------------
        'Processing
        '1.ตรวจสอบเงื่อนไขเพื่อป้องกัน Error
        '2.เพิ่มข้อมูลลง Table Billhead
        '3.เพิ่มข้อมูลลง Billdetail
        '4.เพิ่มข้อมูลลง Table Depositref
        '5.เพิ่มข้อมูลลง Table Billpay
        '6.ตรวจสอบการชำระปิด Update Arcardhead
        '-----------------------------------------------------------------------------

        If mCanadd = False Then
            ' Returns with no message when mCanadd is False, before any control is checked or the
            ' database is touched.
            Exit Sub
        End If

        ' One command object is reused for every statement, so each step sets CommandText,
        ' Connection and Transaction again before it runs.
        Dim myCmd As New OleDbCommand
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer = 0

        ' Stays Nothing until BeginTransaction succeeds, and the Catch block relies on its nested
        ' Try to absorb the error if Rollback is reached before that.
        Dim myTrans As OleDbTransaction = Nothing
        Dim Sql As String
        Dim myDr As OleDbDataReader
        Dim mStatus As String
        Dim mOldnum As Integer

        'ตรวจสอบเงื่อนไขเพื่อป้องกัน Error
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

        ' Answering No leaves everything unchanged, because no connection has been opened yet.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            ' Cnn is only a second reference to the shared myConn. Closing it and reopening with
            ' myStrConn gives each save a freshly opened connection, and setting Cnn to Nothing
            ' drops the local reference without closing myConn.
            Dim Cnn As OleDbConnection = myConn
            If Cnn.State = ConnectionState.Open Then Cnn.Close()
            Cnn.ConnectionString = myStrConn
            Cnn.Open()
            Cnn = Nothing


            ' From here on every command is bound to myTrans, since OleDb refuses a command
            ' without the transaction on a connection that has one pending.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The contract row is read only to check its status. If the contract is missing from
            ' Arcardhead, the check is skipped and the save continues.
            Sql = "Select * From Arcardhead Where Contractno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                myDr = .ExecuteReader
            End With

            ' Read is called before HasRows, and HasRows reports whether the query returned any
            ' row at all, so fields are read only when a row exists.
            myDr.Read()
            If myDr.HasRows Then
                mStatus = myDr("Cardstatus")
                ' Status 2, 3, 5 or 7 stops the save with a warning. The Exit Sub leaves through
                ' Finally, and closing myConn there rolls back the still-open transaction.
                If mStatus = "2" Or mStatus = "3" Or mStatus = "5" Or mStatus = "7" Then
                    MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myDr.Close()
                    Exit Sub
                End If
            End If
            myDr.Close()

            'Run Docno 
            If myRunDoc = "Y" Then

                If mChkrundoc = "Y" Then
                    ' Writing the counter row first takes a write lock on it, so another save
                    ' waits here until this transaction ends before it reads the counter.
                    Sql = "Update Docno Set Refnodocrun=Refnodocrun"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .ExecuteNonQuery()
                    End With
                    ' Reads the counter only after the lock is held, so the value read and the
                    ' value written back stay within this transaction. Only the first row returned
                    ' is used.
                    Sql = "Select * From Docno"
                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        myDr = .ExecuteReader
                    End With

                    myDr.Read()
                    If myDr.HasRows Then
                        ' The reference number is the Refnodocref prefix followed by RunDigit of
                        ' the next counter value. For example, a stored Refnodocrun of 41 yields
                        ' the prefix plus RunDigit(42), and 42 is written back below.
                        TxtRefNo.Text = myDr("Refnodocref") & RunDigit(myDr("Refnodocrun") + 1)
                        mOldnum = myDr("Refnodocrun")
                        mOldnum += 1
                        ' The reader is closed before the Update, because the connection cannot
                        ' run another command while a data reader is open on it.
                        myDr.Close()
                        ' The new counter value is built into the SQL text as an integer, and the
                        ' statement has no Where clause, so it applies to every Docno row.
                        Sql = "Update Docno Set  Refnodocrun=" & mOldnum & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This Close also covers the case where Docno returned no row, so the Close
                    ' inside the If was never reached.
                    myDr.Close()

                    ' The receipt number is drawn only when mChkruntemp is also "Y". It is nested
                    ' inside the reference numbering, so it never runs without it.
                    If mChkruntemp = "Y" Then
                        Sql = "Select * From Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            myDr = .ExecuteReader
                        End With

                        myDr.Read()
                        If myDr.HasRows Then
                            ' The first character of ComboArtype picks the counter. "N" advances
                            ' Billtempdocrun under the Billtempdocref prefix; any other value
                            ' advances Billrecvdocrun under Billrecvdocref. Either counter moves
                            ' by exactly one.
                            If Mid(ComboArtype.Text, 1, 1) = "N" Then
                                TxtDocno.Text = myDr("Billtempdocref") & RunDigit(myDr("Billtempdocrun") + 1)
                                mOldnum = myDr("Billtempdocrun")
                                mOldnum += 1
                                myDr.Close()
                                Sql = "Update Docno Set  Billtempdocrun=" & mOldnum & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTrans
                                    .ExecuteNonQuery()
                                End With
                            Else
                                TxtDocno.Text = myDr("Billrecvdocref") & RunDigit(myDr("Billrecvdocrun") + 1)
                                mOldnum = myDr("Billrecvdocrun")
                                mOldnum += 1
                                myDr.Close()
                                Sql = "Update Docno Set  Billrecvdocrun=" & mOldnum & " "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = Sql
                                    .Connection = myConn
                                    .Transaction = myTrans
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                        myDr.Close()
                    End If

                End If

            End If

            ' OleDb placeholders are positional, so the AddWithValue calls below must follow the
            ' column list exactly. The 25 question marks fill the first 25 columns, and Billstatus
            ' is written as the literal '1'.
            Sql = "INSERT INTO Billhead ( RefNo, Days ,Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel, "
            Sql = Sql + " Taxtype, Taxrate, Artype, Docno, Totalpay, Totalreduce, Reduceclose, Totalamount, Totaltrade, "
            Sql = Sql + " Totaltax, Totalall, Depositmoney, Realpay, Usercode, Username, Comments,Billstatus) "
            Sql = Sql + "  VALUES ( "
            Sql = Sql + "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
            Sql = Sql + "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
            Sql = Sql + "?, ?, ?, ?, ?, "
            Sql = Sql + "'1')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtRefNo.Text)
                ' The date is passed through CheckDate, as in the Arcarddetail update below, so
                ' the bill and the marked installments get the same converted date.
                .Parameters.AddWithValue("?", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .Parameters.AddWithValue("?", TxtIDCard.Text)
                .Parameters.AddWithValue("?", TxtArtitle.Text)
                .Parameters.AddWithValue("?", TxtArname.Text)
                .Parameters.AddWithValue("?", TxtAraddr1.Text)
                .Parameters.AddWithValue("?", TxtAraddr2.Text)
                .Parameters.AddWithValue("?", TxtArtel.Text)
                ' Only the first character of the tax type and receivable type combos is stored,
                ' so their texts must begin with their code.
                .Parameters.AddWithValue("?", Mid(ComboTaxtype.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtTaxrate.Value)
                .Parameters.AddWithValue("?", Mid(ComboArtype.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Parameters.AddWithValue("?", TxtTotalpay.Value)
                .Parameters.AddWithValue("?", TxtTotalreduce.Value)
                .Parameters.AddWithValue("?", TxtReduceclose.Value)
                .Parameters.AddWithValue("?", TxtTotalamount.Value)
                .Parameters.AddWithValue("?", TxtTotaltrade.Value)
                .Parameters.AddWithValue("?", TxtTotaltax.Value)
                .Parameters.AddWithValue("?", TxtTotalall.Value)
                .Parameters.AddWithValue("?", TxtDepositmoney.Value)
                .Parameters.AddWithValue("?", TxtRealpay.Value)
                .Parameters.AddWithValue("?", TxtUsercode.Text)
                .Parameters.AddWithValue("?", TxtUsername.Text)
                .Parameters.AddWithValue("?", TxtComments.Text)
                .ExecuteNonQuery()
            End With

            '----------------------------------------------------------------------
            'เพิ่มข้อมูลลง Table Billdetail
            '-----------------------------------------------------------------------

            GridViewDetail.MoveFirst()
            ' The loop counts RowCount rows but reads values from the focused row. It depends on
            ' MoveFirst before it and MoveNext at its end keeping focus in step with i; dropping
            ' either call would repeat rows or skip them.
            For i = 0 To GridViewDetail.RowCount - 1
                ' A line with a Paymoney of zero writes nothing: no Billdetail row and no
                ' Arcarddetail or Servicedetail update.
                If GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then

                    Sql = "INSERT INTO Billdetail ( RefNo, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                    Sql = Sql + " Interres_paymoney,Vat_paymoney ) Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtRefNo.Text)
                        ' Paytype is cut to its first two characters, the same code tested below
                        ' against "01" and "10".
                        .Parameters.AddWithValue("?", Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemquan"))
                        ' Appending an empty string turns an empty cell into an empty text value
                        ' before it is sent.
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Part") & "")
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Paymoney"))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Loan_paymoney"))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Interres_paymoney"))
                        .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Vat_paymoney"))
                        .ExecuteNonQuery()
                    End With


                    ' For Paytype "01", every Arcarddetail row of the contract with Item from Item
                    ' to Itemend inclusive is marked Status 'Y' with this RefNo and the bill date.
                    ' For example, Item 3 and Itemend 5 mark installments 3, 4 and 5.
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                        Sql = "Update Arcarddetail Set Status='Y',RefNo=?,Daypay=?"
                        Sql = Sql + " Where Contractno=? And "
                        Sql = Sql + "Item Between ? And ? "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", TxtRefNo.Text)
                            .Parameters.AddWithValue("?", CheckDate(TxtDays.DateTime))
                            .Parameters.AddWithValue("?", TxtContractno.Text)
                            .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                            .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                            .ExecuteNonQuery()
                        End With

                        ' The same item range is read back inside the transaction so that each
                        ' marked row gets its own day count.
                        Sql = "Select * From Arcarddetail Where Contractno=? And "
                        Sql = Sql + "Item Between ? And ? "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", TxtContractno.Text)
                            .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                            .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                            myDr = .ExecuteReader
                        End With
                        ' Arrays declared with upper bound 100 have 101 slots, indexes 0 to 100.
                        ' They buffer the rows so the reader can be closed before the per-item
                        ' updates run.
                        Dim mPayDate(100) As Date
                        Dim mItem(100) As Integer
                        Dim mDay As Decimal = 0
                        k = 0
                        j = 0
                        Do While myDr.Read
                            mPayDate(j) = myDr("Dateline")
                            mItem(j) = myDr("Item")
                            j += 1
                        Loop
                        myDr.Close()

                        For k = 0 To j - 1
                            Dim mDate As Date = mPayDate(k)
                            ' Totalday is the number of days from the row's Dateline to the bill
                            ' date, minus myDayadj. For example, a Dateline on the 1st, a bill on
                            ' the 11th and a myDayadj of 3 give 10 - 3 = 7; a bill dated before
                            ' the Dateline gives a negative value.
                            mDay = DateDiff("d", mDate, TxtDays.DateTime) - myDayadj
                            Sql = "Update Arcarddetail Set Totalday=?"
                            Sql = Sql + " Where Contractno=? And Item=?"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Sql
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", mDay)
                                .Parameters.AddWithValue("?", TxtContractno.Text)
                                .Parameters.AddWithValue("?", mItem(k))
                                .ExecuteNonQuery()
                            End With
                        Next
                    End If

                    'ปรับปรุงสถานะ Table Servicedetail 
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                        ' For Paytype "10" the update is not limited by item. Every Servicedetail
                        ' row under any Servicehead of this contract is marked Status 'Y' with
                        ' this RefNo.
                        Sql = "Update Servicedetail Set Status='Y',RefNo=?"
                        Sql = Sql + " Where Docno in (Select Docno From Servicehead Where Contractno=?)"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", TxtRefNo.Text)
                            .Parameters.AddWithValue("?", TxtContractno.Text)
                            .ExecuteNonQuery()
                        End With
                    End If

                End If

                GridViewDetail.MoveNext()
            Next
            ' Focus goes back to the first detail row after the loop.
            GridViewDetail.MoveFirst()


            '--------------------------------------------------------------------------------
            ' เพิ่มข้อมูลลง Table Depositref
            '--------------------------------------------------------------------------------

            If TxtDepositmoney.Value > 0 Then
                Sql = "Select * From Depositdetail  Where Contractno=? And Status='N' Order By Days"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Transaction = myTrans
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    myDr = .ExecuteReader
                End With
                ' mDepositmoney holds the amount still to be placed. The row data is buffered in
                ' parallel arrays so the reader can be closed before the inserts and updates.
                Dim mDepositmoney As Decimal = TxtDepositmoney.Value
                Dim mItem(100) As Integer
                Dim mContractno(100) As String
                Dim mRemain(100) As Decimal
                Dim mCutdeposit(100) As Decimal
                Dim mStatuss(100) As String
                k = 0
                j = 0
                Do While myDr.Read
                    mItem(j) = myDr("Item")
                    mContractno(j) = myDr("Contractno")
                    mRemain(j) = myDr("Depositremain")
                    mCutdeposit(j) = 0
                    mStatuss(j) = "N"
                    j += 1
                Loop
                myDr.Close()
                ' Each row takes the smaller of its remaining deposit and the amount still to
                ' place, until nothing is left. For example, 1500 against remains of 1000, 800 and
                ' 300 cuts 1000, then 500, and leaves the third row with mStatuss "N".
                For k = 0 To j - 1
                    If mDepositmoney > 0 Then
                        If mRemain(k) >= mDepositmoney Then
                            mCutdeposit(k) = mDepositmoney
                        Else
                            mCutdeposit(k) = mRemain(k)
                        End If
                        mStatuss(k) = "Y"
                        mDepositmoney -= mCutdeposit(k)
                    End If
                Next
                ' Only rows reached while some amount remained get a Depositref row, linking the
                ' contract item to this RefNo with the amount taken from it.
                For k = 0 To j - 1
                    If mStatuss(k) = "Y" Then
                        Sql = "Insert into Depositref(Contractno,Item,Refno,Itemcut) "
                        Sql = Sql + "Values(?, ?, ?, ?)"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", mContractno(k))
                            .Parameters.AddWithValue("?", mItem(k))
                            .Parameters.AddWithValue("?", TxtRefNo.Text)
                            .Parameters.AddWithValue("?", mCutdeposit(k))
                            .ExecuteNonQuery()
                        End With
                    End If
                Next


                ' Totals are then recomputed for every buffered row, including rows that took
                ' nothing. The new Cutdeposit is the stored Cutdeposit plus the sum of this
                ' RefNo's Depositref cuts for the item, and Depositremain is Deposit minus that
                ' total.
                For k = 0 To j - 1
                    Dim mItemcut As Decimal = 0
                    Dim mTotalcut As Decimal = 0
                    Dim mDeposit As Decimal = 0
                    Dim mDepositremain As Decimal = 0

                    'Cut OK รอ
                    Sql = "Select Sum(Itemcut) As mItemcuts From Depositref Where RefNo=? And Item=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtRefNo.Text)
                        .Parameters.AddWithValue("?", mItem(k))
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If myDr.HasRows Then
                        ' An item with no Depositref cut for this RefNo sums to DBNull, so
                        ' mItemcut stays 0 and its Cutdeposit is written back unchanged.
                        If Not IsDBNull(myDr("mItemcuts")) Then mItemcut = myDr("mItemcuts")
                    End If
                    myDr.Close()

                    Sql = "Select Cutdeposit,Deposit From Depositdetail Where Contractno=? And Item=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtContractno.Text)
                        .Parameters.AddWithValue("?", mItem(k))
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If myDr.HasRows Then
                        If Not IsDBNull(myDr("Cutdeposit")) Then mTotalcut = myDr("Cutdeposit")
                        If Not IsDBNull(myDr("Deposit")) Then mDeposit = myDr("Deposit")
                    End If
                    myDr.Close()

                    mTotalcut = mTotalcut + mItemcut
                    mDepositremain = mDeposit - mTotalcut

                    ' A remainder of zero or less sets Status 'Y', and anything else sets 'N'. For
                    ' example, Deposit 1000 with a prior Cutdeposit of 200 and a new cut of 800
                    ' gives 1000 - 1000 = 0, so Status becomes 'Y'.
                    If mDepositremain <= 0 Then
                        mStatus = "Y"
                    Else
                        mStatus = "N"
                    End If
                    Sql = "Update Depositdetail Set Cutdeposit=?,Depositremain=?,Status=?"
                    Sql = Sql + " Where Contractno=? And Item=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", mTotalcut)
                        .Parameters.AddWithValue("?", mDepositremain)
                        .Parameters.AddWithValue("?", mStatus)
                        .Parameters.AddWithValue("?", TxtContractno.Text)
                        .Parameters.AddWithValue("?", mItem(k))
                        .ExecuteNonQuery()
                    End With

                Next
            End If

            '-------------------------------------------------------------------------------------------------
            ' เพิ่มข้อมูลลง Table Billpay
            '-------------------------------------------------------------------------------------------------
            GridViewPay.MoveFirst()
            ' Payment lines follow the same focused-row pattern as the detail grid, and a line
            ' with a Paybymoney of zero is skipped.
            For i = 0 To GridViewPay.RowCount - 1
                If GridViewPay.GetFocusedRowCellValue("Paybymoney") <> 0 Then
                    Sql = "INSERT INTO Billpay ( RefNo, Payby,Paypart, Accnumber, Accdays, Paybymoney )"
                    Sql = Sql + " Values (?, ?, ?, ?, ?, ?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtRefNo.Text)
                        ' Only the first character of Payby is stored, while the other text
                        ' columns go through the empty-string conversion.
                        .Parameters.AddWithValue("?", Mid(GridViewPay.GetFocusedRowCellValue("Payby"), 1, 1))
                        .Parameters.AddWithValue("?", GridViewPay.GetFocusedRowCellValue("Paypart") & "")
                        .Parameters.AddWithValue("?", GridViewPay.GetFocusedRowCellValue("Accnumber") & "")
                        .Parameters.AddWithValue("?", GridViewPay.GetFocusedRowCellValue("Accdays") & "")
                        .Parameters.AddWithValue("?", GridViewPay.GetFocusedRowCellValue("Paybymoney"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPay.MoveNext()
            Next
            GridViewPay.MoveFirst()


            'เพิ่มตรวจสอบการปิดชำระ ยังไม่ได้ชำระจะต้อง >0 เท่านั้น --------------------------------------
            '--------------------------------------------------------------------------------

            Dim ChkClose As Integer = 0
            ' The count includes this bill's own Arcarddetail updates, because they are visible
            ' inside the same transaction.
            Sql = "Select Count(*) As ChkClose From Arcarddetail Where Contractno=? And Status='N' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then ChkClose = myDr("ChkClose")
            myDr.Close()

            ' When no Status 'N' row remains, Cardstatus becomes '2', which is one of the statuses
            ' the check at the start refuses on later saves.
            If ChkClose = 0 Then
                Sql = "Update Arcardhead Set Cardstatus='2' Where Contractno=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Sql
                    .Connection = myConn
                    .Transaction = myTrans
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    .ExecuteNonQuery()
                End With
            End If

            ' SaveLog receives the open transaction and runs before Commit, while all of this
            ' bill's writes are still uncommitted.
            SaveLog("A", myTrans)

            ' mChkrundoc is reset only after a successful commit. Later saves from this form then
            ' skip numbering until it is set to "Y" again, and a failed save leaves it set.
            myTrans.Commit()
            mChkrundoc = "N"

            ' The form is cleared only after the commit and only when myClearText is "Y".
            ' Otherwise the saved values, including any generated numbers, stay on screen.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' Any error in the Try block shows its message and then rolls back. The nested Try
            ' swallows a second error, such as Rollback on a transaction that was never begun.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try, including the early Exit Sub for a closed contract,
            ' so myConn is closed whenever AddData returns.
            myConn.Close()
        End Try

    End Sub

End Class
