' Saves edits to, and deletes, loan contracts in Loancardhead together with their Loancarddetail
' and Loancardsecure rows, each as one OleDb transaction on the shared connection myConn. Both
' paths first read the stored header to find which asset the contract held, using the group code
' in Stgroup and the key in Refproduct, and release that asset in the Electronic, Car, Property or
' Other table. Editing then rewrites the header from the form, marks the newly chosen asset as
' held by this contract, and replaces the child rows with the current grid contents. Deleting
' removes the header and both child row sets instead. Both call SaveLog inside the transaction,
' commit, and roll back on any exception.
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form's current contract over the stored one. The steps run in a fixed order inside
    ''' one transaction: read the old header, release the old asset, update the header, claim the
    ''' new asset, and then rebuild the child rows. The old asset has to be released before the new
    ''' one is claimed, because a contract that keeps the same asset must end up marked as held.
    ''' </summary>
    Private Sub EditData()


        ' When mCanedit is False, the method returns without any message and without touching the
        ' database.
        If mCanedit = False Then
            Exit Sub
        End If

        Dim mCommand As New OleDbCommand
        Dim mSql As String


        Dim mReader As OleDbDataReader

        ' The contract number is the key for every statement below, so an empty box stops the save
        ' before the connection is opened.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TxtContractno.Focus()
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The transaction is declared outside the Try so that the Catch block can reach it to roll
        ' back.
        Dim trans As OleDbTransaction ' Transaction Control
        Try

            ' Any connection left open is closed and reopened with myStrConn, so each save starts
            ' on a fresh connection that the Finally block closes again.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The first character of the status combo text is the status code. Code 7 blanks
            ' Refproduct, which makes the asset-claim step skip itself and stores an empty
            ' Refproduct in the header.
            If Mid(ComboCardstatus.Text, 1, 1) = "7" Then '  สัญญาฝาก
                TxtRefproduct.Text = "" ' ให้ ทรัพย์ค้ำประกันเป็นค่าว่าง 
            End If

            Dim mQuan As Decimal = 0
            Dim mOldStgroup As String = ""
            Dim mOldRefproduct As String = ""


            ' The stored header must be read before the update below overwrites Stgroup,
            ' Refproduct and Quan. Those old values identify what to release.
            mSql = "Select * From Loancardhead Where Contractno=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mReader = .ExecuteReader
            End With


            ' HasRows reports whether any row matched, and the values come from the first row.
            ' When no row matches, the defaults stay in place, so the empty mOldStgroup skips the
            ' release step.
            mReader.Read()
            If mReader.HasRows = True Then
                mQuan = mReader.Item("Quan")
                mOldStgroup = mReader.Item("Stgroup")
                mOldRefproduct = mReader.Item("Refproduct")
            End If
            mReader.Close()

            ' Release step. The old group code picks the asset table, and each branch clears
            ' Arcardtype and Refproduct and sets the stock flag to 'N' for the row keyed by the
            ' old Refproduct.
            If Trim(mOldStgroup).Length > 0 Then
                If mOldStgroup = "1" Then
                    mSql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where Electronic_SN = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Electronic_SN", mOldRefproduct)
                End If
                If mOldStgroup = "2" Then
                    mSql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where Car_machineno = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Car_machineno", mOldRefproduct)
                End If
                If mOldStgroup = "3" Then
                    mSql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where PropertyID = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@PropertyID", mOldRefproduct)
                End If
                ' For group 4, the Other row's Stocktype decides how to release it, so that row is
                ' read first inside the same transaction.
                If mOldStgroup = "4" Then
                    Dim mOther_stock As String = ""
                    Dim mStockremain As Decimal = 0

                    mSql = "Select * From Other Where OtherID=?"
                    With mCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = trans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", mOldRefproduct)
                        mReader = .ExecuteReader
                    End With

                    mReader.Read()
                    If mReader.HasRows = True Then '    เลือกการคืน
                        mOther_stock = mReader.Item("Stocktype")
                        mStockremain = mReader.Item("Stockremain")
                    End If
                    mReader.Close()
                    ' Stocktype 1 returns the contract's old quantity to the stock count. For
                    ' example, Stockremain 5 with an old Quan of 2 is written back as 7.
                    If mOther_stock = "1" Then '    ของเล็ก นำ ยอด จำนวน คืน 
                        mSql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='',Stockremain=" & mStockremain + mQuan & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@OtherID", mOldRefproduct)
                    End If
                    ' Stocktype 2 sets Stockremain to 1, whatever the previous count was.
                    If mOther_stock = "2" Then '   ของใหญ่ ไม่นำ
                        mSql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='', Stockremain= " & 1 & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@OtherID", mOldRefproduct)
                    End If
                End If
                ' Runs whichever release statement the branches above built, with the parameters
                ' that branch left on the command.
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = trans
                    .ExecuteNonQuery()
                End With
            End If

            ' OleDb binds ? placeholders by position, not by name. The AddWithValue calls below
            ' must therefore follow this column order exactly, ending with Contractno for the
            ' Where clause, which makes 26 values in all.
            mSql = "Update  Loancardhead Set "
            mSql = mSql & "Days=?,"
            mSql = mSql & "IDCard=?,"
            mSql = mSql & "Artitle=?,"
            mSql = mSql & "Arname=?,"
            mSql = mSql & "Cardstatus=?,"
            mSql = mSql & "Stgroup=?,"
            mSql = mSql & "Refproduct=?,"
            mSql = mSql & "Quan=?,"
            mSql = mSql & "Amount=?,"
            mSql = mSql & "Price=?,"
            mSql = mSql & "Down=?,"
            mSql = mSql & "Loanmoney=?,"
            mSql = mSql & "Interestrate=?,"
            mSql = mSql & "Interesttype=?,"
            mSql = mSql & "Paytype=?,"
            mSql = mSql & "Paytypedes=?,"
            mSql = mSql & "Personcode=?,"
            mSql = mSql & "Personname=?,"
            mSql = mSql & "Zonecode=?,"
            mSql = mSql & "Zonedes=?,"
            mSql = mSql & "Salecode=?,"
            mSql = mSql & "Saledes=?,"
            mSql = mSql & "Comments=?,"
            mSql = mSql & "Personmoneycode=?,"
            mSql = mSql & "Personmoneyname=? "

            mSql = mSql & " Where Contractno=? "

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                ' The date is passed through CheckDate before binding, and the schedule's Daypay
                ' values go through the same call.
                .Parameters.AddWithValue("@Days", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                ' Card status, stock group, interest type and pay type all store only the first
                ' character of their combo text, which is the code that the branches elsewhere in
                ' this method compare against.
                .Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
                .Parameters.AddWithValue("@Stgroup", Mid(ComboStgroup.Text, 1, 1))
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Quan", TxtQuan.Value)
                .Parameters.AddWithValue("@Amount", TxtAmount.Value)
                .Parameters.AddWithValue("@Price", TxtPrice.Value)
                .Parameters.AddWithValue("@Down", TxtDown.Value)
                .Parameters.AddWithValue("@Loanmoney", TxtLoanmoney.Value)
                .Parameters.AddWithValue("@Interestrate", TxtInterestrate.Value)
                .Parameters.AddWithValue("@Interesttype", Mid(ComboInteresttype.Text, 1, 1))
                .Parameters.AddWithValue("@Paytype", Mid(ComboPaytype.Text, 1, 1))
                .Parameters.AddWithValue("@Paytypedes", TxtPaytypedes.Text)
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Zonecode", TxtZonecode.Text)
                .Parameters.AddWithValue("@Zonedes", TxtZonedes.Text)
                .Parameters.AddWithValue("@Salecode", TxtSalecode.Text)
                .Parameters.AddWithValue("@Saledes", TxtSaledes.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Personmoneycode", TxtPersonmoneycode.Text)
                .Parameters.AddWithValue("@Personmoneyname", TxtPersonmoneyname.Text)
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With


            ' Claim step. It runs only when a reference product is present, so the status-7
            ' blanking above skips it.
            If Trim(TxtRefproduct.Text).Length > 0 Then
                ' mSql is cleared so that a group code outside 1 to 4 leaves it empty, and the
                ' length check before execution then runs nothing.
                mSql = ""
                If Mid(ComboStgroup.Text, 1, 1) = "1" Then
                    ' Groups 1 to 3 mark the new asset as held: Arcardtype becomes '2', the stock
                    ' flag becomes 'Y', and its Refproduct stores this contract number.
                    mSql = "Update Electronic Set Arcardtype = '2',Electronic_stock = 'Y',Refproduct=? "
                    mSql = mSql & "Where Electronic_SN = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    mCommand.Parameters.AddWithValue("@Electronic_SN", TxtRefproduct.Text)
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "2" Then
                    mSql = "Update Car Set Arcardtype = '2',Car_stock = 'Y',Refproduct=? "
                    mSql = mSql & "Where Car_machineno = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    mCommand.Parameters.AddWithValue("@Car_machineno", TxtRefproduct.Text)
                End If
                If Mid(ComboStgroup.Text, 1, 1) = "3" Then
                    mSql = "Update Property Set Arcardtype = '2',Property_stock = 'Y',Refproduct=? "
                    mSql = mSql & "Where PropertyID = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                    mCommand.Parameters.AddWithValue("@PropertyID", TxtRefproduct.Text)
                End If
                ' Group 4 again reads the Other row first, because its Stocktype decides whether
                ' stock is counted down or the item is marked as held.
                If Mid(ComboStgroup.Text, 1, 1) = "4" Then
                    Dim mOther_stock As String = ""
                    Dim mStockremain As Decimal = 0

                    mSql = "Select * From Other Where OtherID=?"
                    With mCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = trans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                        mReader = .ExecuteReader
                    End With

                    mReader.Read()
                    If mReader.HasRows = True Then                                    '    เลือกการคืน
                        mOther_stock = mReader.Item("Stocktype")
                        mStockremain = mReader.Item("Stockremain")
                    End If
                    mReader.Close()
                    If mOther_stock = "1" Then '    ของเล็ก นำ ยอด จำนวน คืน 
                        ' Stocktype 1 subtracts the new quantity and leaves Arcardtype and
                        ' Refproduct as they are. Keeping the same item with a count of 5, an old
                        ' Quan of 2 and a new Quan of 3, the release step writes 7 and this step
                        ' then writes 4.
                        mSql = "Update Other Set Other_stock = 'N',Stockremain=" & mStockremain - TxtQuan.Value & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                    End If
                    If mOther_stock = "2" Then '   ของใหญ่ ไม่นำ
                        ' Stocktype 2 ties the whole item to this contract, sets Stockremain to 0
                        ' and flags it 'Y'.
                        mSql = "Update Other Set Arcardtype = '2',Other_stock = 'Y',Refproduct=?, Stockremain= " & 0 & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@Refproduct", TxtContractno.Text)
                        mCommand.Parameters.AddWithValue("@OtherID", TxtRefproduct.Text)
                    End If
                End If
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = trans
                    If mSql.Length > 0 Then .ExecuteNonQuery()
                End With
            End If


            ' Child rows are not matched up one by one. All stored rows for the contract are
            ' deleted, and the grid's rows are inserted fresh.
            mSql = "Delete From Loancarddetail "
            mSql = mSql & "Where Contractno=? "

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' The loop reads values through the focused row. It starts at the first row and moves
            ' focus forward once per pass, so RowCount passes visit each row once.
            GridViewCard.MoveFirst()
            For i As Integer = 0 To GridViewCard.RowCount - 1
                ' Rows whose Item is 0 are skipped and not saved.
                If GridViewCard.GetFocusedRowCellValue("Item") <> 0 Then

                    mSql = "INSERT INTO Loancarddetail ( Contractno, Item, Daypay, RefNo,Totalday, Loan, Interest, "
                    mSql = mSql & " Loan_pay, Interest_pay , Loan_remain , Interest_remain, Totalremain ) "
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"
                    With mCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = trans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        .Parameters.AddWithValue("@Item", GridViewCard.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("@Daypay", CheckDate(GridViewCard.GetFocusedRowCellValue("Daypay")))
                        .Parameters.AddWithValue("@RefNo", GridViewCard.GetFocusedRowCellValue("RefNo"))
                        .Parameters.AddWithValue("@Totalday", GridViewCard.GetFocusedRowCellValue("Totalday"))
                        .Parameters.AddWithValue("@Loan", GridViewCard.GetFocusedRowCellValue("Loan"))
                        .Parameters.AddWithValue("@Interest", GridViewCard.GetFocusedRowCellValue("Interest"))
                        .Parameters.AddWithValue("@Loan_pay", GridViewCard.GetFocusedRowCellValue("Loan_pay"))
                        .Parameters.AddWithValue("@Interest_pay", GridViewCard.GetFocusedRowCellValue("Interest_pay"))
                        .Parameters.AddWithValue("@Loan_remain", GridViewCard.GetFocusedRowCellValue("Loan_remain"))
                        .Parameters.AddWithValue("@Interest_remain", GridViewCard.GetFocusedRowCellValue("Interest_remain"))
                        .Parameters.AddWithValue("@Totalremain", GridViewCard.GetFocusedRowCellValue("Totalremain"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewCard.MoveNext()
            Next
            ' Focus is put back on the first row after the walk.
            GridViewCard.MoveFirst()

            ' The Loancardsecure rows are replaced in the same delete-then-insert way as the
            ' detail rows.
            mSql = "Delete From Loancardsecure "
            mSql = mSql & "Where Contractno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            GridViewSecure.MoveFirst()
            For i As Integer = 0 To GridViewSecure.RowCount - 1
                ' Convert.ToString turns Nothing or DBNull into an empty string, so blank SecuID
                ' cells and rows without a value are skipped rather than inserted.
                If Convert.ToString(GridViewSecure.GetFocusedRowCellValue("SecuID")) <> "" Then
                    mSql = "INSERT INTO Loancardsecure ( Contractno, SecuID,Secutitle, Secuname, Relations)"
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"
                    With mCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = trans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                        .Parameters.AddWithValue("@SecuID", GridViewSecure.GetFocusedRowCellValue("SecuID"))
                        .Parameters.AddWithValue("@Secutitle", GridViewSecure.GetFocusedRowCellValue("Secutitle"))
                        .Parameters.AddWithValue("@Secuname", GridViewSecure.GetFocusedRowCellValue("Secuname"))
                        .Parameters.AddWithValue("@Relations", GridViewSecure.GetFocusedRowCellValue("Relations"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSecure.MoveNext()
            Next
            GridViewSecure.MoveFirst()

            ' SaveLog receives the open transaction with code "E" before the commit.
            SaveLog("E", trans)

            trans.Commit()

            ' The form is cleared after a successful save only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' Any failure in the block is reported to the user before the rollback is attempted.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' The rollback sits in its own Try with an empty Catch, so an error while rolling
                ' back is swallowed and only the message above reaches the user.
                trans.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, on failure and on early exit, closing the connection that was
            ' opened at the start.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The delete toolbar button passes straight to DeleteData, which does its own permission check
    ''' and asks for confirmation.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the contract on screen. It first confirms that the contract exists, then inside one
    ''' transaction releases its asset the same way EditData does, deletes the header, detail and
    ''' secure rows, and logs with code "D".
    ''' </summary>
    Private Sub DeleteData()
        ' When mCandelete is False, the method returns without any message.
        If mCandelete = False Then
            Exit Sub
        End If
        Dim mCommand As New OleDbCommand
        Dim mSql As String
        Dim mReader As OleDbDataReader
        ' Without a contract number there is nothing to delete, so the method stops before opening
        ' the connection.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim trans As OleDbTransaction ' Transaction Control
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With


            ' Existence check, run before the transaction begins. It uses a command that has no
            ' transaction assigned yet.
            mSql = "Select * From Loancardhead  Where Contractno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mReader = .ExecuteReader
            End With

            mReader.Read()
            ' On a missing contract the method exits here, and the Finally block still closes the
            ' connection.
            If mReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            mReader.Close()

            ' The transaction starts only once the contract is known to exist.
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim mQuan As Decimal = 0
            Dim mOldStgroup As String = ""
            Dim mOldRefproduct As String = ""

            ' The header is read again inside the transaction to get the old Quan, Stgroup and
            ' Refproduct, which drive the release step.
            mSql = "Select * From Loancardhead Where Contractno=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mReader = .ExecuteReader
            End With


            mReader.Read()
            If mReader.HasRows = True Then
                mQuan = mReader.Item("Quan")
                mOldStgroup = mReader.Item("Stgroup")
                mOldRefproduct = mReader.Item("Refproduct")
            End If
            mReader.Close()

            ' Same release rules as in EditData. For example, an Other item with Stocktype 1, a
            ' Stockremain of 5 and a contract Quan of 2 is written back as 7.
            If Trim(mOldStgroup).Length > 0 Then
                If mOldStgroup = "1" Then
                    mSql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where Electronic_SN = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Electronic_SN", mOldRefproduct)
                End If
                If mOldStgroup = "2" Then
                    mSql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where Car_machineno = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@Car_machineno", mOldRefproduct)
                End If
                If mOldStgroup = "3" Then
                    mSql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    mSql = mSql & "Where PropertyID = ?"
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@PropertyID", mOldRefproduct)
                End If
                If mOldStgroup = "4" Then
                    Dim mOther_stock As String = ""
                    Dim mStockremain As Decimal = 0

                    mSql = "Select * From Other Where OtherID=?"
                    With mCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = trans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", mOldRefproduct)
                        mReader = .ExecuteReader
                    End With

                    mReader.Read()
                    If mReader.HasRows = True Then '    เลือกการคืน
                        mOther_stock = mReader.Item("Stocktype")
                        mStockremain = mReader.Item("Stockremain")
                    End If
                    mReader.Close()

                    If mOther_stock = "1" Then '    ของเล็ก นำ ยอด จำนวน คืน 
                        mSql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='',Stockremain=" & mStockremain + mQuan & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@OtherID", mOldRefproduct)
                    End If
                    If mOther_stock = "2" Then '   ของใหญ่ ไม่นำ
                        mSql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='', Stockremain= " & 1 & " "
                        mSql = mSql & "Where OtherID = ?"
                        mCommand.Parameters.Clear()
                        mCommand.Parameters.AddWithValue("@OtherID", mOldRefproduct)
                    End If

                End If
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = trans
                    .ExecuteNonQuery()
                End With
            End If

            ' The header and both child tables are deleted by Contractno inside the same
            ' transaction, so a failure at any of the three steps rolls back all of them.
            mSql = "Delete From  Loancardhead  Where Contractno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With


            mSql = "Delete From Loancarddetail "
            mSql = mSql & "Where Contractno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Loancardsecure "
            mSql = mSql & "Where Contractno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' SaveLog receives the open transaction with code "D" before the commit.
            SaveLog("D", trans)
            trans.Commit()
            ' Unlike EditData, the form is always cleared after a delete, whatever the value of
            ' myClearText.
            ClearText()

        Catch ex As Exception
            ' Deletion errors are reported and rolled back the same way as in EditData, with
            ' rollback errors swallowed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                trans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

End Class
