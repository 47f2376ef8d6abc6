' Code-behind for a tax-invoice form, backed by OLE DB tables and views. It covers cancelling an
' invoice, printing and designing its report, filling customer, staff and invoice fields from
' lookups, generating the next document number, and adding or removing detail rows. Every database
' routine closes and reopens the shared myConn from myStrConn, so each starts on a fresh
' connection. Lookups open a modal search form and then load the code found in
' myFormParameterStrA. Cancel, print and design each write a log entry through SaveLog inside an
' OleDbTransaction, using the codes "D", "P" and "S".
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask


Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

#Region "แผงกดปุ่มด่านบน"


    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        CancelData()
    End Sub
    ''' <summary>
    ''' Cancels the invoice in TxtDocno by marking it as status '2' rather than removing the header
    ''' row. It runs only when mCandelete is set, both the contract and document numbers are filled
    ''' in, and the user confirms.
    ''' </summary>
    Private Sub CancelData()
        Dim sql As String
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim Tran As OleDbTransaction
        If mCandelete = False Then
            Exit Sub
        End If
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบกำกับภาษี โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการยกเลิกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The header is read first so a document number that doesn't exist is reported before
            ' any transaction starts. The reader is closed before BeginTransaction because the
            ' same connection is reused for the writes.
            sql = "Select * From Billtaxhead  Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            dr.Close()


            ' RecallData, the status update and the log entry all share this ReadCommitted
            ' transaction. Either all three take effect at Commit, or the Catch rolls them back
            ' together.
            Tran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            RecallData(myConn, Tran, TxtContractno.Text, TxtDocno.Text)

            sql = "Update Billtaxhead  Set Billstatus='2' Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = Tran
                .ExecuteNonQuery()
            End With

            SaveLog("D", Tran)

            ' ClearText runs only after a successful commit, so on failure the form keeps the
            ' values the user entered.
            Tran.Commit()
            ClearText()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own empty Try so that any error from Rollback itself can't
            ' replace the message already shown.
            Try : Tran.Rollback() : Catch : End Try
        Finally
            ' Finally closes the connection on every path, including the early Exit Sub taken when
            ' the header isn't found.
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' After the modal card search closes, the chosen contract number in myFormParameterStrA is
    ''' loaded through ShowArcard.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim f As New Frm_seekarcard
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ShowArcard(myFormParameterStrA)
        TxtIDCard.Focus()
    End Sub

    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ShowArcard(TxtContractno.Text)
    End Sub


    ''' <summary>
    ''' Fills the customer fields from Arcardhead by contract number, then fills address and phone
    ''' from Arhistory by the ID card just loaded. An empty code returns at once without opening the
    ''' connection.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim sql As String
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Arcardhead  Where Contractno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", SeekCode)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then
                ' A card whose Artype is "N" needs the user's confirmation. Answering No closes
                ' the reader and leaves the fields unchanged.
                If dr("Artype") = "N" Then
                    If MessageBox.Show("การ์ดนี้มีสถานะไม่มีการนำส่งต้องการทำงานต่อไปหรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        dr.Close()
                        Exit Sub
                    End If
                End If
                TxtContractno.Text = dr("Contractno")
                TxtIDCard.Text = dr("IDCard")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
                ' Taxtype is stored 1-based while the combo index is 0-based, so a stored 1
                ' selects index 0 and a stored 2 selects index 1.
                ComboTaxtype.SelectedIndex = CInt(dr("Taxtype")) - 1
                dr.Close()
                sql = "Select * From Arhistory  Where IDcard=? "
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@IDcard", TxtIDCard.Text)
                    .Connection = myConn
                    dr = .ExecuteReader
                End With
                dr.Read()
                ' The address fields change only when an Arhistory row exists. Otherwise they keep
                ' their earlier values.
                If dr.HasRows Then
                    TxtAraddr1.Text = dr("Araddr1")
                    TxtAraddr2.Text = dr("Araddr2")
                    TxtArtel.Text = dr("Artel")
                End If
                dr.Close()
            End If
            dr.Close()
            myConn.Close()
            TxtIDCard.Focus()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Prints the current invoice from View_billtax filtered by TxtDocno, and only when mCanprint
    ''' is set. If no rows are found, it warns and stops before any log entry is written.
    ''' </summary>
    Private Sub PrintData()
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim Criteria As String
        Dim sql As String
        Dim Report As New StiReport
        Dim Tran As OleDbTransaction
        Dim totalpayment As Decimal
        If mCanprint = False Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From View_billtax  Where Docno=? "
            da = New OleDbDataAdapter(sql, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            ds = New DataSet
            da.Fill(ds, "View_billtax")
            If ds.Tables("View_billtax").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' Totalall from the first row is formatted to two decimals and converted back to
            ' Decimal, so 1234.567 becomes 1234.57. That rounded amount is what ThaiBaht receives
            ' for the amount-in-words field.
            totalpayment = Format(ds.Tables("View_billtax").Rows(0).Item("Totalall"), "##,##0.00")

            ' The "P" log entry is written in this transaction, which is committed only after
            ' Report.Show returns. An exception while loading, compiling or showing the report
            ' therefore leaves the entry uncommitted.
            Tran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            SaveLog("P", Tran)
            Criteria = myReportPath & "\Rep_billtax.mrt"
            Report.ScriptLanguage = StiReportLanguageType.Vb
            ' The report template is loaded from myReportPath and compiled before its named
            ' variables are assigned. The company details, printing user and amount text are then
            ' set, and the filled DataSet is registered as the data source.
            Report.Load(Criteria)
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("Companyaddr") = myCompanyAddr1 & myCompanyAddr2
            Report("Companytax") = myCompanyTax
            Report("Companytel") = myCompanyTel
            Report("Printname") = myUserName
            Report("Thaibaht") = ThaiBaht(totalpayment)
            Report.RegData(ds)
            Report.Show()

            Tran.Commit()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the report designer on the same template, gated by mCandesign. It registers every
    ''' View_billtax row ordered by Docno, not just the current invoice, so the designer has the
    ''' full data set to preview against.
    ''' </summary>
    Private Sub DesignReport()
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim Criteria As String
        Dim SqlForReport As String
        Dim Report As New StiReport
        Dim Tran As OleDbTransaction
        If mCandesign = False Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SqlForReport = "Select * From View_billtax  Order By Docno "
            da = New OleDbDataAdapter(SqlForReport, myConn)
            ds = New DataSet
            da.Fill(ds, "View_billtax")
            Criteria = myReportPath & "\Rep_billtax.mrt"
            Tran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The "S" log entry is committed only after Report.Design returns without an
            ' exception.
            SaveLog("S", Tran)
            Report.ScriptLanguage = StiReportLanguageType.Vb
            Report.Load(Criteria)
            Report.RegData(ds)
            Report.Design()
            Tran.Commit()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is turned off while the detail grid has focus, so keys typed in the grid aren't
    ''' first handled at form level. It is turned back on when the grid loses focus.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Same lookup pattern as the card search: the modal person search leaves its code in
    ''' myFormParameterStrA, which ShowPerson then loads.
    ''' </summary>
    Private Sub BtnSeekUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        Dim f As New Frm_seekpersoncode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ShowPerson(myFormParameterStrA)
        TxtUsercode.Focus()
    End Sub

    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ShowPerson(TxtUsercode.Text)
    End Sub

    ''' <summary>
    ''' Fills the user code and name from Personcode. If nothing matches, the fields keep whatever
    ''' was typed.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim sql As String
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Personcode Where Personcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then
                TxtUsercode.Text = dr("Personcode")
                TxtUsername.Text = dr("Personname")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


#End Region

#Region "GenDocno"
    ''' <summary>
    ''' Sets mChkrundoc to "Y" before generating the number, so other code on the form can tell the
    ''' document number was produced automatically.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        RunRefdoc()
        TxtDays.Focus()
    End Sub

    ''' <summary>
    ''' Builds the next document number from the first row of the Docno table: the Billtaxdocref
    ''' prefix followed by RunDigit of Billtaxdocrun plus one. A stored run of 41, for example,
    ''' passes 42 to RunDigit. Nothing happens when myRunDoc is "N". The counter is only read here.
    ''' </summary>
    Private Sub RunRefdoc()
        Dim sql As String
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Docno"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then
                TxtDocno.Text = CStr(dr("Billtaxdocref") & RunDigit(CInt(dr("Billtaxdocrun") + 1)))
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "AddDelDetail"
    ''' <summary>
    ''' Adds a detail row with blank text fields and zero amounts, then recalculates the totals
    ''' through CalTax. mChkLoop stays False while the row is being built and is set back to True
    ''' once the totals are recalculated.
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
        ' The second AddNewRow moves the grid off the row just filled, which keeps it with its
        ' defaults. DeleteRow on the focused handle then discards the extra blank row that
        ' AddNewRow created.
        GridViewDetail.AddNewRow()
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes the focused detail row and recalculates the totals, so the summary fields match the
    ''' remaining rows.
    ''' </summary>
    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        CalTax()
    End Sub
#End Region


#Region "ShowDocTax"
    ''' <summary>
    ''' The modal invoice search leaves its chosen document number in myFormParameterStrA, which
    ''' ShowBill then loads.
    ''' </summary>
    Private Sub BtnSeekDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim f As New Frm_seekbilltax
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ShowBill(myFormParameterStrA)
        TxtDocno.Focus()
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ShowBill(TxtDocno.Text)
    End Sub

    ''' <summary>
    ''' Loads an invoice header from Billtaxhead into the form fields, then binds its Billtaxdetail
    ''' rows to the grid. mChkLoop is False during the load and set back to True on both the success
    ''' and error paths. An unknown document number leaves the fields and the grid as they were.
    ''' </summary>
    Private Sub ShowBill(ByVal SeekCode As String)
        Dim sql As String
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Try
            If SeekCode.Length = 0 Then Exit Sub

            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Billtaxhead  Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", SeekCode)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            If dr.HasRows Then
                TxtDocno.Text = dr("Docno")
                TxtDays.DateTime = CDate(dr("Days"))
                TxtContractno.Text = dr("Contractno")
                TxtIDCard.Text = dr("IDCard")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
                TxtAraddr1.Text = dr("Araddr1")
                TxtAraddr2.Text = dr("Araddr2")
                TxtArtel.Text = dr("Artel")
                ' Same 1-based to 0-based mapping as in ShowArcard: a stored Taxtype of 1 selects
                ' the first combo entry.
                ComboTaxtype.SelectedIndex = dr("Taxtype") - 1
                TxtTaxrate.Value = dr("Taxrate")
                TxtTotalpay.Value = dr("Totalpay")
                TxtTotalreduce.Value = dr("Totalreduce")
                TxtReduceclose.Value = dr("Reduceclose")
                TxtTotalamount.Value = dr("Totalamount")
                TxtTotaltrade.Value = dr("Totaltrade")
                TxtTotaltax.Value = dr("Totaltax")
                TxtTotalall.Value = dr("Totalall")
                TxtUsercode.Text = dr("Usercode")
                TxtUsername.Text = dr("Username")
                TxtComments.Text = dr("Comments")

                ' The header reader must be closed before the adapter runs its own query on the
                ' same connection.
                dr.Close()
                sql = "Select * From Billtaxdetail  Where Docno=? "
                da = New OleDbDataAdapter(sql, myConn)
                da.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                ds = New DataSet
                ds.Clear()
                da.Fill(ds, "Billtaxdetail")
                ' The grid is bound to a new DataTable on each load, so rows from a previously
                ' shown invoice don't carry over.
                GridControlDetail.DataSource = ds.Tables("Billtaxdetail")
            End If
            dr.Close()
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
