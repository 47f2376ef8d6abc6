' Loads and edits one loan card on this form. ShowLoancard reads the header row from Loancardhead
' into the text boxes and combo boxes, and fills two grids from Loancarddetail and Loancardsecure.
' Lookup helpers fill person, sale, zone and ID card fields from their code tables. They run
' either when a code box loses focus or after a seek dialog leaves its pick in
' myFormParameterStrA. Every routine closes the shared myConn, reopens it from myStrConn, and
' closes it again before returning. The mChkLoop flag is cleared while code writes grid cells, so
' GridViewSecure_CellValueChanged ignores those writes.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form


#Region "Seek data"

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        ' The seek dialog is modal, so myFormParameterStrA is read only after it closes. If
        ' nothing was picked, an empty value makes ShowLoancard return without changes.
        Dim frm As New Frm_seekloancard
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowLoancard(myFormParameterStrA)
        ' Returning focus to the contract box means that leaving it later fires TxtDocno_Leave,
        ' which reloads whatever contract number it then holds.
        TxtContractno.Focus()
    End Sub

    ''' <summary>
    ''' Typing a contract number and tabbing away loads that card. If no Loancardhead row matches,
    ''' the controls keep their current contents.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ShowLoancard(TxtContractno.Text)
    End Sub
    ''' <summary>
    ''' Fills the whole form for one contract number. The header fields come from a data reader. The
    ''' detail and security grids come from data adapters on the same connection. mChkLoop stays
    ''' False for the whole load so grid events ignore the writes.
    ''' </summary>
    Private Sub ShowLoancard(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim sql As String

        Try
            ' An empty code exits before the Try does any work, so mChkLoop and the connection are
            ' left as they were.
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            ' myConn is shared by every routine on the form. Each one closes it if it is open and
            ' reopens it from myStrConn, so no state carries over from an earlier call.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                ' OleDb binds the ? placeholders by position, so the name given in AddWithValue is
                ' only a label.
                sql = "Select * From Loancardhead  Where Contractno=? "
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
                dr = .ExecuteReader
            End With

            ' Only the first matching row is read. HasRows then decides whether any field is
            ' touched.
            dr.Read()
            If dr.HasRows Then
                TxtContractno.Text = dr("Contractno")
                TxtDays.DateTime = dr("Days")
                TxtIDCard.Text = dr("IDCard")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
                ' Cardstatus, Stgroup, Interesttype and Paytype are stored as 1-based codes, while
                ' combo indexes start at 0. For example, a stored Paytype of 2 selects the second
                ' entry, index 1.
                ComboCardstatus.SelectedIndex = dr("Cardstatus") - 1
                ComboStgroup.SelectedIndex = dr("Stgroup") - 1
                TxtRefproduct.Text = dr("Refproduct")
                TxtQuan.Value = dr("Quan")
                TxtAmount.Value = dr("Amount")
                TxtPrice.Value = dr("Price")
                TxtDown.Value = dr("Down")
                TxtLoanmoney.Value = dr("Loanmoney")
                TxtInterestrate.Value = dr("Interestrate")
                ComboInteresttype.SelectedIndex = dr("Interesttype") - 1
                ComboPaytype.SelectedIndex = dr("Paytype") - 1
                TxtPaytypedes.Text = dr("Paytypedes")
                TxtPersoncode.Text = dr("Personcode")
                TxtPersonname.Text = dr("Personname")
                TxtZonecode.Text = dr("Zonecode")
                TxtZonedes.Text = dr("Zonedes")
                TxtSalecode.Text = dr("Salecode")
                TxtSaledes.Text = dr("Saledes")
                TxtComments.Text = dr("Comments")
                TxtPersonmoneycode.Text = dr("Personmoneycode")
                TxtPersonmoneyname.Text = dr("Personmoneyname")
                ' The reader must be closed before the adapters below run commands on myConn. An
                ' OleDb connection cannot run another command while a reader on it is still open.
                dr.Close()

                ' Ordering by Item makes the grid rows follow the item numbers that
                ' BtnAdjitemfile_Click assigns.
                Dim MyTextSearch As String = "Select * From Loancarddetail  Where Contractno=? Order by  Item"
                Dim da As New OleDbDataAdapter(MyTextSearch, myConn)
                da.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                Dim ds As New DataSet()
                ds.Clear()

                da.Fill(ds, "Loancarddetail")
                ' The grid is bound directly to the filled DataTable, so row adds and deletes in
                ' GridViewCard change this table.
                GridControlCard.DataSource = ds.Tables("Loancarddetail")

                MyTextSearch = "Select * From Loancardsecure  Where Contractno=? "
                da = New OleDbDataAdapter(MyTextSearch, myConn)
                da.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                ' A fresh DataSet keeps the security rows in their own table, separate from the
                ' detail table bound above.
                ds = New DataSet()
                da.Fill(ds, "Loancardsecure")
                GridControlSecure.DataSource = ds.Tables("Loancardsecure")


            End If
            dr.Close()
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Print"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Prints the current contract through a Stimulsoft report. It runs only when mCanprint is set,
    ''' and only when View_loancard has rows for the contract number in the text box.
    ''' </summary>
    Private Sub PrintData()
        Dim mStrSql As String
        Dim mTransaction As OleDbTransaction
        Dim myReportName As String
        Dim myReport As StiReport

        If Not (mCanprint) Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mStrSql = "Select * From View_loancard  Where Contractno=? "
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(mStrSql, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim ds As DataSet = New DataSet
            da.Fill(ds, "View_loancard")

            ' With no rows the method stops before the report is loaded or SaveLog is called, so
            ' nothing is logged for an empty print.
            If ds.Tables("View_loancard").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            'load report
            myReportName = MyReportPath & "\Rep_loancard.mrt"

            ' The transaction is opened on myConn and passed to SaveLog with code P. It is
            ' committed only after the report window has been shown.
            mTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", mTransaction)

            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(myReportName)
            ' The report script is compiled before the Companyname and Printname variables are
            ' set, because Item assigns into the compiled report.
            myReport.Compile()

            myReport.Item("Companyname") = myCompanyName
            myReport.Item("Printname") = myUserName
            ' RegData supplies the filled DataSet as the report's data source, under the table
            ' name View_loancard.
            myReport.RegData(ds) 'report
            myReport.Show()
            mTransaction.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Design"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the report designer on the same report file and data as PrintData. It runs only when
    ''' mCandesign is set. It does not check for an empty result and does not compile the report
    ''' first.
    ''' </summary>
    Private Sub DesignReport()
        Dim mStrSql As String
        Dim myReportName As String
        Dim myReport As StiReport
        Dim mTransaction As OleDbTransaction

        If Not (mCandesign) Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            mStrSql = "Select * From View_loancard  Where Contractno=? "
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(mStrSql, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
            Dim ds As DataSet = New DataSet
            da.Fill(ds, "View_loancard")

            'load report 
            myReportName = MyReportPath & "\Rep_loancard.mrt"

            mTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Code S is passed to SaveLog here, where PrintData passes P.
            Call SaveLog("S", mTransaction)

            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(myReportName)

            myReport.RegData(ds) 'report
            myReport.Design()
            mTransaction.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Exit"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

#Region "GridCardLike"

    ''' <summary>
    ''' Adds a blank row to the security grid. mChkLoop is cleared first so that writing empty
    ''' strings into the four columns does not trigger the ID card lookup in
    ''' GridViewSecure_CellValueChanged.
    ''' </summary>
    Private Sub BtnAdditemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemlike.Click
        mChkLoop = False

        GridViewSecure.AddNewRow()
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), "")
        GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Relations"), "")

        mChkLoop = True
    End Sub

    Private Sub BtnDeleteitemlike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitemlike.Click
        ' Removes the focused row from the bound Loancardsecure table only. No database delete is
        ' issued here.
        GridViewSecure.DeleteRow(GridViewSecure.FocusedRowHandle)
    End Sub



    Private Sub BtnDeleteitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCard.Click
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)

    End Sub
    ''' <summary>
    ''' Renumbers Item from 1 upward in the grid's current row order. For example, after the middle
    ''' one of three rows is deleted, the remaining rows become 1 and 2.
    ''' </summary>
    Private Sub BtnAdjitemfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemCard.Click

        Dim o As Integer
        GridViewCard.MoveFirst()

        ' RowCount is read once when the loop starts. MoveNext advances the focused row, so each
        ' pass writes Item on the next row.
        For o = 1 To GridViewCard.RowCount
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), o)
            GridViewCard.MoveNext()
        Next
        GridViewCard.MoveFirst()
    End Sub
