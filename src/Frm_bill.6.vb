' Handles the bill form's cancel, lookup, print, report-design and grid-editing actions against an
' OleDb database. CancelData validates the form, opens the shared myConn and starts one
' transaction. It then calls RecallData to undo the item, service and deposit changes tied to the
' bill reference, marks the bill cancelled, reopens the card head if any installments are open
' again, logs and commits. Every lookup and print routine closes and reopens the same shared
' myConn from myStrConn, discarding whatever state another routine left. Seek dialogs hand their
' choice back through myFormParameterStrA, which the caller reads after ShowDialog returns.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Part CancelData"

    ''' <summary>
    ''' Reverses one bill's effects for a contract and reference number inside the caller's
    ''' transaction. It reads the bill's View_bill rows into parallel arrays, then reopens
    ''' installment items (paytype "01") or service rows (paytype "10"). When a deposit was used, it
    ''' restores each deposit item's cut amount. It neither commits nor rolls back; the caller
    ''' decides.
    ''' </summary>
    Private Sub RecallData(ByVal myConnChk As OleDbConnection, ByVal TrChk As OleDbTransaction, ByVal ChkContractno As String, ByVal ChkRefdoc As String)
        Dim mySqlCmd As New OleDb.OleDbCommand
        Dim myStrSql As String
        Dim myDs As OleDbDataReader
        Dim i, j As Integer
        ' The arrays hold 101 entries (indexes 0 to 100). A 102nd View_bill row raises an index
        ' exception, which reaches the caller's Catch and rolls back the whole cancel.
        Dim mySvCode(100) As String
        Dim mySvStart(100) As Integer
        Dim mySvEnd(100) As String
        ' Each row overwrites this value, so it keeps the last row's Depositmoney rather than a
        ' sum: rows of 500 and 500 leave 500.
        Dim mySvDeposit As Decimal

        With myConnChk
            ' CancelData has already opened the connection and begun TrChk, so this only acts for
            ' a caller that passes a closed connection.
            If .State = ConnectionState.Closed Then .Open()
        End With
        ' Select detail and Collect grid create array
        myStrSql = "Select * From View_bill Where Contractno=? And RefNo=? Order By Paytype "
        With mySqlCmd
            .CommandType = CommandType.Text
            .CommandText = myStrSql
            .Connection = myConnChk
            ' A command on a connection with a pending OleDb transaction must be enlisted in it,
            ' or execution throws.
            .Transaction = TrChk
            .Parameters.Clear()
            ' OleDb binds ? placeholders by position and ignores parameter names, so AddWithValue
            ' order must match the order of ? in the SQL.
            .Parameters.AddWithValue("@Contractno", ChkContractno)
            .Parameters.AddWithValue("@RefNo", ChkRefdoc)
            myDs = .ExecuteReader
        End With
        i = 0
        mySvDeposit = 0
        While myDs.Read
            mySvCode(i) = myDs!Paytype
            mySvStart(i) = myDs!Item
            mySvEnd(i) = myDs!Itemend
            mySvDeposit = myDs!Depositmoney
            i = i + 1
        End While
        ' The reader must be closed before any other command runs on this connection.
        myDs.Close()

        For j = 0 To i - 1
            ' Paytype "01" reopens the card installments Item through Itemend. For example, Item 3
            ' and Itemend 5 set items 3, 4 and 5 back to Status 'N', with RefNo cleared and
            ' Totalday 0.
            If mySvCode(j) = "01" Then
                myStrSql = "Update Arcarddetail Set Status='N',RefNo='',Totalday=0 "
                myStrSql &= " Where Contractno=? And "
                myStrSql &= "Item Between  ? And ? "
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConnChk
                    .Transaction = TrChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", ChkContractno)
                    .Parameters.AddWithValue("@ItemStart", mySvStart(j))
                    .Parameters.AddWithValue("@ItemEnd", mySvEnd(j))
                    .ExecuteNonQuery()
                End With
            End If
            ' Paytype "10" resets every service detail carrying this RefNo on any of the
            ' contract's service documents. The update is not range-limited, so repeating it for
            ' several "10" rows gives the same result.
            If mySvCode(j) = "10" Then
                'Collect model
                myStrSql = "Update Servicedetail Set Status='N' "
                myStrSql &= " Where Docno in (Select Docno From Servicehead Where Contractno=?" & _
                                                ") And Refno=?"
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConnChk
                    .Transaction = TrChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", ChkContractno)
                    .Parameters.AddWithValue("@Refno", ChkRefdoc)
                    .ExecuteNonQuery()
                End With
            End If
        Next

        'Collect deposit
        If mySvDeposit > 0 Then
            'select deposit
            myStrSql = "Select * From Depositref Where Contractno=? And RefNo=? "
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConnChk
                .Transaction = TrChk
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", ChkContractno)
                .Parameters.AddWithValue("@RefNo", ChkRefdoc)
                myDs = .ExecuteReader
            End With
            i = 0
            ' The deposit arrays also hold 101 entries each.
            Dim myDeposit(100) As Integer
            Dim myCut(100) As Decimal
            j = 0
            While myDs.Read
                myDeposit(j) = myDs!Item
                myCut(j) = myDs!Itemcut
                j = j + 1
            End While
            myDs.Close()

            ' These totals are declared outside the loop. If a Depositdetail row is missing or its
            ' fields are null, the previous item's values carry into the next calculation.
            Dim myPaydeposit As Decimal = 0
            Dim myCutdeposit As Decimal = 0
            Dim myRemain As Decimal = 0
            Dim mySvSataus As String = ""
            For i = 0 To j - 1
                'collect deposit
                myStrSql = "Select * From Depositdetail Where Contractno=? And Item=? "
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConnChk
                    .Transaction = TrChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", ChkContractno)
                    .Parameters.AddWithValue("@Item", myDeposit(i))
                    myDs = .ExecuteReader
                End With
                ' Read returns False when no row matches; HasRows guards the field access.
                myDs.Read()
                If myDs.HasRows Then
                    If Not IsDBNull(myDs!Deposit) Then myPaydeposit = myDs!Deposit
                    If Not IsDBNull(myDs!Cutdeposit) Then myCutdeposit = myDs!Cutdeposit
                End If
                myDs.Close()
                ' Gives back what this bill took from the deposit. For example, Deposit 1000,
                ' Cutdeposit 700 and a bill cut of 300 give Cutdeposit 400 and a remainder of 600,
                ' so Status becomes 'N'.
                myCutdeposit = myCutdeposit - myCut(i)
                myRemain = myPaydeposit - myCutdeposit
                ' A positive remainder marks the deposit as still available ('N'); zero or a
                ' negative remainder marks it used up ('Y').
                If myRemain > 0 Then
                    mySvSataus = "N"
                Else
                    mySvSataus = "Y"
                End If

                ' Parameter order below follows the placeholders: Cutdeposit, Depositremain,
                ' Status, Contractno, Item.
                myStrSql = "Update Depositdetail Set Cutdeposit=?" & _
                                          ",Depositremain=?,Status=?" & _
                                          " Where Contractno=? And Item=? "
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConnChk
                    .Transaction = TrChk
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Cutdeposit", myCutdeposit)
                    .Parameters.AddWithValue("@Depositremain", myRemain)
                    .Parameters.AddWithValue("@Status", mySvSataus)
                    .Parameters.AddWithValue("@Contractno", ChkContractno)
                    .Parameters.AddWithValue("@Item", myDeposit(i))
                    .ExecuteNonQuery()
                End With
            Next

            ' Removing the links after restoring prevents a second cancel of the same bill from
            ' subtracting the cuts again.
            myStrSql = "Delete From Depositref Where Refno=?" & _
                                " And Contractno=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConnChk
                .Transaction = TrChk
                .Parameters.Clear()
                .Parameters.AddWithValue("@Refno", ChkRefdoc)
                .Parameters.AddWithValue("@Contractno", ChkContractno)
                .ExecuteNonQuery()
            End With
        End If


    End Sub

    ''' <summary>
    ''' The toolbar delete cancels the bill through CancelData; no rows are deleted.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        CancelData()

    End Sub

    ''' <summary>
    ''' Cancels the displayed bill in a single transaction after permission, field and confirmation
    ''' checks.
    ''' </summary>
    Private Sub CancelData()
        Dim mySqlCmd As New OleDb.OleDbCommand
        Dim myStrSql As String
        Dim myDs As OleDbDataReader
        Dim myTr As OleDb.OleDbTransaction = Nothing
        Dim mySvStatus As Integer

        ' Returns silently when the user lacks edit permission.
        If mCanedit = False Then Exit Sub
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", _
                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จ โปรดตรวจสอบ ! ", "Message", _
                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtRefNo.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! ", "Message", _
                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No leaves the data untouched.
        If MessageBox.Show("ต้องการยกเลิกข้อมูลนี้หรือไม่ ?", "Message", _
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            With myConn
                ' Resets the shared connection so the transaction starts on a fresh open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' RecallData, the Billhead update, the card-status check and SaveLog all share myTr,
            ' so a failure in any of them rolls back all of them.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            RecallData(myConn, myTr, TxtContractno.Text, TxtRefNo.Text)

            ' Billstatus '2' marks every Billhead row with this RefNo as cancelled; the rows are
            ' kept.
            myStrSql = "Update  Billhead Set "
            myStrSql = myStrSql & "Billstatus='2' "
            myStrSql &= " Where RefNo=? "
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@RefNo", TxtRefNo.Text)
                .ExecuteNonQuery()
            End With

            ' Counts open items after RecallData has reopened this bill's items, so installments
            ' the bill had paid are counted too.
            mySvStatus = 0
            myStrSql = "Select Count(*) As ChkClose From Arcarddetail Where Contractno=?" & _
                                    " And Status='N' "
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                myDs = .ExecuteReader
            End With
            myDs.Read()
            If myDs.HasRows Then mySvStatus = myDs!ChkClose
            myDs.Close()

            ' Any open item sets the card head's Cardstatus to '1'. With a count of 0 the card
            ' head is left unchanged.
            If mySvStatus > 0 Then
                myStrSql = "Update Arcardhead Set Cardstatus='1' Where Contractno=?"
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    .ExecuteNonQuery()
                End With
            End If
            ' The "D" log entry is written inside the transaction, so it commits or rolls back
            ' with the cancellation.
            Call SaveLog("D", myTr)
            myTr.Commit()
            ' The form is cleared only after a successful commit, and only when myClearText is
            ' "Y".
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                           MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' If the failure came before BeginTransaction, myTr is Nothing and Rollback throws;
            ' the empty Catch swallows that.
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            ' Runs on success, failure and validation-free exits alike, so the shared connection
            ' is always closed here.
            myConn.Close()
        End Try

    End Sub


#End Region

#Region "Part Search"

    ''' <summary>
    ''' After the modal search dialog closes, loads the contract left in myFormParameterStrA.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim dlg As New Frm_seekarcard
        dlg.Location = New Point(159, 101)
        dlg.ShowDialog(Me)
        ShowArcard(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Leaving the contract box reloads customer details for the typed number.
    ''' </summary>
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ShowArcard(TxtContractno.Text)
    End Sub

    ''' <summary>
    ''' Fills the customer fields from Arcardhead, then the address and phone from Arhistory using
    ''' the card's IDCard. An empty code returns before any connection work.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim mySqlCmd As New OleDb.OleDbCommand
        Dim myStrSql As String
        Dim myDs As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            myStrSql = "Select * From Arcardhead  Where Contractno=? "
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                myDs = .ExecuteReader
            End With
            myDs.Read()
            If myDs.HasRows Then
                TxtContractno.Text = myDs!Contractno
                TxtIDCard.Text = myDs!IDCard
                TxtArtitle.Text = myDs!Artitle
                TxtArname.Text = myDs!Arname
                ' Taxtype is stored starting at 1 while combo indexes start at 0, so Taxtype 1
                ' selects index 0.
                ComboTaxtype.SelectedIndex = myDs!Taxtype - 1
                ComboArtype.Text = myDs!Artype
                myDs.Close()
                ' The command is reused for the second query, which is allowed only because the
                ' first reader was closed just above.
                myStrSql = "Select * From Arhistory  Where IDcard=? "
                With mySqlCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@IDcard", TxtIDCard.Text)
                    myDs = .ExecuteReader
                End With
                myDs.Read()
                If myDs.HasRows Then
                    TxtAraddr1.Text = myDs!Araddr1
                    TxtAraddr2.Text = myDs!Araddr2
                    TxtArtel.Text = myDs!Artel
                End If
                myDs.Close()
            End If
            ' Closing an already closed reader has no effect, so this covers the no-row path
            ' without harm.
            myDs.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "Part Print"

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Prints the bill for the current RefNo with a Stimulsoft report. It logs the print inside a
    ''' transaction that commits after the report is shown.
    ''' </summary>
    Private Sub PrintData()
        Dim myDa As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        Dim Mystr As String
        Dim myRpt As StiReport
        Dim myStrSql As String
        Dim myTr As OleDb.OleDbTransaction
        Dim mySumTotal As Decimal

        ' Returns silently without print permission.
        If mCanprint = False Then Exit Sub

        myRpt = New StiReport
        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only rows for the displayed reference number are loaded.
            myStrSql = "Select * From View_bill  Where RefNo=? "

            myDa = New OleDb.OleDbDataAdapter(myStrSql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@RefNo", TxtRefNo.Text)
            myDs = New DataSet
            myDa.Fill(myDs, "View_bill")


            ' With no rows it warns and exits; the Finally block still restores the cursor and
            ' closes the connection.
            If myDs.Tables("View_bill").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", _
                               MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' Takes the total from the first row only. The value is formatted to a string such as
            ' "1,234.50" and implicitly converted back to Decimal.
            mySumTotal = Format(myDs.Tables("View_bill").Rows(0).Item("Totalall"), "##,##0.00")

            ' This transaction exists only to hold the "P" log entry written by SaveLog.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", myTr)


            ' ComboArtype "N" selects the Rep_billtmp template with the short company name. Any
            ' other value uses Rep_bill with full company address, tax and phone details.
            If ComboArtype.Text = "N" Then
                Mystr = myReportPath & "\" & "Rep_billtmp.mrt"

                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(Mystr)
                ' The report is compiled before its variables are assigned through the indexer.
                myRpt.Compile()
                myRpt("Companyname") = myCompanySName
                myRpt("Printname") = myUserName
                myRpt("Thaibaht") = ThaiBaht(mySumTotal)
                ' Registers the dataset, whose table name View_bill the template's data source
                ' refers to.
                myRpt.RegData(myDs)

            Else
                Mystr = myReportPath & "\" & "Rep_bill.mrt"

                myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myRpt.Load(Mystr)
                myRpt.Compile()
                myRpt("Companyname") = myCompanyName
                myRpt("Companyaddr") = myCompanyAddr1 & myCompanyAddr2
                myRpt("Companytax") = myCompanyTax
                myRpt("Companytel") = myCompanyTel
                myRpt("Printname") = myUserName
                myRpt("Thaibaht") = ThaiBaht(mySumTotal)
                myRpt.RegData(myDs)

            End If
            myRpt.Show()

            ' Commit comes after Show, so an exception from Show skips the commit of the print
            ' log.
            myTr.Commit()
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

    ''' <summary>
    ''' Opens the report designer on the template matching ComboArtype. It loads all View_bill rows
    ''' ordered by RefNo, not just the current bill, as design data.
    ''' </summary>
    Private Sub DesignReport()
        Dim myDa As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        Dim Mystr As String
        Dim myrpt As StiReport
        Dim myStrSql As String
        Dim myTr As OleDb.OleDbTransaction

        If mCandesign = False Then Exit Sub

        myrpt = New StiReport

        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From View_bill  Order By RefNo"

            myDa = New OleDb.OleDbDataAdapter(myStrSql, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "View_bill")

            If ComboArtype.Text = "N" Then
                Mystr = myReportPath & "\" & "Rep_billtmp.mrt"
            Else
                Mystr = myReportPath & "\" & "Rep_bill.mrt"
            End If

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Logs the design action as "S" inside its own transaction.
            Call SaveLog("S", myTr)

            myrpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myrpt.Load(Mystr)
            ' The template is loaded without Compile; only the data is registered before the
            ' designer opens.
            myrpt.RegData(myDs)

            myrpt.Design()

            myTr.Commit()
            myConn.Close()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


#End Region

#Region "Part Exit"

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Part Grid & Details"

    Private Sub BtnDeletePay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeletePay.Click
        ' Removes whichever payment row has focus; no database change happens here.
        GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
    End Sub

    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        ' With KeyPreview off, form-level key handling no longer sees keys before the grid, so
        ' editing keys reach the grid. LostFocus turns it back on.
        KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub

    Private Sub GridViewPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewPay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        Dim dlg As New Frm_seekpersoncode
        dlg.Location = New Point(159, 101)
        dlg.ShowDialog(Me)
        ShowPerson(myFormParameterStrA)
        TxtUsercode.Focus()
    End Sub

    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ShowPerson(TxtUsercode.Text)
    End Sub

    ''' <summary>
    ''' Looks up a person code and fills the code and name boxes. An unknown code leaves both
    ''' unchanged.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim mySqlCmd As New OleDb.OleDbCommand
        Dim myStrSql As String
        Dim myDs As OleDbDataReader
        Try

            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Personcode Where Personcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                myDs = .ExecuteReader
            End With
            myDs.Read()
            If myDs.HasRows Then
                TxtUsercode.Text = myDs!Personcode
                TxtUsername.Text = myDs!Personname
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' The mChkrundoc flag is set before generating the number.
        mChkrundoc = "Y"
        RunRefdoc()
        TxtDays.Focus()
    End Sub

    ''' <summary>
    ''' Proposes the next reference number from the Docno table's prefix and run counter. It only
    ''' fills TxtRefNo and never updates the counter. It does nothing when myRunDoc is "N".
    ''' </summary>
    Private Sub RunRefdoc()
        Dim mySqlCmd As New OleDb.OleDbCommand
        Dim myStrSql As String
        Dim myDs As OleDbDataReader

        If myRunDoc = "N" Then Exit Sub
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Docno"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                myDs = .ExecuteReader
            End With
            myDs.Read()
            If myDs.HasRows Then
                ' Uses the first Docno row: Refnodocref followed by RunDigit applied to
                ' Refnodocrun + 1. For example, a counter of 41 passes 42.
                TxtRefNo.Text = myDs!Refnodocref & RunDigit(myDs!Refnodocrun + 1)
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Adds a detail row with empty or zero defaults. mChkLoop is False while the defaults are set
    ''' and True afterwards.
    ''' </summary>
    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        mChkLoop = False
        GridViewDetail.AddNewRow()
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "")
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
        mChkLoop = True
        ' The second AddNewRow ends editing of the row just filled. Deleting the focused row then
        ' removes the fresh blank row and keeps the defaults row.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        ' Tax totals are recalculated after each row is added or removed.
        CalTax()

    End Sub

    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
    End Sub

    Private Sub BtnRundoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRundoc.Click
        ' Sets mChkruntemp to "Y" before RunDoc generates the document number.
        mChkruntemp = "Y"
        RunDoc()
        TxtDocno.Focus()
    End Sub

#End Region

End Class
