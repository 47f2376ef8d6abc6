' Saves a tax document as a header row in Billtaxhead and one Billtaxdetail row per grid line with
' a non-zero Paymoney. For every line whose pay type is "01", it also stamps the document number
' into Arcarddetail.Refdoctax over that line's Item to Itemend range. AddData creates a new
' document and can draw its number from the Docno counter table. EditData rewrites an existing
' one: RecallData first clears the old stamps, then the header is updated and the details are
' deleted and inserted again. Both methods reopen myConn, run every statement in one ReadCommitted
' transaction, pass it to SaveLog before committing, and roll back on any exception.
Imports stimulsoft.Report
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports System.Data.OleDb
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new document from the form fields and grid rows, all in one transaction.
    ''' </summary>
    Private Sub AddData()
        ' When mCanadd is False, this returns silently without a message.
        If mCanadd = False Then
            Exit Sub
        End If

        Dim ComxCom As OleDbCommand = New OleDbCommand
        Dim StrSql As String
        Dim ComxRead As OleDbDataReader
        Dim StrCardstatus As String
        Dim PaymentTRChk As OleDbTransaction
        Dim I As Integer

        ' Both required fields are checked before the confirmation prompt, so an empty contract or
        ' document number shows a warning and returns before any connection is opened.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบกำกับภาษี โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Answering No returns with nothing written and the connection untouched.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Try
                With myConn
                    ' The connection is closed first because an open OleDbConnection throws if its
                    ' ConnectionString is changed.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' Every later command sets .Transaction to this object, because OleDb refuses to
                ' run a command that is not enlisted while the connection has a pending local
                ' transaction.
                PaymentTRChk = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                StrSql = "Select * From Arcardhead Where Contractno=?"
                With ComxCom
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = PaymentTRChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    ComxRead = .ExecuteReader
                End With
                ' Read is called before HasRows, and HasRows only reports whether the query
                ' returned rows. When the contract has no Arcardhead row, the status check is
                ' skipped and the save goes ahead.
                ComxRead.Read()
                If ComxRead.HasRows Then
                    ' Assigning the field to a String throws if Cardstatus is DBNull, which sends
                    ' control to the Catch below.
                    StrCardstatus = ComxRead("Cardstatus")
                    ' Only status values 2, 3, 5 and 7 block the save; any other value continues.
                    If StrCardstatus = "2" Or StrCardstatus = "3" Or StrCardstatus = "5" Or StrCardstatus = "7" Then
                        MessageBox.Show("เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ComxRead.Close()
                        ' Exit Sub inside the Try still runs Finally, and closing the connection
                        ' there ends the uncommitted transaction, so nothing from this attempt is
                        ' kept.
                        Exit Sub
                    End If
                End If
                ComxRead.Close()
                ' A number is drawn only when both flags are "Y"; otherwise the document number
                ' typed in TxtDocno is used unchanged.
                If myRunDoc = "Y" Then
                    If mChkrundoc = "Y" Then
                        ' Writing the counter row first takes a write lock on it, so another save
                        ' waits here until this transaction ends before it reads the counter.
                        StrSql = "Update Docno Set Billtaxdocrun=Billtaxdocrun"
                        With ComxCom
                            .CommandType = CommandType.Text
                            .CommandText = StrSql
                            .Connection = myConn
                            .Transaction = PaymentTRChk
                            .Parameters.Clear()
                            .ExecuteNonQuery()
                        End With
                        ' The counter table is read as a single row: only the first row returned
                        ' is used.
                        StrSql = "Select * From Docno"
                        With ComxCom
                            .CommandType = CommandType.Text
                            .CommandText = StrSql
                            .Connection = myConn
                            .Transaction = PaymentTRChk
                            .Parameters.Clear()
                            ComxRead = .ExecuteReader
                        End With
                        ComxRead.Read()
                        If ComxRead.HasRows Then
                            ' The new number is built from the stored prefix plus the run value
                            ' plus one. For example, Billtaxdocref "BT" with Billtaxdocrun 41
                            ' gives "BT" & RunDigit(42). It replaces TxtDocno before the inserts,
                            ' so the header and details use it.
                            TxtDocno.Text = ComxRead("Billtaxdocref") & RunDigit(ComxRead("Billtaxdocrun") + 1)
                            Dim RuNo As Integer
                            RuNo = ComxRead("Billtaxdocrun")
                            RuNo += 1
                            ' The reader must be closed before the Update, because the connection
                            ' cannot run another command while a reader is open on it.
                            ComxRead.Close()
                            ' Writes back the same incremented value used in TxtDocno, for example
                            ' 41 becoming 42.
                            StrSql = "Update Docno Set  Billtaxdocrun=" & RuNo & ""
                            With ComxCom
                                .CommandType = CommandType.Text
                                .CommandText = StrSql
                                .Connection = myConn
                                .Transaction = PaymentTRChk
                                .Parameters.Clear()
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' Closing an already closed reader does nothing. This call covers the case
                        ' where Docno returned no row and the block above was skipped.
                        ComxRead.Close()
                    End If
                End If

                ' OleDb binds "?" placeholders by position and ignores the "?" names. The twelve
                ' AddWithValue calls below must therefore follow the order of the twelve "?"
                ' marks. The date, the amounts and Billstatus are written into the text itself.
                StrSql = "INSERT INTO Billtaxhead ( Docno, Days ,Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel, "
                StrSql &= " Taxtype, Taxrate, Totalpay, Totalreduce, Reduceclose, Totalamount, Totaltrade, "
                StrSql &= " Totaltax, Totalall, Usercode, Username, Comments,Billstatus) "
                StrSql &= "  VALUES ( "
                StrSql &= "?,"
                ' The date goes into the text as a quoted literal built by CheckDate.
                StrSql &= "'" & CheckDate(TxtDays.DateTime) & "',"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "" & TxtTaxrate.Value & ","
                StrSql &= "" & TxtTotalpay.Value & ","
                StrSql &= "" & TxtTotalreduce.Value & ","
                StrSql &= "" & TxtReduceclose.Value & ","
                StrSql &= "" & TxtTotalamount.Value & ","
                StrSql &= "" & TxtTotaltrade.Value & ","
                StrSql &= "" & TxtTotaltax.Value & ","
                StrSql &= "" & TxtTotalall.Value & ","
                StrSql &= "?,"
                StrSql &= "?,"
                StrSql &= "?,"
                ' A newly added header always gets Billstatus '1'.
                StrSql &= "'1' )"
                With ComxCom
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = PaymentTRChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtDocno.Text)
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    .Parameters.AddWithValue("?", TxtIDCard.Text)
                    .Parameters.AddWithValue("?", TxtArtitle.Text)
                    .Parameters.AddWithValue("?", TxtArname.Text)
                    .Parameters.AddWithValue("?", TxtAraddr1.Text)
                    .Parameters.AddWithValue("?", TxtAraddr2.Text)
                    .Parameters.AddWithValue("?", TxtArtel.Text)
                    ' Only the first character of the selected tax type text is stored.
                    .Parameters.AddWithValue("?", Mid(ComboTaxtype.Text, 1, 1))
                    .Parameters.AddWithValue("?", TxtUsercode.Text)
                    .Parameters.AddWithValue("?", TxtUsername.Text)
                    .Parameters.AddWithValue("?", TxtComments.Text)
                    .ExecuteNonQuery()
                End With

                With Me.GridViewDetail
                    .MoveFirst()
                    For I = 0 To GridViewDetail.RowCount - 1
                        ' Lines with a Paymoney of zero are skipped. They get no detail row and
                        ' mark no Arcarddetail rows.
                        If GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then
                            StrSql = "INSERT INTO Billtaxdetail ( Docno, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                            StrSql &= " Interres_paymoney,Vat_paymoney ) Values (?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?)"
                            With ComxCom
                                .CommandType = CommandType.Text
                                .CommandText = StrSql
                                .Connection = myConn
                                .Transaction = PaymentTRChk
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", TxtDocno.Text)
                                ' Only the first two characters of the pay type are stored. The
                                ' same two characters decide the "01" marking below.
                                .Parameters.AddWithValue("?", Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemquan"))
                                ' Prefixing "" turns an empty Part cell into an empty string
                                ' instead of a null object.
                                .Parameters.AddWithValue("?", "" & GridViewDetail.GetFocusedRowCellValue("Part"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Loan_paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Interres_paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Vat_paymoney"))
                                .ExecuteNonQuery()
                            End With
                            ' For a "01" line, every Arcarddetail row of this contract with Item
                            ' between Item and Itemend inclusive gets this document number. For
                            ' example, Item 3 and Itemend 5 mark the rows with Item 3, 4 and 5.
                            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                                StrSql = "Update Arcarddetail Set Refdoctax=?"
                                StrSql = StrSql & " Where Contractno=? And "
                                StrSql = StrSql & "Item Between ? And ? "

                                With ComxCom
                                    .CommandType = CommandType.Text
                                    .CommandText = StrSql
                                    .Connection = myConn
                                    .Transaction = PaymentTRChk
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("?", TxtDocno.Text)
                                    .Parameters.AddWithValue("?", TxtContractno.Text)
                                    .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                                    .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                        .MoveNext()
                    Next
                    ' Focus is returned to the first grid row after the walk.
                    .MoveFirst()
                End With
                ' SaveLog receives the open transaction and runs before Commit, with "A" here and
                ' "E" in EditData.
                SaveLog("A", PaymentTRChk)

                PaymentTRChk.Commit()
                ' The flag is reset only after a successful commit, so saving the same entry again
                ' does not draw a second number.
                mChkrundoc = "N"
                ' The form is cleared only when myClearText is "Y"; otherwise the saved values
                ' stay on screen.
                If myClearText = "Y" Then
                    Call ClearText()
                End If

            Catch ex As Exception
                ' Any failure in the steps above, including SQL errors and conversion errors from
                ' cell values, is shown here and then rolled back.
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try

                    ' Rollback has its own Try because it can throw too, for example when the
                    ' failure came before BeginTransaction and PaymentTRChk is Nothing. That
                    ' second error is swallowed so that only the first message is shown.
                    PaymentTRChk.Rollback()
                Catch

                End Try
            Finally
                ' Finally closes the connection on every path, including the early Exit Sub after
                ' the status check.
                myConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the document identified by TxtDocno. Unlike AddData, it has no card status check
    ''' and draws no number, so the document number must already exist.
    ''' </summary>
    Private Sub EditData()
        ' When mCanedit is False, this returns silently.
        If mCanedit = False Then
            Exit Sub
        End If

        Dim ComxCom As OleDbCommand = New OleDbCommand
        Dim StrSql As String
        Dim PaymentTRChk As OleDbTransaction
        Dim I As Integer
        ' The same required-field checks as AddData run before the confirmation prompt.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบกำกับภาษี โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else


            Try
                With myConn
                    ' The connection is reopened fresh for the same ConnectionString reason as in
                    ' AddData.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                PaymentTRChk = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                ' This must run before the Delete below. RecallData finds the old marks through
                ' View_billtax, which has nothing to read once the detail rows are gone.
                ' The old marks belong to the contract stored on the head before this edit.
                Dim OldContractno As String = TxtContractno.Text
                ' When no header row has this Docno, OldContractno keeps the contract typed on the
                ' form. Appending "" turns a null stored contract into an empty string.
                StrSql = "Select Contractno From Billtaxhead Where Docno=? "
                With ComxCom
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = PaymentTRChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtDocno.Text)
                    Dim ComxRead As OleDbDataReader = .ExecuteReader
                    If ComxRead.Read() Then OldContractno = ComxRead("Contractno") & ""
                    ComxRead.Close()
                End With
                ' RecallData runs on the same open connection and transaction, so a rollback also
                ' restores the stamps it clears.
                RecallData(myConn, PaymentTRChk, OldContractno, TxtDocno.Text)

                ' The update can change the header's contract. Billstatus is not touched, so an
                ' edited document keeps its existing status. There are eleven "?" marks in SET
                ' plus one in WHERE, matching the twelve parameters below in order.
                StrSql = "Update  Billtaxhead Set "
                StrSql &= "Days='" & CheckDate(TxtDays.DateTime) & "',"
                StrSql &= "Contractno=?,"
                StrSql &= "IDCard=?,"
                StrSql &= "Artitle=?,"
                StrSql &= "Arname=?,"
                StrSql &= "Araddr1=?,"
                StrSql &= "Araddr2=?,"
                StrSql &= "Artel=?,"
                StrSql &= "Taxtype=?,"
                StrSql &= "Taxrate=" & TxtTaxrate.Value & ","
                StrSql &= "Totalpay=" & TxtTotalpay.Value & ","
                StrSql &= "Totalreduce=" & TxtTotalreduce.Value & ","
                StrSql &= "Reduceclose=" & TxtReduceclose.Value & ","
                StrSql &= "Totalamount=" & TxtTotalamount.Value & ","
                StrSql &= "Totaltrade=" & TxtTotaltrade.Value & ","
                StrSql &= "Totaltax=" & TxtTotaltax.Value & ","
                StrSql &= "Totalall=" & TxtTotalall.Value & ","
                StrSql &= "Usercode=?,"
                StrSql &= "Username=?,"
                StrSql &= "Comments=? "
                StrSql &= " Where Docno=? "
                With ComxCom
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = PaymentTRChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtContractno.Text)
                    .Parameters.AddWithValue("?", TxtIDCard.Text)
                    .Parameters.AddWithValue("?", TxtArtitle.Text)
                    .Parameters.AddWithValue("?", TxtArname.Text)
                    .Parameters.AddWithValue("?", TxtAraddr1.Text)
                    .Parameters.AddWithValue("?", TxtAraddr2.Text)
                    .Parameters.AddWithValue("?", TxtArtel.Text)
                    .Parameters.AddWithValue("?", Mid(ComboTaxtype.Text, 1, 1))
                    .Parameters.AddWithValue("?", TxtUsercode.Text)
                    .Parameters.AddWithValue("?", TxtUsername.Text)
                    .Parameters.AddWithValue("?", TxtComments.Text)
                    .Parameters.AddWithValue("?", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                ' All old detail lines are removed and rebuilt from the grid. Lines deleted in the
                ' grid disappear, and edited amounts replace the old ones.
                StrSql = "Delete From Billtaxdetail "
                StrSql &= "Where Docno=? "
                With ComxCom
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Connection = myConn
                    .Transaction = PaymentTRChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With
                ' The same focused-row walk and zero-Paymoney skip as in AddData.
                With Me.GridViewDetail
                    .MoveFirst()
                    For I = 0 To GridViewDetail.RowCount - 1
                        If GridViewDetail.GetFocusedRowCellValue("Paymoney") <> 0 Then
                            StrSql = "INSERT INTO Billtaxdetail ( Docno, Paytype, Item, Itemend,Itemquan,Part,Paymoney,Loan_paymoney, "
                            StrSql &= " Interres_paymoney,Vat_paymoney ) Values (?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?,"
                            StrSql &= "?)"
                            With ComxCom
                                .CommandType = CommandType.Text
                                .CommandText = StrSql
                                .Connection = myConn
                                .Transaction = PaymentTRChk
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", TxtDocno.Text)
                                .Parameters.AddWithValue("?", Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemquan"))
                                .Parameters.AddWithValue("?", "" & GridViewDetail.GetFocusedRowCellValue("Part"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Loan_paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Interres_paymoney"))
                                .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Vat_paymoney"))
                                .ExecuteNonQuery()
                            End With

                            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then
                                StrSql = "Update Arcarddetail Set Refdoctax=?"
                                StrSql = StrSql & " Where Contractno=? And "
                                StrSql = StrSql & "Item Between ? And ? "

                                With ComxCom
                                    .CommandType = CommandType.Text
                                    .CommandText = StrSql
                                    .Connection = myConn
                                    .Transaction = PaymentTRChk
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("?", TxtDocno.Text)
                                    ' Stamps are written under the contract now on the form, while
                                    ' RecallData cleared them under the contract stored before the
                                    ' edit. A contract change therefore moves the stamps from one
                                    ' contract to the other.
                                    .Parameters.AddWithValue("?", TxtContractno.Text)
                                    .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Item"))
                                    .Parameters.AddWithValue("?", GridViewDetail.GetFocusedRowCellValue("Itemend"))
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If

                        .MoveNext()
                    Next
                    .MoveFirst()
                End With
                ' The log call is made with "E" and the same transaction, before Commit.
                SaveLog("E", PaymentTRChk)

                PaymentTRChk.Commit()
                ' Unlike AddData, this path does not reset mChkrundoc after committing.
                If myClearText = "Y" Then
                    Call ClearText()
                End If

            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try

                    ' A failed Rollback is swallowed here, as in AddData.
                    PaymentTRChk.Rollback()
                Catch

                End Try
            Finally
                myConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears Refdoctax on Arcarddetail for the pay type "01" lines of one document, found through
    ''' View_billtax by contract and document number. It buffers every matching row into arrays and
    ''' closes the reader first, because the connection cannot run the updates while a reader is
    ''' still open.
    ''' </summary>
    Private Sub RecallData(ByVal myConnChk As OleDbConnection, ByVal TrChk As OleDbTransaction, ByVal ChkContractno As String, ByVal ChkRefdoctax As String)
        Dim ComxComChk As OleDbCommand = New OleDbCommand
        Dim StrSqlChk As String
        Dim ComxReadChk As OleDbDataReader
        Dim J, MaxCont As Integer

        With myConnChk
            ' The connection is opened only when it is Closed; both callers already pass it open
            ' with a transaction started on it.
            If .State = ConnectionState.Closed Then .Open()
        End With

        StrSqlChk = "Select * From View_billtax Where Contractno=? And Docno=? Order By Paytype "
        With ComxComChk
            .CommandType = CommandType.Text
            .CommandText = StrSqlChk
            .Connection = myConnChk
            .Transaction = TrChk
            .Parameters.Clear()
            .Parameters.AddWithValue("?", ChkContractno)
            .Parameters.AddWithValue("?", ChkRefdoctax)
            ComxReadChk = .ExecuteReader
        End With
        ' Arrays declared with bound 100 hold indexes 0 to 100, so at most 101 rows. A 102nd row
        ' throws IndexOutOfRangeException, which reaches the caller's Catch and rolls back.
        Dim xPaytype(100) As String
        Dim xItem(100) As Integer
        Dim xItemend(100) As String
        Dim I As Integer = 0
        ' J is reset here but is only used as the For counter below.
        J = 0
        Do While ComxReadChk.Read()
            ' Paytype is compared below to exactly "01", so the view must return the two-character
            ' code.
            xPaytype(I) = ComxReadChk("Paytype")
            xItem(I) = ComxReadChk("Item")
            xItemend(I) = ComxReadChk("Itemend")
            I += 1
        Loop
        ComxReadChk.Close()

        MaxCont = I
        ' The loop visits only the filled slots, 0 to MaxCont - 1.
        For J = 0 To MaxCont - 1
            If xPaytype(J) = "01" Then
                ' Stamps are cleared to an empty string, not NULL.
                StrSqlChk = "Update Arcarddetail Set Refdoctax='' "
                StrSqlChk = StrSqlChk & " Where Contractno=? And "
                ' The bounds go into the text as literals. For example, Item 3 with Itemend "5"
                ' gives "Item Between 3 And 5". The WHERE clause does not check the current
                ' Refdoctax, so every row in that range of the contract is cleared.
                StrSqlChk = StrSqlChk & "Item Between  " & "" & xItem(J) & " And " & "" & xItemend(J) & " "

                With ComxComChk
                    .CommandType = CommandType.Text
                    .CommandText = StrSqlChk
                    .Connection = myConnChk
                    .Transaction = TrChk
                    .Parameters.Clear()
                    ' The contract is the only bound parameter in this statement.
                    .Parameters.AddWithValue("?", ChkContractno)
                    .ExecuteNonQuery()
                End With
            End If
        Next

    End Sub

End Class