#End Region

#Region "Form common"
    ''' <summary>
    ''' KeyPreview is off while a grid has focus, so the form does not see key presses before the
    ''' grid does. The grid KeyDown handlers below then handle the function keys themselves.
    ''' LostFocus turns KeyPreview back on.
    ''' </summary>
    Private Sub GridViewCard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCard.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub GridViewSecure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewSecure_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSecure.LostFocus
        Me.KeyPreview = True
    End Sub
#End Region

#Region "Function Save Delete Find Clear"
    ''' <summary>
    ''' Maps function keys to form actions while the detail grid has focus: F2 SaveData, F3
    ''' DeleteData, F4 ClearText, F5 PrintData, F6 DesignReport, F9 close the form.
    ''' </summary>
    Private Sub GridViewCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewCard.KeyDown

        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()

    End Sub
    ''' <summary>
    ''' Uses the same key map as GridViewCard_KeyDown, for when the security grid has focus.
    ''' </summary>
    Private Sub GridViewSecure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSecure.KeyDown

        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()

    End Sub
#End Region

#Region "Seekarhistory"

    ''' <summary>
    ''' The button inside a security grid cell opens the ID card seek dialog. The pick is then
    ''' written into the focused security row through ShowArhistory.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim frm As New Frm_seekarhistory
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Me.KeyPreview = False
        ShowArhistory(myFormParameterStrA)
    End Sub

    Private Sub GridViewSecure_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSecure.CellValueChanged
        Dim mSeekcode As String
        ' Writes made by code clear mChkLoop, so only user edits reach the lookup below.
        If Not (mChkLoop) Then Exit Sub

        ' Only edits to SecuID start a lookup. Edits to title, name or Relations pass through
        ' unchanged.
        If e.Column.Name = "SecuID" Then
            mSeekcode = e.Value
            ShowArhistory(mSeekcode)
        End If
    End Sub

    ''' <summary>
    ''' Looks up an ID card in Arhistory and copies IDCard, Artitle and Arname into the focused
    ''' security row. The Relations cell is left untouched.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Arhistory Where IDCard=?"
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", SeekCode)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                ' mChkLoop is cleared around these writes because writing SecuID would otherwise
                ' raise CellValueChanged and repeat this lookup.
                mChkLoop = False
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("SecuID"), dr("IDCard"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secutitle"), dr("Artitle"))
                GridViewSecure.SetFocusedRowCellValue(GridViewSecure.Columns("Secuname"), dr("Arname"))
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Personcode"

    Private Sub BtnPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPerson.Click
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowPersoncode(myFormParameterStrA)
        TxtPersoncode.Focus()
    End Sub
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ShowPersoncode(TxtPersoncode.Text)
    End Sub


    ''' <summary>
    ''' Fills the person code and name from the Personcode table. An unknown code leaves both boxes
    ''' unchanged.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Personcode Where Personcode=?"
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                mChkLoop = False
                TxtPersoncode.Text = dr("Personcode")
                TxtPersonname.Text = dr("Personname")
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Sale Code"
    ''' <summary>
    ''' Uses the person seek dialog, and ShowSale below then reads from the same Personcode table.
    ''' </summary>
    Private Sub BtnArsector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale.Click
        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowSale(myFormParameterStrA)
        TxtSalecode.Focus()
    End Sub
    Private Sub TxtSalecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalecode.Leave
        ShowSale(TxtSalecode.Text)
    End Sub



    ''' <summary>
    ''' Runs the same query as ShowPersoncode but writes the result into the sale code and sale
    ''' description boxes.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Personcode Where Personcode=?"
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                mChkLoop = False
                TxtSalecode.Text = dr("Personcode")
                TxtSaledes.Text = dr("Personname")
                mChkLoop = True
            End If
            myConn.Close()
        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region "Zone Code"
    Private Sub BtnArbusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZone.Click
        Dim frm As New Frm_seekzonecode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowZonecode(myFormParameterStrA)
    End Sub
    Private Sub TxtZonecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZonecode.Leave
        ShowZonecode(TxtZonecode.Text)
    End Sub


    ''' <summary>
    ''' Fills the zone code and description from the Zonecode table. Unlike the person lookups, it
    ''' leaves mChkLoop untouched.
    ''' </summary>
    Private Sub ShowZonecode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Zonecode Where Zonecode=?"
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@Zonecode", SeekCode)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                TxtZonecode.Text = dr("Zonecode")
                TxtZonedes.Text = dr("Zonedes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "IDCard"
    Private Sub BtnIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDCard.Click
        Dim frm As New Frm_seekarhistory
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowIDCard(myFormParameterStrA)
        TxtIDCard.Focus()
    End Sub
    Private Sub TxtIDCard_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIDCard.Leave
        ShowIDCard(TxtIDCard.Text)
    End Sub


    ''' <summary>
    ''' Fills the customer's ID card, title and name from Arhistory. Security grid lookups use the
    ''' same table through ShowArhistory.
    ''' </summary>
    Private Sub ShowIDCard(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Arhistory Where IDCard=? "
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.AddWithValue("@IDCard", SeekCode)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                TxtIDCard.Text = dr("IDCard")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Auto run doc"
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' mChkrundoc is set to Y before the next number is generated. Rundoc itself only checks
        ' myRunDoc.
        mChkrundoc = "Y"
        Rundoc()
        TxtContractno.Focus()
    End Sub


    ''' <summary>
    ''' Proposes the next contract number from the first row of the Docno table. It does not write
    ''' back to Docno, so the stored counter is unchanged here.
    ''' </summary>
    Private Sub Rundoc()
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim mStr As String

        ' When myRunDoc is N, automatic numbering is off and the contract number box is left as
        ' typed.
        If myRunDoc = "N" Then Exit Sub
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            With cmd
                mStr = "Select * From Docno"
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then

                ' The number is the prefix in Loancarddocref followed by RunDigit applied to the
                ' stored counter plus one. For example, a stored Loancarddocrun of 41 passes 42 to
                ' RunDigit.
                TxtContractno.Text = dr("Loancarddocref") & RunDigit(dr("Loancarddocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region


#Region "Cal Amount"

    ''' <summary>
    ''' Price is recalculated as quantity times Amount when the quantity box loses focus. For
    ''' example, 3 × 250 gives 750. Changing Amount alone does not update Price until the quantity
    ''' box is left again.
    ''' </summary>
    Private Sub TxtQuan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQuan.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

#End Region

End Class
