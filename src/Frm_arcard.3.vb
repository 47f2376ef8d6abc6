Imports System.Data.OleDb

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

#Region "Data Add"

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, so it''s stays
    ''' one string. A Nothing value becomes an empty string through the &amp; "" concatenation.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Saves a new contract in one transaction, in this order: it optionally draws the next
    ''' contract number from Docno, inserts the Arcardhead row, updates the linked stock item,
    ''' inserts one Arcarddetail row per filled installment row and one Arcardsecure row per filled
    ''' guarantor row, then commits. Any exception shows a message and rolls the whole set back,
    ''' counter update included.
    ''' </summary>
    Private Sub AddData()
        Dim myReader As OleDbDataReader
        Dim mySql As String
        Dim i As Integer
        Dim MyRundigit As Integer
        Dim mystatus As String
        Dim tmpstocktype As String = ""
        Dim tmpstockremain As Decimal = 0
        Dim myTrans As OleDbTransaction
        Dim myComm As New OleDbCommand
        Dim ex As Exception

        ' Without add permission the method returns silently, with no message to the user.
        If mCanadd = False Then
            Exit Sub
        End If

        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No returns before any database work.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            With myConn

                ' The connection is closed first because ADO.NET refuses a new ConnectionString
                ' while the connection is open.
                If myConn.State = ConnectionState.Open Then myConn.Close()

                myConn.ConnectionString = myStrConn
                myConn.Open()

            End With
            ' Every command below sets .Transaction to this object, since OleDb rejects a command
            ' on a connection that has a pending local transaction unless the command is enlisted
            ' in it.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            If myRunDoc = "Y" Then

                If mChkrundoc = "Y" Then
                    ' Writing the counter row first takes a write lock on it, so another save
                    ' waits here until this transaction ends before it reads the counter.
                    mySql = "Update Docno Set Arcarddocrun=Arcarddocrun"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                    ' Only the first row returned is read. The code treats Docno as a single
                    ' counter row.
                    mySql = "Select * From Docno"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        myReader = .ExecuteReader

                    End With
                    ' When Docno is empty, HasRows is False and the typed contract number is kept.
                    myReader.Read()
                    If myReader.HasRows Then
                        ' The number is the prefix plus RunDigit of the next counter value. For
                        ' example, prefix "AR" and counter 41 give "AR" & RunDigit(42), and the
                        ' counter is then stored as 42. The textbox is changed before the commit
                        ' and is not restored if the transaction rolls back.
                        TxtContractno.Text = myReader("Arcarddocref") & RunDigit(myReader("Arcarddocrun") + 1)
                        MyRundigit = myReader("Arcarddocrun")
                        MyRundigit = MyRundigit + 1
                        ' The reader must be closed before ExecuteNonQuery, because the connection
                        ' cannot run another command while a reader is open on it.
                        myReader.Close()
                        ' This UPDATE has no WHERE clause, so it writes the counter to every Docno
                        ' row.
                        mySql = "Update Docno Set  Arcarddocrun=" & MyRundigit & ""
                        With myComm
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This covers the no-row case. Closing a reader that is already closed has no
                    ' effect.
                    myReader.Close()
                End If

            End If

            ' Text fields go through SqlText and are quoted. Combo fields store only their first
            ' character. Numbers go in unquoted as their string form, and dates go through
            ' CheckDate.
            mySql = "INSERT INTO Arcardhead ( Contractno , Days , IDCard, Artitle , Arname, Artype, Cardstatus, Stgroup, Refproduct, "
            mySql &= " Quan, Amount, Price, Down, Loan, Interestrate, Interesttype, Paymenttype,Payment, Interestcalc, Interesting, Total,Taxtype, "
            mySql &= " Taxrate, Vat, Totalall, Loan_pay, Interres_pay, Vat_pay, Pay,Payround, Payday,Paytype,Paytypedes,Personcode , "
            mySql &= "  Personname,Zonecode,Zonedes,Salecode,Saledes,Comments,Finetype,Firstpayday ) VALUES ( "
            mySql = mySql & "'" & SqlText(TxtContractno.Text) & "',"
            mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql = mySql & "'" & SqlText(TxtIDCard.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArtitle.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArname.Text) & "',"
            ' Mid(text, 1, 1) keeps only the leading code of the combo text, for example "1" from
            ' a text that starts with "1". An empty combo gives an empty string.
            mySql = mySql & "'" & Mid(ComboArtype.Text, 1, 1) & "',"
            mySql = mySql & "'" & Mid(ComboCardstatus.Text, 1, 1) & "',"
            mySql = mySql & "'" & Mid(ComboStgroup.Text, 1, 1) & "',"
            mySql = mySql & "'" & SqlText(TxtRefproduct.Text) & "',"
            ' Numeric values are not quoted, so each one must turn into a valid SQL number.
            mySql = mySql & "" & TxtQuan.Value & ","
            mySql = mySql & "" & TxtAmount.Value & ","
            mySql = mySql & "" & TxtPrice.Value & ","
            mySql = mySql & "" & TxtDown.Value & ","
            mySql = mySql & "" & TxtLoan.Value & ","
            mySql = mySql & "" & TxtInterestrate.Value & ","
            mySql = mySql & "'" & Mid(ComboInteresttype.Text, 1, 1) & "',"
            mySql = mySql & "'" & Mid(ComboPaymenttype.Text, 1, 1) & "',"
            mySql = mySql & "" & TxtPayment.Value & ","
            mySql = mySql & "" & TxtInterestcalc.Value & ","
            mySql = mySql & "" & TxtInteresting.Value & ","
            mySql = mySql & "" & TxtTotal.Value & ","
            mySql = mySql & "'" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            mySql = mySql & "" & TxtTaxrate.Value & ","
            mySql = mySql & "" & TxtVat.Value & ","
            mySql = mySql & "" & TxtTotalall.Value & ","
            mySql = mySql & "" & TxtLoan_pay.Value & ","
            mySql = mySql & "" & TxtInterres_pay.Value & ","
            mySql = mySql & "" & TxtVat_pay.Value & ","
            mySql = mySql & "" & TxtPay.Value & ","
            mySql = mySql & "" & TxtPayround.Value & ","
            mySql = mySql & "" & TxtPayday.Value & ","
            mySql = mySql & "'" & Mid(ComboPaytype.Text, 1, 1) & "',"
            mySql = mySql & "'" & SqlText(TxtPaytypedes.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersoncode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersonname.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtZonecode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtZonedes.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtSalecode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtSaledes.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtComments.Text) & "',"
            mySql = mySql & "'" & Mid(ComboFinetype.Text, 1, 1) & "',"
            mySql = mySql & "'" & CheckDate(TxtFirstpayday.DateTime) & "')"
            With myComm

                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With

            ' A stock update runs only when the product reference is non-blank after trimming. The
            ' first character of the stock group picks the table and its key column.
            If Trim(TxtRefproduct.Text).Length > 0 Then
                mySql = ""

                If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                    ' Groups 1 to 3 each mark the item as in stock ('Y'), set Arcardtype to '1'
                    ' and store the contract number in Refproduct. Only the table and key column
                    ' differ between them.
                    mySql = "Update Electronic Set Arcardtype = '1',Electronic_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    mySql &= "Where Electronic_SN = '" & SqlText(TxtRefproduct.Text) & "'"
                End If

                If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                    mySql = "Update Car Set Arcardtype = '1',Car_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    mySql &= "Where Car_machineno = '" & SqlText(TxtRefproduct.Text) & "'"
                End If

                If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                    mySql = "Update Property Set Arcardtype = '1',Property_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' "
                    mySql &= "Where PropertyID = '" & SqlText(TxtRefproduct.Text) & "'"
                End If

                ' Group 4 first reads the item's stock type and remaining quantity, and the stock
                ' type decides which update runs.
                If Mid(ComboStgroup.Text, 1, 1) = "4" Then 'สินค้าอื่นๆ
                    tmpstocktype = "" : tmpstockremain = 0.0
                    mySql = "Select * From Other Where OtherID='" & SqlText(TxtRefproduct.Text) & "'"
                    With myComm

                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        myReader = .ExecuteReader

                    End With
                    ' When no Other row matches, the stock type stays "" and neither update below
                    ' is built.
                    myReader.Read()
                    If myReader.HasRows Then

                        tmpstocktype = myReader("Stocktype")
                        tmpstockremain = myReader("Stockremain")

                    End If
                    myReader.Close()

                    If tmpstocktype = "1" Then
                        ' Type 1 is a counted stock. For example, a remaining quantity of 10 and a
                        ' contract quantity of 3 store 7, with Other_stock set to 'N'.
                        mySql = "Update Other Set Other_stock = 'N',Stockremain=" & tmpstockremain - TxtQuan.Value & " "
                        mySql &= "Where OtherID = '" & SqlText(TxtRefproduct.Text) & "'"
                    End If
                    If tmpstocktype = "2" Then
                        ' Type 2 binds the whole item to this contract, marks it 'Y' and sets the
                        ' remaining quantity to 0.
                        mySql = "Update Other Set Arcardtype = '1',Other_stock = 'Y',Refproduct='" & SqlText(TxtContractno.Text) & "' ,Stockremain=" & 0 & " "
                        mySql &= "Where OtherID = '" & SqlText(TxtRefproduct.Text) & "'"
                    End If

                End If

                With myComm

                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTrans
                    ' A stock group outside "1" to "4" leaves mySql empty, so nothing runs here.
                    If mySql.Length > 0 Then .ExecuteNonQuery()
                End With
            End If
            'Card

            GridViewCard.MoveFirst()
            ' GetFocusedRowCellValue reads only the focused row. The MoveFirst before the loop and
            ' the MoveNext at the end of each pass are what step through RowCount rows.
            For i = 0 To GridViewCard.RowCount - 1

                If GridViewCard.GetFocusedRowCellValue("Item").ToString.Length <> 0 Then

                    ' The two branches differ only in Daypay. An unpaid installment (DBNull)
                    ' leaves the Daypay column out of the INSERT. A paid one writes it through
                    ' CheckDate.
                    If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) Then
                        mySql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        mySql = mySql & " Interres_remain,Tax_remain, All_remain,Status ) Values ('" & SqlText(TxtContractno.Text) & "',"


                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        mySql = mySql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        mySql = mySql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        mySql = mySql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"

                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                        ' Only the first character of the row's Status is stored.
                        mySql = mySql & "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "')"

                    Else
                        mySql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Daypay, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        mySql = mySql & " Interres_remain,Tax_remain, All_remain,Status ) Values ('" & SqlText(TxtContractno.Text) & "',"

                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Item") & ","
                        mySql = mySql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        mySql = mySql & "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        mySql = mySql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("RefNo")) & "',"
                        mySql = mySql & "'" & SqlText(GridViewCard.GetFocusedRowCellValue("Refdoctax")) & "',"
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                        mySql = mySql & "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                        mySql = mySql & "'" & Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1) & "')"

                    End If

                    With myComm

                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With

                End If

                GridViewCard.MoveNext()

            Next
            ' Focus is put back on the first row so the grid shows the top of the schedule after
            ' saving.
            GridViewCard.MoveFirst()

            '---------------------------------
            'Secure
            GridViewSecure.MoveFirst()

            For i = 0 To GridViewSecure.RowCount - 1


                ' A guarantor row is written only when its SecuID differs from "". Rows are still
                ' stepped through by MoveNext either way.
                If GridViewSecure.GetFocusedRowCellValue("SecuID") <> "" Then


                    mySql = "INSERT INTO Arcardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    mySql = mySql & " Values ('" & SqlText(TxtContractno.Text) & "',"

                    mySql = mySql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("SecuID")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secutitle")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Secuname")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewSecure.GetFocusedRowCellValue("Relations")) & "')"


                    With myComm

                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With

                End If

                GridViewSecure.MoveNext()

            Next
            ' This returns focus to the first guarantor row after the loop.
            GridViewSecure.MoveFirst()

            '-----------------------------------------------------------------------------
            SaveLog("A", myTrans)
            ' The commit comes only after SaveLog, which is handed the same transaction, has
            ' returned. An earlier exception skips it, and the catch then rolls back.
            myTrans.Commit()
            ' After a commit, another call to AddData won't draw a new number unless mChkrundoc is
            ' set to "Y" again.
            mChkrundoc = "N"
            '-----------------------------------------------------------------------------
            If myClearText = "Y" Then ClearText()

        Catch ex
            ' The rollback has its own Try because it can fail too. For example, if myConn.Open
            ' throws, myTrans is still Nothing, and that error is swallowed so the first message
            ' is the only one shown.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try

                myTrans.Rollback()

            Catch

            End Try
        Finally
            ' This runs on both success and failure, so the connection is closed after every save
            ' attempt. On success it runs after ClearText.
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
