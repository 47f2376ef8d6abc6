' Deletes, loads, prints and designs the report for a contract record identified by the Contractno
' text box, and edits the two grids on the form that hold its detail rows and its Arcardsecure
' rows. Each database routine closes the shared connection myConn if it is open, reopens it from
' myStrConn, runs OleDb commands whose ? placeholders bind by position, and closes it again.
' Deletion runs in one transaction: it releases the product linked to the contract, removes the
' header, detail and secure rows, and writes a log entry. Printing and designing also write their
' log entry inside a short transaction. The shared flag mChkLoop is cleared while code itself
' writes form fields or grid cells, so the SecuID change handler does not start another lookup.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    '====================================HEADER=======================================================
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        ' Without the delete permission flag the button does nothing, and no message is shown.
        If mCandelete = False Then Exit Sub
        Dim myComd As New OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim mySql As String
        Dim myDa As OleDbDataReader
        Dim myStgroup As String
        Dim myRefproduct As String
        Dim myStocktype As String
        Dim myquan As Decimal
        Dim myStockremain As Decimal
        ' An empty contract number stops the delete before any connection is opened.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญาโปรดตรวจสอบ ! ", "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Closing and reopening the shared connection gives this routine a fresh open
            ' connection, whatever state an earlier routine left it in.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Arcardhead  Where Contractno=? "
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                myDa = .ExecuteReader
            End With
            ' Read is called first and HasRows is then checked, so a missing contract is reported
            ' before any transaction starts.
            myDa.Read()
            If myDa.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub inside Try still runs the Finally block, so the connection is closed on
                ' this path too.
                Exit Sub
            End If
            ' The reader must be closed before BeginTransaction and the next command, because the
            ' connection can have only one open reader.
            myDa.Close()

            ' Every update and delete below, and the log entry, share this transaction, so a
            ' failure at any step rolls all of them back together.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myquan = 0
            myStgroup = ""
            myRefproduct = ""
            ' The header is read again inside the transaction to get the quantity, the stock group
            ' and the linked product key that the release step needs.
            mySql = "Select * From Arcardhead Where Contractno=?"
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                myDa = .ExecuteReader
            End With
            myDa.Read()
            If myDa.HasRows Then
                myquan = myDa("Quan")
                myStgroup = myDa("Stgroup")
                myRefproduct = myDa("Refproduct")
            End If
            myDa.Close()

            ' A blank stock group means no product is linked, so the product release is skipped
            ' and only the contract rows are deleted.
            If Trim(myStgroup).Length > 0 Then
                ' Stock groups 1 to 3 choose the product table, and each key column is matched
                ' against Refproduct. The product's Arcardtype and Refproduct are cleared, and its
                ' stock flag is set back to 'N'.
                If myStgroup = "1" Then
                    mySql = "Update Electronic Set Arcardtype = '',Electronic_stock = 'N',Refproduct='' "
                    mySql = mySql & "Where Electronic_SN = ?"
                End If

                If myStgroup = "2" Then
                    mySql = "Update Car Set Arcardtype = '',Car_stock = 'N',Refproduct='' "
                    mySql = mySql & "Where Car_machineno = ?"
                End If

                If myStgroup = "3" Then
                    mySql = "Update Property Set Arcardtype = '',Property_stock = 'N',Refproduct='' "
                    mySql = mySql & "Where PropertyID = ?"
                End If

                ' Group 4 products hold a remaining stock count, so the Other row is read first to
                ' find its stock type and current remainder.
                If myStgroup = "4" Then
                    myStocktype = ""
                    myStockremain = 0

                    mySql = "Select * From Other Where OtherID=?"
                    With myComd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@OtherID", myRefproduct)
                        myDa = .ExecuteReader
                    End With
                    myDa.Read()
                    If myDa.HasRows Then
                        myStocktype = myDa("Stocktype")
                        myStockremain = myDa("Stockremain")
                    End If
                    myDa.Close()

                    ' Stock type 1 returns the contract quantity to the remainder. For example, a
                    ' remainder of 5 and a contract quantity of 2 store 7. The number is written
                    ' into the SQL text rather than bound as a parameter.
                    If myStocktype = "1" Then
                        mySql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='',Stockremain=" & (myStockremain + myquan) & " "
                        mySql = mySql & "Where OtherID = ?"
                    End If

                    ' Stock type 2 sets the remainder to exactly 1 instead of adding the quantity
                    ' back.
                    If myStocktype = "2" Then
                        mySql = "Update Other Set Arcardtype = '',Other_stock = 'N',Refproduct='', Stockremain= " & 1 & " "
                        mySql = mySql & "Where OtherID = ?"
                    End If
                End If

                With myComd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTrans
                    .Parameters.Clear()
                    ' The parameter name has no effect here. OleDb binds by position, so this
                    ' value fills the single ? in whichever UPDATE was built above.
                    .Parameters.AddWithValue("@Refproduct", myRefproduct)
                    .ExecuteNonQuery()
                End With
            End If

            ' The header row is deleted first, then its Arcarddetail and Arcardsecure rows. The
            ' order does not matter for the result, because nothing is committed until every step
            ' succeeds.
            mySql = "Delete From  Arcardhead  Where Contractno=? "
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Arcarddetail "
            mySql = mySql & "Where Contractno=? "
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Arcardsecure "
            mySql = mySql & "Where Contractno=? "
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .ExecuteNonQuery()
            End With


            ' SaveLog gets the open transaction with code "D", so the log entry is committed or
            ' rolled back together with the delete.
            SaveLog("D", myTrans)

            myTrans.Commit()


            ' ClearText runs only after a successful commit. After a failure the form keeps the
            ' values it was showing.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try, because it throws when the transaction was never
            ' started or has already ended. That error is ignored so that the first message is the
            ' one the user sees.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        ' After the modal search dialog closes, the contract is loaded from myFormParameterStrA
        ' and focus returns to the contract number box.
        Dim myfrm As New Frm_seekarcard
        myfrm.Location = New Point(159, 101)
        myfrm.ShowDialog(Me)
        ShowArcard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the contract number box reloads the form for whatever number was typed. An empty box
    ''' is ignored inside ShowArcard.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ShowArcard(TxtContractno.Text)
    End Sub
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim myComd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Dim mySql As String


        Dim myDataadap As OleDbDataAdapter
        Dim myDataset As DataSet

        ' When no header matches, the form fields and grids are left as they were. Only a found
        ' contract overwrites them.
        Try
            If SeekCode.Length = 0 Then Exit Sub

            ' mChkLoop is cleared while fields and grids are filled, so change handlers that check
            ' it do not react to the load. It is set back to True on both the success path and the
            ' error path.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Arcardhead  Where Contractno=? "
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                myDa = .ExecuteReader
            End With
            myDa.Read()
            If myDa.HasRows Then
                TxtContractno.Text = myDa("Contractno")
                TxtDays.DateTime = myDa("Days")
                TxtIDCard.Text = myDa("IDCard")
                TxtArtitle.Text = myDa("Artitle")
                TxtArname.Text = myDa("Arname")
                ComboArtype.Text = myDa("Artype")
                ' The coded columns are stored from 1, and combo indexes start at 0. For example,
                ' a stored Cardstatus of 2 selects index 1.
                ComboCardstatus.SelectedIndex = CInt(myDa("Cardstatus")) - 1
                ComboStgroup.SelectedIndex = CInt(myDa("Stgroup")) - 1
                TxtRefproduct.Text = myDa("Refproduct")
                TxtQuan.Value = myDa("Quan")
                TxtAmount.Value = myDa("Amount")
                TxtPrice.Value = myDa("Price")
                TxtDown.Value = myDa("Down")
                TxtLoan.Value = myDa("Loan")
                TxtInterestrate.Value = myDa("Interestrate")
                ComboInteresttype.SelectedIndex = CInt(myDa("Interesttype")) - 1
                ' SetComboPaymenttype runs before the payment type index is set, because the
                ' offset used next depends on the interest type just selected.
                SetComboPaymenttype()
                ' The first character of the interest type text chooses the offset. Type 1
                ' subtracts 1, types 2 and 3 subtract 2 (a stored 3 selects index 1), and type 4
                ' always selects index 0.
                If Mid(ComboInteresttype.Text, 1, 1) = "1" Then
                    ComboPaymenttype.SelectedIndex = CInt(myDa("Paymenttype")) - 1
                End If

                If Mid(ComboInteresttype.Text, 1, 1) = "2" Then
                    ComboPaymenttype.SelectedIndex = CInt(myDa("Paymenttype")) - 2
                End If

                If Mid(ComboInteresttype.Text, 1, 1) = "3" Then
                    ComboPaymenttype.SelectedIndex = CInt(myDa("Paymenttype")) - 2
                End If

                If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
                    ComboPaymenttype.SelectedIndex = 0
                End If

                TxtPayment.Value = myDa("Payment")
                TxtInterestcalc.Value = myDa("Interestcalc")
                TxtInteresting.Value = myDa("Interesting")
                TxtTotal.Value = myDa("Total")
                ComboTaxtype.SelectedIndex = CInt(myDa("Taxtype")) - 1
                TxtTaxrate.Value = myDa("Taxrate")
                TxtVat.Value = myDa("Vat")
                TxtTotalall.Value = myDa("Totalall")
                TxtLoan_pay.Value = myDa("Loan_pay")
                TxtInterres_pay.Value = myDa("Interres_pay")
                TxtVat_pay.Value = myDa("Vat_pay")
                TxtPay.Value = myDa("Pay")
                TxtPayround.Value = myDa("Payround")
                TxtPayday.Value = myDa("Payday")
                ComboPaytype.SelectedIndex = CInt(myDa("Paytype")) - 1
                TxtPaytypedes.Text = myDa("Paytypedes")
                TxtPersoncode.Text = myDa("Personcode")
                TxtPersonname.Text = myDa("Personname")
                TxtZonecode.Text = myDa("Zonecode")
                TxtZonedes.Text = myDa("Zonedes")
                TxtSalecode.Text = myDa("Salecode")
                TxtSaledes.Text = myDa("Saledes")
                TxtComments.Text = myDa("Comments")
                ' Finetype is used directly as the index, with no offset, unlike the other coded
                ' combos.
                ComboFinetype.SelectedIndex = myDa("Finetype")
                TxtFirstpayday.DateTime = myDa("Firstpayday")
                ' The header reader is closed before the data adapters run, because they use the
                ' same connection.
                myDa.Close()

                ' Detail rows are ordered by Item, so the grid shows them in item number order.
                mySql = "Select * From Arcarddetail  Where Contractno=? Order by  Item"
                myDataadap = New OleDbDataAdapter(mySql, myConn)
                myDataadap.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                myDataset = New DataSet()
                myDataset.Clear()
                myDataadap.Fill(myDataset, "Arcarddetail")
                ' Each grid is bound to a table in a new DataSet, so the rows from the previous
                ' contract are replaced rather than merged.
                GridControlCard.DataSource = myDataset.Tables("Arcarddetail")

                mySql = "Select * From Arcardsecure  Where Contractno=? "
                myDataadap = New OleDbDataAdapter(mySql, myConn)
                myDataadap.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                myDataset = New DataSet()
                myDataadap.Fill(myDataset, "Arcardsecure")
                GridControlSecure.DataSource = myDataset.Tables("Arcardsecure")

            End If
            ' This closes the reader on the not-found path. On the found path the reader was
            ' already closed above.
            myDa.Close()

            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    Private Sub PrintData()
        ' Without the print permission flag, printing is skipped.
        If mCanprint = False Then Exit Sub
        Dim myDataadap As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim myReportfile As String
        Dim myReport As New StiReport
        Dim mySql As String

        Dim myTrans As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From View_arcard  Where Contractno=? "
            myDataadap = New OleDbDataAdapter(mySql, myConn)
            myDataadap.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            myDataset = New DataSet()
            myDataadap.Fill(myDataset, "View_arcard")
            ' An empty result from View_arcard for this contract stops printing before any log
            ' entry is written.
            If myDataset.Tables("View_arcard").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' The report layout is loaded from the file Rep_arcard.mrt in the folder held by
            ' myReportPath.
            myReportfile = myReportPath & "\Rep_arcard.mrt"

            ' The print log entry, code "P", is written in a transaction that is committed only
            ' after the report has been shown. An exception while loading, compiling or showing
            ' the report rolls the entry back.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("P", myTrans)

            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myReportfile)
            ' The report is compiled before its Companyname and Printname variables are assigned,
            ' and those values are then passed to it.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataset)
            myReport.Show()

            myTrans.Commit()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    Private Sub DesignReport()
        ' Without the design permission flag, the designer is not opened.
        If mCandesign = False Then Exit Sub
        Dim myDataadap As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim myReportfile As String
        Dim myReport As New StiReport
        Dim mySql As String

        Dim myTrans As OleDbTransaction

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Unlike printing, there is no check for an empty result here, so the designer opens
            ' even when the contract has no rows in View_arcard.
            mySql = "Select * From View_arcard  Where Contractno=? "
            myDataadap = New OleDbDataAdapter(mySql, myConn)
            myDataadap.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            myDataset = New DataSet()
            myDataadap.Fill(myDataset, "View_arcard")

            myReportfile = myReportPath & "\Rep_arcard.mrt"

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Opening the designer is logged with code "S" in its own transaction, committed after
            ' Design returns.
            SaveLog("S", myTrans)

            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myReportfile)
            myReport.RegData(myDataset)
            myReport.Design()

            myTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    '===================================GRID==========================================================
    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        ' mChkLoop stays False while the blank values are set, so the SecuID change handler does
        ' not run a lookup for the new row.
        mChkLoop = False
        GridViewSecure.AddNewRow()
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")
        mChkLoop = True
    End Sub
    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        ' Only the focused row of each grid is removed. Nothing is deleted from the database until
        ' the contract is saved elsewhere.
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
    End Sub

    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCard.Click
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Renumbers the Item column from 1 in the current display order by moving focus down the rows.
    ''' For example, three rows numbered 2, 5 and 9 become 1, 2 and 3.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemCard.Click
        GridViewCard.MoveFirst()
        For i As Integer = 1 To GridViewCard.RowCount
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), i)
            GridViewCard.MoveNext()
        Next
        ' Focus returns to the first row after the renumbering pass.
        GridViewCard.MoveFirst()
    End Sub
    ''' <summary>
    ''' While either grid has focus, KeyPreview is switched off so that the form does not handle key
    ''' presses before the grid editors do. It is switched back on when the grid loses focus.
    ''' </summary>
    Private Sub GridViewCard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.LostFocus
        KeyPreview = True
    End Sub
    Private Sub GridViewSecure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewSecure_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' After the history search dialog closes, the focused secure row is filled from the IDCard
    ''' left in myFormParameterStrA.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick

        Dim myfrm As New Frm_seekarhistory
        myfrm.Location = New Point(159, 101)
        myfrm.ShowDialog(Me)
        ' KeyPreview is kept off again because focus returns to the grid after the dialog.
        KeyPreview = False
        ShowArhistory(myFormParameterStrA)
    End Sub

    Private Sub GridViewSecure_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSecure.CellValueChanged
        Dim myvalue As String
        ' Only edits made by the user, while mChkLoop is True, trigger the lookup. Edits in the
        ' column named SecuID are looked up as an IDCard.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "SecuID" Then
            myvalue = e.Value
            ShowArhistory(myvalue)
        End If
    End Sub
    ''' <summary>
    ''' Fills the focused secure row from the first Arhistory row whose IDCard matches. When nothing
    ''' matches, the row is left unchanged.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        Dim myComd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Dim mySql As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Arhistory Where IDCard=?"
            With myComd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDCard", SeekCode)
                myDa = .ExecuteReader
            End With
            myDa.Read()
            If myDa.HasRows Then
                ' mChkLoop is cleared here because writing SecuID raises CellValueChanged, which
                ' would otherwise call this method again for the same value.
                mChkLoop = False
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), myDa("IDCard"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), myDa("Artitle"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), myDa("Arname"))
                mChkLoop = True
            End If

            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    '===================================RIGHTBAR====================================================
    Private Sub BtnPerson_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BtnPerson.Click
        ' The person search dialog works like the contract search. After it closes, the value in
        ' myFormParameterStrA is passed to ShowPersoncode.
        Dim myfrm As New Frm_seekpersoncode
        myfrm.Location = New Point(159, 101)
        myfrm.ShowDialog(Me)
        ShowPersoncode(myFormParameterStrA)
        TxtPersoncode.Focus()
    End Sub
    Private Sub TxtPersoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' Leaving the person code box runs the same person lookup on the typed code.
        ShowPersoncode(TxtPersoncode.Text)
    End Sub

End Class
