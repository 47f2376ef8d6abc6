' EditData saves edits to an existing contract card inside one OleDb transaction on myConn. It
' reads the stored Arcardhead row to release the stock item previously linked to the contract,
' rewrites Arcardhead from the form controls, and links the newly entered item. It then replaces
' the contract's Arcarddetail rows with the non-blank rows of GridViewCard and its Arcardsecure
' rows with those of GridViewSecure. SaveLog runs on the same transaction before the commit, so
' the log entry and the data changes commit or roll back together. An exception shows a message
' and rolls back, and Finally closes the connection.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form


    Private Sub EditData()
        ' The method returns at once without a message when mCanedit is False, so no database work
        ' is done for a user without edit rights.
        If mCanedit = False Then Exit Sub
        'ตรวจสอบเลขบัตร
        Dim cmd As New OleDbCommand
        Dim strsql As String = ""
        Dim trans As OleDbTransaction = Nothing
        Dim dr As OleDbDataReader
        ' An empty contract number stops the edit before any connection is opened, because every
        ' statement below selects its rows by Contractno.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtContractno.Focus() : Exit Sub
        End If

        ' Answering No ends the method before the connection is touched, so nothing is written.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            ' The connection is closed first because ConnectionString cannot be changed while an
            ' OleDb connection is open; it is then reopened with myStrConn so the transaction
            ' starts on a fresh connection.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below sets Transaction to this object, which OleDb requires for
            ' commands on a connection with a pending transaction.
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The code is the first character of the combo text, so a status such as "7..." gives
            ' "7". For that status the product reference is blanked, so Arcardhead stores an empty
            ' Refproduct and the linking block further down is skipped.
            If Mid(ComboCardstatus.Text, 1, 1) = "7" Then
                TxtRefproduct.Text = ""
            End If

            ' These hold the values stored before the edit. They stay 0 or empty when no
            ' Arcardhead row matches, and then the release step is skipped.
            Dim Qtyoriginal As Decimal = 0
            Dim Stgrouporiginal As String = ""
            Dim Refproductoriginal As String = ""

            'Checkสินค้า
            strsql = "Select * From Arcardhead Where Contractno=?"
            ' OleDb binds "?" placeholders by position, not by the parameter name, so the order of
            ' AddWithValue calls must match the order of "?" in the SQL text.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = trans
                dr = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows decides whether its values are copied.
            dr.Read()
            If dr.HasRows Then
                Qtyoriginal = dr.Item("Quan")
                Stgrouporiginal = dr.Item("Stgroup")
                Refproductoriginal = dr.Item("Refproduct")
            End If
            dr.Close()


            ' The release step runs only when the stored row had a product group. Group codes "1"
            ' to "4" choose the Electronic, Car, Property or Other table, and each clears the
            ' item's Arcardtype and Refproduct and sets its stock flag to 'N'.
            If Trim(Stgrouporiginal).Length > 0 Then

                If Stgrouporiginal = "1" Then
                    strsql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    strsql &= "Where Electronic_SN = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)
                End If

                If Stgrouporiginal = "2" Then
                    strsql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    strsql &= "Where Car_machineno = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)
                End If

                If Stgrouporiginal = "3" Then
                    strsql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    strsql &= "Where PropertyID = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)

                End If

                ' Group "4" items carry their own stock count, so the Other row is read first to
                ' learn its Stocktype and current Stockremain.
                If Stgrouporiginal = "4" Then
                    Dim Stocktype As String = ""
                    Dim Stockremain As Decimal = 0
                    strsql = "Select * From Other Where OtherID=?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = trans
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        Stocktype = dr.Item("Stocktype")
                        Stockremain = dr.Item("Stockremain")
                    End If
                    dr.Close()

                    ' For Stocktype "1" the old contract quantity is returned to stock, e.g.
                    ' Stockremain 10 with Qtyoriginal 3 writes Stockremain=13. The number is
                    ' written into the SQL text, not passed as a parameter.
                    If Stocktype = "1" Then 'จำนวน
                        strsql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='',Stockremain=" & Stockremain + Qtyoriginal & " "
                        strsql &= "Where OtherID = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)
                    End If

                    ' For Stocktype "2" the item counts as a single unit, so releasing it sets
                    ' Stockremain back to 1 whatever the stored value was.
                    If Stocktype = "2" Then 'ต่อหน่วย
                        strsql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='', Stockremain= " & 1 & " "
                        strsql &= "Where OtherID = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Refproduct", Refproductoriginal)
                    End If
                End If

                ' Runs whichever release statement the group branches built, with the parameter
                ' list that branch filled.
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql
                    .Connection = myConn
                    .Transaction = trans
                    .ExecuteNonQuery()
                End With

            End If

            ' Text and code fields go through "?" parameters. Numeric control values are
            ' concatenated as text, and the two dates are placed in quotes using the result of
            ' CheckDate.
            strsql = "Update  Arcardhead Set "
            strsql &= "Days='" & CheckDate(TxtDays.DateTime) & "',"
            strsql &= "IDCard=?,"
            strsql &= "Artitle=?,"
            strsql &= "Arname=?,"
            strsql &= "Artype=?,"
            strsql &= "Cardstatus=?,"
            strsql &= "Stgroup=?,"
            strsql &= "Refproduct=?,"
            strsql &= "Quan=" & TxtQuan.Value & ","
            strsql &= "Amount=" & TxtAmount.Value & ","
            strsql &= "Price=" & TxtPrice.Value & ","
            strsql &= "Down=" & TxtDown.Value & ","
            strsql &= "Loan=" & TxtLoan.Value & ","
            strsql &= "Interestrate=" & TxtInterestrate.Value & ","
            strsql &= "Interesttype=?,"
            strsql &= "Paymenttype=?,"
            strsql &= "Payment=" & TxtPayment.Value & ","
            strsql &= "Interestcalc=" & TxtInterestcalc.Value & ","
            strsql &= "Interesting=" & TxtInteresting.Value & ","
            strsql &= "Total=" & TxtTotal.Value & ","
            strsql &= "Taxtype=?,"
            strsql &= "Taxrate=" & TxtTaxrate.Value & ","
            strsql &= "Vat=" & TxtVat.Value & ","
            strsql &= "Totalall=" & TxtTotalall.Value & ","
            strsql &= "Loan_pay=" & TxtLoan_pay.Value & ","
            strsql &= "Interres_pay=" & TxtInterres_pay.Value & ","
            strsql &= "Vat_pay=" & TxtVat_pay.Value & ","
            strsql &= "Pay=" & TxtPay.Value & ","
            strsql &= "Payround=" & TxtPayround.Value & ","
            strsql &= "Payday=" & TxtPayday.Value & ","
            strsql &= "Paytype=?,"
            strsql &= "Paytypedes=?,"
            strsql &= "Personcode=?,"
            strsql &= "Personname=?,"
            strsql &= "Zonecode=?,"
            strsql &= "Zonedes=?,"
            strsql &= "Salecode=?,"
            strsql &= "Saledes=?,"
            strsql &= "Comments=?,"
            strsql &= "Finetype=?,"
            strsql &= "Firstpayday='" & CheckDate(TxtFirstpayday.DateTime) & "' "
            strsql &= " Where Contractno=? "
            ' The 21 parameters follow the 21 placeholders in order: the twenty SET fields from
            ' IDCard to Finetype, then Contractno for the WHERE clause. Adding, removing or
            ' reordering a column means changing both lists the same way.
            With cmd.Parameters
                .Clear()
                .AddWithValue("@IDCard", TxtIDCard.Text)
                .AddWithValue("@Artitle", TxtArtitle.Text)
                .AddWithValue("@Arname", TxtArname.Text)
                .AddWithValue("@Artype", Mid(ComboArtype.Text, 1, 1))
                .AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                .AddWithValue("@Stgroup", Mid(ComboStgroup.Text, 1, 1))
                .AddWithValue("@Refproduct", TxtRefproduct.Text)
                .AddWithValue("@Interesttype", Mid(ComboInteresttype.Text, 1, 1))
                .AddWithValue("@Paymenttype", Mid(ComboPaymenttype.Text, 1, 1))
                .AddWithValue("@Taxtype", Mid(ComboTaxtype.Text, 1, 1))
                .AddWithValue("@Paytype", Mid(ComboPaytype.Text, 1, 1))
                .AddWithValue("@Paytypedes", TxtPaytypedes.Text)
                .AddWithValue("@Personcode", TxtPersoncode.Text)
                .AddWithValue("@Personname", TxtPersonname.Text)
                .AddWithValue("@Zonecode", TxtZonecode.Text)
                .AddWithValue("@Zonedes", TxtZonedes.Text)
                .AddWithValue("@Salecode", TxtSalecode.Text)
                .AddWithValue("@Saledes", TxtSaledes.Text)
                .AddWithValue("@Comments", TxtComments.Text)
                .AddWithValue("@Finetype", Mid(ComboFinetype.Text, 1, 1))
                .AddWithValue("@Contractno", TxtContractno.Text)
            End With
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = trans
                .ExecuteNonQuery()
            End With

            ' The new item is linked only when a product reference remains; it was blanked above
            ' for status "7".
            If Trim(TxtRefproduct.Text).Length > 0 Then
                ' Resetting strsql to empty lets the Length check before ExecuteNonQuery skip
                ' execution when the group code is not "1" to "4".
                strsql = ""

                If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                    strsql = "Update Electronic Set Arcardtype = '1',Electronic_stock = 'Y',Refproduct=? "
                    strsql &= "Where Electronic_SN = ?"
                    ' The parameter added first fills the first "?" (the Refproduct column) and
                    ' the second fills the WHERE key, so the item's Refproduct receives the
                    ' contract number and the item is found by TxtRefproduct.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                End If

                If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                    strsql = "Update Car Set Arcardtype = '1',Car_stock = 'Y',Refproduct=? "
                    strsql &= "Where Car_machineno = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                End If

                If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                    strsql = "Update Property Set Arcardtype = '1',Property_stock = 'Y',Refproduct=? "
                    strsql &= "Where PropertyID = ?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)

                End If

                If Mid(ComboStgroup.Text, 1, 1) = "4" Then
                    Dim Stocktype As String = ""
                    Dim Stockremain As Decimal = 0
                    ' The Other row is read again inside the same transaction, so it sees the
                    ' Stockremain written by the release step above.
                    strsql = "Select * From Other Where OtherID=?"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = trans
                        dr = .ExecuteReader
                    End With
                    dr.Read()
                    If dr.HasRows Then
                        Stocktype = dr.Item("Stocktype")
                        Stockremain = dr.Item("Stockremain")
                    End If
                    dr.Close()
                    ' For Stocktype "1" the new quantity is taken from stock, e.g. a restored 13
                    ' with TxtQuan 2 writes 11. This branch sets Other_stock to 'N' and does not
                    ' change Arcardtype or Refproduct.
                    If Stocktype = "1" Then ' จำนวน
                        strsql = "Update Other Set Other_stock = 'N',Stockremain=" & Stockremain - TxtQuan.Value & " "
                        strsql &= "Where OtherID = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                    End If

                    ' A per-unit item is marked as in use by this contract: flag 'Y', Refproduct
                    ' set to the contract number and Stockremain set to 0.
                    If Stocktype = "2" Then 'ต่อหน่วย
                        strsql = "Update Other Set Arcardtype = '1',Other_stock = 'Y',Refproduct=?, Stockremain= " & 0 & " "
                        strsql &= "Where OtherID = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        cmd.Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                    End If
                End If
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = strsql
                    .Connection = myConn
                    .Transaction = trans
                    If strsql.Length > 0 Then .ExecuteNonQuery()
                End With
            End If

            ' The whole payment schedule is rewritten: all detail rows of the contract are
            ' deleted, then the grid rows are inserted again, so rows removed from the grid do not
            ' survive.
            strsql = "Delete From Arcarddetail "
            strsql &= "Where Contractno=? "
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = trans
                .ExecuteNonQuery()
            End With

            ' The loop moves the grid's focus row by row and reads the focused row's cells, so it
            ' visits RowCount rows starting from the first. The focus returns to the first row
            ' afterwards.
            GridViewCard.MoveFirst()
            For I As Integer = 0 To GridViewCard.RowCount - 1
                ' Rows with an empty Item are not saved.
                If GridViewCard.GetFocusedRowCellValue("Item").ToString.Length <> 0 Then
                    ' A row with no Daypay uses an INSERT that leaves the Daypay column out, so
                    ' the column gets no date for unpaid installments. The other INSERT quotes the
                    ' date given by CheckDate.
                    If IsDBNull(GridViewCard.GetFocusedRowCellValue("Daypay")) Then
                        strsql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        strsql &= " Interres_remain,Tax_remain, All_remain,Status ) Values (?,"
                        strsql &= "?,"
                        strsql &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        strsql &= "?,"
                        strsql &= "?,"
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                        strsql &= "?)"
                    Else
                        strsql = "INSERT INTO Arcarddetail ( Contractno, Item, Dateline, Daypay, Totalday,Paymoney,RefNo,Refdoctax,Loan_remain, "
                        strsql &= " Interres_remain,Tax_remain, All_remain,Status ) Values (?,"
                        strsql &= "?,"
                        strsql &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Dateline")) & "',"
                        strsql &= "'" & CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")) & "',"
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Totalday") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Paymoney") & ","
                        strsql &= "?,"
                        strsql &= "?,"
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Loan_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Interres_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("Tax_remain") & ","
                        strsql &= "" & GridViewCard.GetFocusedRowCellValue("All_remain") & ","
                        strsql &= "?)"
                    End If
                    ' Five parameters match the five "?" in either INSERT: Contractno, Item,
                    ' RefNo, Refdoctax and Status. Prefixing "" turns a null cell into an empty
                    ' string, and Status keeps only its first character.
                    With cmd.Parameters
                        .Clear()
                        .AddWithValue("@Contractno", TxtContractno.Text)
                        .AddWithValue("@Item", "" & GridViewCard.GetFocusedRowCellValue("Item"))
                        .AddWithValue("@RefNo", "" & GridViewCard.GetFocusedRowCellValue("RefNo"))
                        .AddWithValue("@Refdoctax", "" & GridViewCard.GetFocusedRowCellValue("Refdoctax"))
                        .AddWithValue("@Status", Mid(GridViewCard.GetFocusedRowCellValue("Status"), 1, 1))
                    End With

                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = trans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCard.MoveNext()
            Next
            GridViewCard.MoveFirst()

            'ลบรร
            strsql = "Delete From Arcardsecure "
            strsql &= "Where Contractno=? "
            ' Guarantor rows are replaced in the same way. Every existing row is deleted, and only
            ' grid rows with a non-empty SecuID are inserted again.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = trans
                .ExecuteNonQuery()
            End With
            GridViewSecure.MoveFirst()
            For I As Integer = 0 To GridViewSecure.RowCount - 1
                If ("" & GridViewSecure.GetFocusedRowCellValue("SecuID")) <> "" Then
                    strsql = "INSERT INTO Arcardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    strsql &= " Values (?,"
                    strsql &= "?,"
                    strsql &= "?,"
                    strsql &= "?,"
                    strsql &= "?)"
                    ' The parameter order matches the INSERT column list. Each value is prefixed
                    ' with "" so a null cell is saved as an empty string.
                    With cmd.Parameters
                        .Clear()
                        .AddWithValue("@Contractno", TxtContractno.Text)
                        .AddWithValue("@SecuID", "" & GridViewSecure.GetFocusedRowCellValue("SecuID"))
                        .AddWithValue("@Secutitle", "" & GridViewSecure.GetFocusedRowCellValue("Secutitle"))
                        .AddWithValue("@Secuname", "" & GridViewSecure.GetFocusedRowCellValue("Secuname"))
                        .AddWithValue("@Relations", "" & GridViewSecure.GetFocusedRowCellValue("Relations"))
                    End With
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = trans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next
            GridViewSecure.MoveFirst()

            ' The log is written with the open transaction, so an error while logging rolls back
            ' the edit too.
            SaveLog("E", trans)

            trans.Commit()

            ' The form is cleared only after a successful commit and only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If


        Catch ex As Exception
            ' The message includes the exception text so the user sees which step failed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' The rollback is wrapped in its own Try because trans is still Nothing when the
                ' failure happened before BeginTransaction, and an error from the rollback must
                ' not hide the first message.
                trans.Rollback()
            Catch : End Try
        Finally
            ' The connection is closed on every path, whether the edit committed or rolled back.
            myConn.Close()
        End Try
    End Sub
End Class
