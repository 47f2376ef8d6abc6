' Lets a user enter, edit, delete and print deposit records for one contract number: a Deposithead
' row, its Depositdetail lines and its Depositref lines. The form loads permission flags at
' start-up and then fills both grids with blank template rows. Leaving the contract field loads an
' existing deposit, or else pulls customer data from Arcardhead and Arhistory. Save either inserts
' or replaces all three tables inside one transaction, and every save, delete, print or design
' action writes a Programlog row in that same transaction. All database work shares the global
' myConn, which each method closes if open, reopens from myStrConn and closes again when done.
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

''' <summary>
''' Form class; the field values below are shared by the key handlers, the grid event handlers and
''' the database methods.
''' </summary>
Public Class Frm_deposit
   ''' <summary>
   ''' The six permission flags start as True, so a user with no matching Permission row keeps full
   ''' access; CleckPermission overwrites them from the row when one exists, and SaveData, AddData,
   ''' EditData, DeleteData, PrintData and DesignReport each check their own flag first.
   ''' </summary>
   Dim mCanopen As Boolean = True
   Dim mCanadd As Boolean = True
   Dim mCanedit As Boolean = True
   Dim mCandelete As Boolean = True
   Dim mCanprint As Boolean = True
   Dim mCandesign As Boolean = True
   ''' <summary>
   ''' Guard read by GridViewDetail_CellValueChanged: it is set to False while ClearText, ShowArcard
   ''' and BtnAddDetail_Click write cells, so those writes do not trigger the Depositremain
   ''' recalculation, and it is set back to True afterwards.
   ''' </summary>
   Dim mChkLoop As Boolean = True
   Dim mChkrundoc As String = "N"
   Dim mChkruntemp As String = "N"

   ''' <summary>
   ''' Form-level shortcuts, which only run while KeyPreview is True. Enter and Down move focus
   ''' forward with Tab, Up sends Shift+Tab to move back, and F2 to F9 call the same methods as the
   ''' toolbar buttons.
   ''' </summary>
   Private Sub Frm_deposit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      If e.KeyCode = Keys.Enter Then
         SendKeys.SendWait("{Tab}")
      ElseIf e.KeyCode = Keys.Down Then
         SendKeys.SendWait("{Tab}")
      ElseIf e.KeyCode = Keys.Up Then
         SendKeys.SendWait("+{Tab}")
      ElseIf e.KeyCode = Keys.F2 Then
         SaveData()
      ElseIf e.KeyCode = Keys.F3 Then
         DeleteData()
      ElseIf e.KeyCode = Keys.F4 Then
         ClearText()
      ElseIf e.KeyCode = Keys.F5 Then
         PrintData()
      ElseIf e.KeyCode = Keys.F6 Then
         DesignReport()
      ElseIf e.KeyCode = Keys.F9 Then
         Me.Close()
      End If
   End Sub

   ''' <summary>
   ''' After KeyDown has turned Enter into a Tab, the Enter character itself is marked handled, so
   ''' no control gets it.
   ''' </summary>
   Private Sub Frm_deposit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
      If e.KeyChar = Chr(13) Then
         e.Handled = True
      End If
   End Sub

   ''' <summary>
   ''' Sets the button tooltips, then applies permissions before ClearText, so the toolbar is
   ''' already enabled or disabled when the blank template grids appear.
   ''' </summary>
   Private Sub Frm_deposit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ToolTip.SetToolTip(BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
      ToolTip.SetToolTip(BtnAddDetail, "เพิ่มรายการ")
      ToolTip.SetToolTip(BtnDeleteDatail, "ลบรายการ")
      ToolTip.SetToolTip(BtnAdjitemDetail, "เรียงรายการ")

      ToolTip.SetToolTip(BtnAddRef, "เพิ่มรายการ")
      ToolTip.SetToolTip(BtnDeleteRef, "ลบรายการ")
      ToolTip.SetToolTip(BtnAdjitemRef, "เรียงรายการ")

      ' Permissions must be read before any data action is possible, because the flags gate every
      ' later save, delete and report call.
      CleckPermission()
      ClearText()
   End Sub

   ''' <summary>
   ''' Reads one Permission row for the current user code and this form's Name, copies its six
   ''' Boolean columns into the m-flags and disables the matching toolbar buttons. If the row is
   ''' missing, the defaults of True remain.
   ''' </summary>
   Private Sub CleckPermission()
      Dim Command As New OleDb.OleDbCommand
      Dim TrxReader As OleDb.OleDbDataReader
      Dim strSql As String, Formname As String

      Formname = Me.Name
      Try

         ' Reopening from myStrConn on every call means this method does not depend on whatever
         ' state a previous method left the shared connection in.
         If myConn.State = ConnectionState.Open Then myConn.Close()
         myConn.ConnectionString = myStrConn : myConn.Open()
         ' Both values are passed as positional OleDb parameters, so the order in which they are
         ' added must match the order of the ? marks.
         strSql = "Select * From Permission Where Personcode=? "
         strSql &= "And Formname=?"
         With Command
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Parameters.AddWithValue("?", myUserCode)
            .Parameters.AddWithValue("?", Formname)
            TrxReader = .ExecuteReader
         End With
         ' Only the first row is read; if the user has more than one row for the same form, the
         ' extra rows are ignored.
         TrxReader.Read()
         If TrxReader.HasRows Then
            mCanopen = CBool(TrxReader("Canopen"))
            mCanadd = CBool(TrxReader("Canadd"))
            mCanedit = CBool(TrxReader("Canedit"))
            mCandelete = CBool(TrxReader("Candelete"))
            mCanprint = CBool(TrxReader("Canprint"))
            mCandesign = CBool(TrxReader("Candesign"))

            ' Save is disabled only when both add and edit are denied, because SaveData can take
            ' either path depending on whether the contract already exists.
            If mCanadd = False And mCanedit = False Then
               ToolStripSave.Enabled = False
            End If
            If mCandelete = False Then
               ToolStripDel.Enabled = False
            End If
            If mCanprint = False Then
               ToolStripPrint.Enabled = False
            End If
            If mCandesign = False Then
               ToolStripDesign.Enabled = False
            End If
            If mCanopen = False Then
               myConn.Close()
            End If
         End If
         myConn.Close()
      Catch ex As Exception
         MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         myConn.Close()
      End Try
   End Sub

   Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
      ClearText()
   End Sub

   ''' <summary>
   ''' Resets the header fields, reloads the blank grids and returns to the first tab with the
   ''' contract field focused. mChkLoop is held False for the whole reset.
   ''' </summary>
   Private Sub ClearText()
      mChkLoop = False
      TxtContractno.Text = ""
      TxtIDCard.Text = ""
      TxtArtitle.Text = ""
      TxtArname.Text = ""
      TxtAraddr1.Text = ""
      TxtAraddr2.Text = ""
      TxtArtel.Text = ""
      TxtPayround.Value = 0

      ' SetTemp rebinds both grids, so any lines that were on screen are discarded without being
      ' saved.
      SetTemp()
      TabControl1.SelectedTab = TabPage1
      TxtContractno.Focus()
      mChkLoop = True
   End Sub

   ''' <summary>
   ''' Binds each grid to the column layout of its table by selecting the rows whose key is 'Blank'.
   ''' It then appends template rows, numbered from Item 1, that the user can type into: 19 detail
   ''' rows dated today with zero amounts and Status "N", and 24 ref rows with an empty RefNo and
   ''' Itemcut 0.
   ''' </summary>
   Private Sub SetTemp()
      Dim Ad As OleDb.OleDbDataAdapter
      Dim Ds As DataSet
      Dim i As Integer
      Dim strSql As String

      Try
         ' Unlike the other methods, this one replaces myConn with a new OleDbConnection object,
         ' so every later caller works with that new instance.
         If myConn.State = ConnectionState.Open Then myConn.Close()
         myConn = New OleDb.OleDbConnection(myStrConn)
         myConn.Open()

         ' The 'Blank' filter is used here only to obtain a DataTable with the Depositdetail
         ' schema that the grid columns can bind to.
         strSql = "Select * From Depositdetail  Where Contractno='Blank'"
         Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
         Ds = New DataSet
         Ds.Clear()
         Ad.Fill(Ds, "Depositdetail")
         Me.GridControlDetail.DataSource = Ds.Tables("Depositdetail")
         ' Each AddNewRow moves focus to the new row, so SetFocusedRowCellValue fills that row. A
         ' template row keeps Deposit 0, so AddData and EditData skip it unless the user enters an
         ' amount.
         For i = 1 To 19
            GridViewDetail.AddNewRow()
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), i)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Days"), Date.Now.Date)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "")
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Deposit"), 0.00)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Cutdeposit"), 0.00)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Depositremain"), 0.00)
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Status"), "N")
         Next i
         Me.GridViewDetail.MoveFirst()

     ' Same technique for the reference grid. Template rows keep Itemcut 0, which the save loops
     ' use to tell them apart from real lines.
     strSql = "Select * From Depositref  Where RefNo='Blank'"
         Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
         Ds = New DataSet
         Ds.Clear()
         Ad.Fill(Ds, "Depositref")
         Me.GridControlRef.DataSource = Ds.Tables("Depositref")
         For i = 1 To 24
            GridViewRef.AddNewRow()
            Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("Item"), i)
            Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("RefNo"), "")
            Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("Itemcut"), 0.00)
        Next i
         Me.GridViewRef.MoveFirst()
        myConn.Close()

      Catch ex As Exception
         MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         myConn.Close()
      End Try
   End Sub

    Private Sub ToolStripSave_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ToolStripSave.Click

        SaveData()
    End Sub

    ''' <summary>
    ''' Routes F2 and the Save button to an insert or an update. A Deposithead row with the typed
    ''' contract number means EditData; no row means AddData. Each of those paths then checks its
    ''' own permission flag.
    ''' </summary>
    Private Sub SaveData()
        Dim TrxReader As OleDb.OleDbDataReader
        Dim strSql As String

        Try
            ' Stops before any database access when the user may neither add nor edit.
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If

            Dim Cmd As New OleDb.OleDbCommand

            ' The existence check runs on its own connection session; AddData and EditData close
            ' and reopen myConn themselves, and the Finally block closes it again afterwards.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            strSql = "Select * From Deposithead "
            strSql &= "Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtContractno.Text)
                TrxReader = .ExecuteReader
            End With

            ' The reader must be closed before AddData or EditData reuse the connection, because
            ' an OleDb connection allows only one open reader at a time.
            TrxReader.Read()
            If TrxReader.HasRows = False Then
                TrxReader.Close()
                Call AddData()
            Else
                TrxReader.Close()
                Call EditData()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Appends one Programlog row inside the caller's transaction, so the log entry commits or
    ''' rolls back together with the change it records. mEventtype is the one-letter code used by
    ''' the callers: A add, E edit, D delete, P print, S design. The caller must have myConn open
    ''' and Trx begun.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDb.OleDbTransaction)
        Dim Cmd As New OleDb.OleDbCommand, mFormname As String = "Frm_deposit", strSql As String

        ' The form name, date, time and event type are built into the SQL text; only the contract
        ' number and the user code are bound as parameters, in the order of the two ? marks.
        strSql = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        strSql &= " Values ('" & mFormname & "',"
        strSql &= "?,"
        strSql &= "'" & CheckDate(Date.Now) & "',"
        strSql &= "'" & Timenow() & "',"
        strSql &= "'" & mEventtype & "',"
        strSql &= "?)"

        With Cmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            ' OleDb requires a command on a connection that has a pending transaction to name that
            ' transaction; without this line ExecuteNonQuery throws.
            .Transaction = Trx
            .Parameters.AddWithValue("?", TxtContractno.Text)
            .Parameters.AddWithValue("?", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Inserts a new contract after checking permission, a non-empty contract number and a Yes
    ''' answer. The head row, every detail row with a nonzero Deposit and every ref row with a
    ''' nonzero Itemcut are written, plus the log row, all under one ReadCommitted transaction that
    ''' is committed only at the end.
    ''' </summary>
    Private Sub AddData()
        Dim strSql As String
        Dim i As Integer

        If mCanadd = False Then
            Exit Sub
        End If

        Dim Cmd As New OleDb.OleDbCommand
        Dim Trx As OleDb.OleDbTransaction = Nothing

        ' An empty contract number stops the save before a connection or a transaction is opened.
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            ' From here on, any failure reaches the Catch block, which rolls back, so no partial
            ' head, detail or ref rows remain.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The eight ? marks map in order to the eight AddWithValue calls below;
            ' TxtPayround.Value fills the last one.
            strSql = "INSERT INTO Deposithead ( Contractno, IDCard, Artitle , Arname, Araddr1, Araddr2, Artel, "
            strSql &= " Payround ) "
            strSql &= "  VALUES ( "
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?,"
            strSql &= "?)"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .Parameters.AddWithValue("?", TxtIDCard.Text)
                .Parameters.AddWithValue("?", TxtArtitle.Text)
                .Parameters.AddWithValue("?", TxtArname.Text)
                .Parameters.AddWithValue("?", TxtAraddr1.Text)
                .Parameters.AddWithValue("?", TxtAraddr2.Text)
                .Parameters.AddWithValue("?", TxtArtel.Text)
                .Parameters.AddWithValue("?", TxtPayround.Value)
                .ExecuteNonQuery()
            End With

            ' The grid is walked by moving focus rather than by row handle: MoveFirst, then
            ' RowCount passes that each read the focused row and call MoveNext, so rows are saved
            ' in the order they are displayed.
            Me.GridViewDetail.MoveFirst()
            For i = 0 To Me.GridViewDetail.RowCount - 1
                ' Rows whose Deposit is 0 are skipped, which drops the untouched template rows.
                ' For example, with 19 template rows and amounts typed into rows 1 and 2, only 2
                ' Depositdetail rows are inserted.
                If Me.GridViewDetail.GetFocusedRowCellValue("Deposit") <> 0 Then
                    strSql = "INSERT INTO Depositdetail ( Contractno, Item, Days,Part,Deposit,"
                    strSql &= " Cutdeposit,Depositremain,Status ) Values (?,"
                    strSql &= "?,"
                    ' The Days value is formatted by CheckDate and written into the SQL text, so
                    ' it takes no ? slot; the parameter list below therefore has seven values for
                    ' the seven ? marks.
                    strSql &= "'" & CheckDate(Me.GridViewDetail.GetFocusedRowCellValue("Days")) & "',"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?)"
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = Trx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtContractno.Text)
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Item"))
                        ' Concatenating with "" turns an empty cell into an empty string, so the
                        ' value bound is a string and not Nothing.
                        .Parameters.AddWithValue("?", "" & Me.GridViewDetail.GetFocusedRowCellValue("Part"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Deposit"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Cutdeposit"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Depositremain"))
                        ' Only the first character of Status is stored; for example, a cell
                        ' holding "N" or "No" saves "N".
                        .Parameters.AddWithValue("?", Mid(Me.GridViewDetail.GetFocusedRowCellValue("Status"), 1, 1))
                        .ExecuteNonQuery()
                    End With
                End If

                Me.GridViewDetail.MoveNext()
            Next
            Me.GridViewDetail.MoveFirst()

            Me.GridViewRef.MoveFirst()
            ' Reference lines follow the same focus walk; a row with Itemcut 0, such as an
            ' untouched template row, is not saved.
            For i = 0 To Me.GridViewRef.RowCount - 1
        If Me.GridViewRef.GetFocusedRowCellValue("Itemcut") <> 0 Then
          strSql = "INSERT INTO Depositref ( Contractno, Item,RefNo, Itemcut)"
          strSql &= " Values (?,"
          strSql &= "?,"
          strSql &= "?,"
          strSql &= "?)"
          With Cmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.Clear()
            .Parameters.AddWithValue("?", TxtContractno.Text)
            .Parameters.AddWithValue("?", Me.GridViewRef.GetFocusedRowCellValue("Item"))
            .Parameters.AddWithValue("?", "" & Me.GridViewRef.GetFocusedRowCellValue("RefNo"))
            .Parameters.AddWithValue("?", Me.GridViewRef.GetFocusedRowCellValue("Itemcut"))
            .ExecuteNonQuery()
          End With
        End If

                Me.GridViewRef.MoveNext()
            Next
            Me.GridViewRef.MoveFirst()

            ' The log row is written before Commit so that it belongs to the same transaction as
            ' the data it records.
            Call SaveLog("A", Trx)
            Trx.Commit()

            ' myClearText is a shared setting; when it is "Y", the form resets after a successful
            ' save, otherwise the saved data stays on screen.
            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The Rollback call is wrapped in its own Try because Trx is still Nothing when the
            ' failure happened before BeginTransaction, or the transaction may already be
            ' finished.
            Try
                Trx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates an existing contract by rewriting the head row and then replacing all of its detail
    ''' and ref rows: delete by Contractno, then re-insert whatever the grids hold now. Grid rows
    ''' the user removed therefore disappear from the database, and renumbered Item values are
    ''' stored as shown.
    ''' </summary>
    Private Sub EditData()
        Dim strSql As String, i As Integer

        If mCanedit = False Then
            Exit Sub
        End If

        Dim Cmd As New OleDb.OleDbCommand
        Dim Trx As OleDb.OleDbTransaction = Nothing

        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtContractno.Focus()
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            ' All four steps (update, two delete/insert pairs and the log) share this transaction,
            ' so a failure during the re-inserts rolls back the deletes as well and the old lines
            ' survive.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' Contractno is both set and used in the Where clause, with TxtContractno bound to
            ' both, so the key itself never changes; there are nine parameters for the nine ?
            ' marks.
            strSql = "Update  Deposithead Set "
            strSql &= "Contractno=?,"
            strSql &= "IDCard=?,"
            strSql &= "Artitle=?,"
            strSql &= "Arname=?,"
            strSql &= "Araddr1=?,"
            strSql &= "Araddr2=?,"
            strSql &= "Artel=?,"
            strSql &= "Payround=? "
            strSql &= " Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtContractno.Text)
                .Parameters.AddWithValue("?", Me.TxtIDCard.Text)
                .Parameters.AddWithValue("?", Me.TxtArtitle.Text)
                .Parameters.AddWithValue("?", Me.TxtArname.Text)
                .Parameters.AddWithValue("?", Me.TxtAraddr1.Text)
                .Parameters.AddWithValue("?", Me.TxtAraddr2.Text)
                .Parameters.AddWithValue("?", Me.TxtArtel.Text)
                .Parameters.AddWithValue("?", Me.TxtPayround.Value)
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' The existing lines must be deleted before the insert loop runs, otherwise the saved
            ' lines would appear twice.
            strSql = "Delete From Depositdetail "
            strSql &= "Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
            End With
            ' Same focus-walk insert as in AddData: rows with Deposit 0 are skipped, the date is
            ' built into the SQL text and Status is cut to one character.
            Me.GridViewDetail.MoveFirst()
            For i = 0 To Me.GridViewDetail.RowCount - 1
                If Me.GridViewDetail.GetFocusedRowCellValue("Deposit") <> 0 Then
                    strSql = "INSERT INTO Depositdetail ( Contractno, Item, Days,Part,Deposit,"
                    strSql &= " Cutdeposit,Depositremain,Status ) Values (?,"
                    strSql &= "?,"
                    strSql &= "'" & CheckDate(Me.GridViewDetail.GetFocusedRowCellValue("Days")) & "',"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?,"
                    strSql &= "?)"
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = Trx
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtContractno.Text)
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("?", "" & Me.GridViewDetail.GetFocusedRowCellValue("Part"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Deposit"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Cutdeposit"))
                        .Parameters.AddWithValue("?", Me.GridViewDetail.GetFocusedRowCellValue("Depositremain"))
                        .Parameters.AddWithValue("?", Mid(Me.GridViewDetail.GetFocusedRowCellValue("Status"), 1, 1))
                        .ExecuteNonQuery()
                    End With
                End If

                Me.GridViewDetail.MoveNext()
            Next
            Me.GridViewDetail.MoveFirst()

            ' The ref lines are replaced the same way: delete all rows for the contract, then
            ' re-insert each grid row whose Itemcut is nonzero.
            strSql = "Delete From Depositref "
            strSql &= "Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
    End With

      Me.GridViewRef.MoveFirst()
      For i = 0 To Me.GridViewRef.RowCount - 1
        If Me.GridViewRef.GetFocusedRowCellValue("Itemcut") <> 0 Then
          strSql = "INSERT INTO Depositref ( Contractno, Item,RefNo, Itemcut)"
          strSql &= " Values (?,"
          strSql &= "?,"
          strSql &= "?,"
          strSql &= "?)"
          With Cmd
            .CommandType = CommandType.Text
            .CommandText = strSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.Clear()
            .Parameters.AddWithValue("?", TxtContractno.Text)
            .Parameters.AddWithValue("?", Me.GridViewRef.GetFocusedRowCellValue("Item"))
            .Parameters.AddWithValue("?", "" & Me.GridViewRef.GetFocusedRowCellValue("RefNo"))
            .Parameters.AddWithValue("?", Me.GridViewRef.GetFocusedRowCellValue("Itemcut"))
            .ExecuteNonQuery()
          End With
        End If

        Me.GridViewRef.MoveNext()
      Next
      Me.GridViewRef.MoveFirst()

            ' The edit is logged with code "E" before Commit, so the log row and the data change
            ' are committed together.
            Call SaveLog("E", Trx)
            Trx.Commit()

            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                Trx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDel_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ToolStripDel.Click

        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes a contract after checking permission, a non-empty number and a Yes answer. The
    ''' contract must exist in Deposithead; the head, detail and ref rows are then removed, and the
    ''' deletion is logged, in one transaction.
    ''' </summary>
    Private Sub DeleteData()
        Dim strSql As String, TrxReader As OleDb.OleDbDataReader

        If mCandelete = False Then
            Exit Sub
        End If

        Dim Cmd As New OleDb.OleDbCommand
        Dim Trx As OleDb.OleDbTransaction = Nothing

        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            ' This existence check runs before the transaction starts, so the "not found" branch
            ' has nothing to roll back.
            strSql = "Select * From Deposithead  Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                TrxReader = .ExecuteReader
            End With

            ' When no head row is found, the method shows a message and exits; the Finally block
            ' still closes the connection.
            TrxReader.Read()
            If TrxReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            TrxReader.Close()

            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The head is deleted first, but the order inside the transaction only matters if the
            ' database enforces relations between these tables, because all three deletes commit
            ' or roll back together.
            strSql = "Delete From  Deposithead  Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            strSql = "Delete From Depositdetail "
            strSql &= "Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            strSql = "Delete From Depositref "
            strSql &= "Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtContractno.Text)
                .ExecuteNonQuery()
            End With

            ' The form is cleared only after Commit succeeds; on failure the Catch block runs
            ' instead, so the deleted data is still on screen.
            Call SaveLog("D", Trx)
            Trx.Commit()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                Trx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeek_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles BtnSeekCard.Click

        ' Opens the customer-card search form modally; ShowDialog blocks until that form closes.
        Dim FRM As New Frm_seekarcard
        FRM.Location = New Point(159, 101)
        FRM.ShowDialog(Me)

        ' The contract to load is taken from the global myFormParameterStrA after the dialog
        ' returns and is passed to ShowArcard.
        Call ShowArcard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the contract field loads its data, so typing a number and pressing Enter (which
    ''' becomes Tab) shows an existing deposit or the customer details.
    ''' </summary>
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        Call ShowArcard(TxtContractno.Text)
    End Sub

    ''' <summary>
    ''' Fills the form for SeekCode. An existing Deposithead row fills the header fields and binds
    ''' both grids to the stored detail and ref rows. Otherwise the customer is read from
    ''' Arcardhead, and address and phone from Arhistory by ID card, and the grids are reset to
    ''' blank templates. If neither table has the contract, the fields are left as they are.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim strSql As String, Ad As OleDb.OleDbDataAdapter, Ds As DataSet

        Dim Cmd As New OleDb.OleDbCommand
        Dim TrxReader As OleDb.OleDbDataReader

        Try
            ' An empty code returns at once, which covers leaving an empty contract field.
            If SeekCode.Length = 0 Then Exit Sub

            ' mChkLoop is cleared while cells and grids are loaded; it is set back to True at the
            ' end and in the Catch block, so an error does not leave the recalculation disabled.
            mChkLoop = False
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            strSql = "Select * From Deposithead  Where Contractno=? "
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", SeekCode)
                TrxReader = .ExecuteReader
            End With

            TrxReader.Read()
            ' The Deposithead branch wins: a contract that already has a deposit record is always
            ' shown from its saved data, not from the customer card.
            If TrxReader.HasRows Then
                Me.TxtContractno.Text = TrxReader.Item("Contractno")
                Me.TxtIDCard.Text = TrxReader.Item("IDCard")
                Me.TxtArtitle.Text = TrxReader.Item("Artitle")
                Me.TxtArname.Text = TrxReader.Item("Arname")
                Me.TxtAraddr1.Text = TrxReader.Item("Araddr1")
                Me.TxtAraddr2.Text = TrxReader.Item("Araddr2")
                Me.TxtArtel.Text = TrxReader.Item("Artel")
                Me.TxtPayround.Value = TrxReader.Item("Payround")
                TrxReader.Close()
        ' Detail rows are ordered by Item, so the grid shows them in the saved order that the
        ' renumber button produced.
        strSql = "Select * From Depositdetail  Where Contractno=? Order by  Item"
        Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
        Ad.SelectCommand.Parameters.AddWithValue("?", SeekCode)
        Ds = New DataSet : Ds.Clear()
        Ad.Fill(Ds, "Depositdetail")
        Me.GridControlDetail.DataSource = Ds.Tables("Depositdetail")

        ' Ref rows are loaded without an ORDER BY, so their display order is whatever the database
        ' returns.
        strSql = "Select * From Depositref  Where Contractno=? "
                Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
                Ad.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                Ds = New DataSet
                Ad.Fill(Ds, "Depositref")
                Me.GridControlRef.DataSource = Ds.Tables("Depositref")

            Else
                ' The first reader must be closed before the Arcardhead query, because the
                ' connection can hold only one open reader.
                TrxReader.Close()
                strSql = "Select * From Arcardhead  Where Contractno=? "
                With Cmd
                    .CommandType = CommandType.Text
                    .CommandText = strSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                    TrxReader = .ExecuteReader
                End With
                TrxReader.Read()
                ' Only ID card, title, name and payment round come from Arcardhead; the address
                ' and phone fields are filled from Arhistory in the next query.
                If TrxReader.HasRows Then
                    Me.TxtContractno.Text = TrxReader.Item("Contractno")
                    Me.TxtIDCard.Text = TrxReader.Item("IDCard")
                    Me.TxtArtitle.Text = TrxReader.Item("Artitle")
                    Me.TxtArname.Text = TrxReader.Item("Arname")
                    Me.TxtPayround.Value = TrxReader.Item("Payround")
                    TrxReader.Close()
                    'ดึงข้อมูลที่อยู่จากลูกค้า
                    strSql = "Select * From Arhistory  Where IDcard=? "
                    ' Arhistory is searched by the ID card just copied into TxtIDCard; when no row
                    ' matches, the address and phone fields keep their previous text.
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtIDCard.Text)
                        TrxReader = .ExecuteReader
                    End With
                    TrxReader.Read()
                    If TrxReader.HasRows Then
                        Me.TxtAraddr1.Text = TrxReader.Item("Araddr1")
                        Me.TxtAraddr2.Text = TrxReader.Item("Araddr2")
                        Me.TxtArtel.Text = TrxReader.Item("Artel")
                    End If
                    TrxReader.Close()

                    ' A new contract starts from blank template rows, so lines from a previously
                    ' shown contract are not saved under this number.
                    Call SetTemp()
                End If
                TrxReader.Close()
            End If
            TrxReader.Close()
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ToolStripPrint.Click

        Call Me.PrintData()
    End Sub

    ''' <summary>
    ''' Collects Deposithead, Depositdetail and Depositref for the current contract into one
    ''' DataSet, whose table names are the names the report is registered with. It loads
    ''' Rep_deposit.mrt from myReportPath, compiles it, sets two report variables and shows the
    ''' preview, and a "P" log row is written in a transaction around it.
    ''' </summary>
    Private Sub PrintData()
        Dim Ad As OleDb.OleDbDataAdapter, Ds As DataSet
        Dim ReportName As String, Report As Stimulsoft.Report.StiReport
        Dim strSql As String, Trx As OleDb.OleDbTransaction


        If mCanprint = False Then
            Exit Sub
        End If

        Report = New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            strSql = "Select * From Deposithead  Where Contractno=? "
            Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
            Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            Ds = New DataSet
            Ad.Fill(Ds, "Deposithead")
            ' With ChkPrint checked, only detail lines whose Status is 'N' go into the report;
            ' unchecked, every line for the contract is included.
            If Me.ChkPrint.Checked = True Then
                strSql = "Select * From Depositdetail Where Contractno=? "
                strSql &= " And Status='N' "
                Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
                Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
                Ad.Fill(Ds, "Depositdetail")
            Else
                strSql = "Select * From Depositdetail Where Contractno=? "
                Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
                Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
                Ad.Fill(Ds, "Depositdetail")
            End If

            strSql = "Select * From Depositref Where Contractno=? "
            Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
            Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            Ad.Fill(Ds, "Depositref")

            ' The check is made after all three fills; an empty head table stops printing with a
            ' message, so nothing is printed for an unsaved contract.
            If Ds.Tables("Deposithead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ReportName = myReportPath & "\Rep_deposit.mrt"
            ' The transaction here exists only so that SaveLog can run in its required mode; it
            ' holds only the log insert.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", Trx)

            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Report.Load(ReportName)
            Report.Compile()
            ' The Companyname and Printname variables are assigned after Compile, into the
            ' compiled report.
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report.RegData(Ds)
            Report.Show()

            ' Commit runs after Report.Show returns, so the "P" log row is rolled back if loading,
            ' compiling or showing the report throws.
            Trx.Commit()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ToolStripDesign.Click

        Call Me.DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on Rep_deposit.mrt with the same three tables registered, so
    ''' the report fields can be bound. Unlike PrintData, every detail row is loaded and the report
    ''' is not compiled first. The action is logged with code "S".
    ''' </summary>
    Private Sub DesignReport()
        Dim Ad As OleDb.OleDbDataAdapter, Ds As DataSet
        Dim strSql As String, ReportName As String
        Dim Report As Stimulsoft.Report.StiReport, Trx As OleDb.OleDbTransaction

        If mCandesign = False Then
            Exit Sub
        End If

        Report = New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn : myConn.Open()

            strSql = "Select * From Deposithead  Where Contractno=? "
            Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
            Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            Ds = New DataSet
            Ad.Fill(Ds, "Deposithead")
            ' No Status filter is applied here; the designer sees every detail line of the
            ' contract.
            strSql = "Select * From Depositdetail Where Contractno=? "
            Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
            Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            Ad.Fill(Ds, "Depositdetail")
            strSql = "Select * From Depositref Where Contractno=? "
            Ad = New OleDb.OleDbDataAdapter(strSql, myConn)
            Ad.SelectCommand.Parameters.AddWithValue("?", TxtContractno.Text)
            Ad.Fill(Ds, "Depositref")

            ReportName = myReportPath & "\Rep_deposit.mrt"

            ' As in PrintData, this transaction holds only the log row, and it is committed once
            ' Design returns.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("S", Trx)

            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Report.Load(ReportName)
            Report.RegData(Ds)
            Report.Design()

            Trx.Commit()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ToolStripExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes the focused reference line from the grid only; the database changes when the next
    ''' save runs EditData, which re-inserts only the lines still in the grid.
    ''' </summary>
    Private Sub BtnDeletePay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteRef.Click

    Me.GridViewRef.DeleteRow(Me.GridViewRef.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Removes the focused detail line from the grid; the deletion is stored only by the next save.
    ''' </summary>
    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
    'เรียกใช้
    Me.GridViewDetail.DeleteRow(Me.GridViewDetail.FocusedRowHandle)


    End Sub

    ''' <summary>
    ''' Switching KeyPreview off while a grid has focus stops the form's KeyDown from turning Enter,
    ''' Up and Down into Tab presses, so those keys keep their grid behaviour; the grid's own
    ''' KeyDown handler keeps F2 to F9 working.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Same KeyPreview switch for the reference grid; the LostFocus handler below turns form-level
    ''' shortcuts back on.
    ''' </summary>
    Private Sub GridViewRef_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRef.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRef.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Appends one detail row with today's date, zero amounts and Status "N". Item is set to the
    ''' view's RowCount read after AddNewRow, and mChkLoop keeps these writes from triggering the
    ''' Depositremain calculation.
    ''' </summary>
    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        mChkLoop = False
        'เรียกใช้
        Me.GridViewDetail.AddNewRow()
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), Me.GridViewDetail.RowCount)
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Days"), Date.Now.Date)
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Part"), "")
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Deposit"), 0.00)
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Cutdeposit"), 0.00)
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Depositremain"), 0.00)
        Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Status"), "N")
        mChkLoop = True

    End Sub

    Private Sub BtnAddRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddRef.Click

    Me.GridViewRef.AddNewRow()
        Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("Item"), Me.GridViewRef.RowCount)
    Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("RefNo"), "")
        Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("Itemcut"), 0.00)

    End Sub

    Private Sub BtnAdjitemCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemDetail.Click
        'เรียกใช้
        Me.GridViewDetail.MoveFirst()
        For i As Integer = 1 To Me.GridViewDetail.RowCount
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Item"), i)
            Me.GridViewDetail.MoveNext()
        Next
        Me.GridViewDetail.MoveFirst()

    End Sub

    ''' <summary>
    ''' Renumbers reference Items the same way, starting from 1 at the first displayed row.
    ''' </summary>
    Private Sub BtnAdjitemPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemRef.Click

    Me.GridViewRef.MoveFirst()
    For i As Integer = 1 To Me.GridViewRef.RowCount
        Me.GridViewRef.SetFocusedRowCellValue(Me.GridViewRef.Columns("Item"), i)
        Me.GridViewRef.MoveNext()
    Next
    Me.GridViewRef.MoveFirst()

    End Sub

    ''' <summary>
    ''' Keeps Depositremain equal to Deposit minus Cutdeposit for the focused row whenever the user
    ''' edits either amount.
    ''' </summary>
    Private Sub GridViewDetail_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        Dim DepositBal As Double, CutBal As Double

        ' Writes made by ClearText, ShowArcard and BtnAddDetail_Click arrive here with mChkLoop
        ' False and are ignored.
        If Me.mChkLoop = False Then Exit Sub

        ' The column is matched by its Name, and the new value comes from e.Value because the
        ' edited cell is passed in. For example, typing Deposit 1000 with Cutdeposit 250 sets
        ' Depositremain to 750.
        If e.Column.Name = "Deposit" Then
            'เงินที่รับ
            DepositBal = e.Value
            'จน.เงินที่ตัดยอดชำระ
            CutBal = Me.GridViewDetail.GetFocusedRowCellValue("Cutdeposit")

            'จน.เงินรับฝากคงเหลือ
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Depositremain"), DepositBal - CutBal)
        End If

        ' Editing Cutdeposit gives the same result; Cutdeposit 300 against Deposit 1000 sets
        ' Depositremain to 700. Writing Depositremain fires this handler again, but neither branch
        ' matches that column, so the calls do not repeat.
        If e.Column.Name = "Cutdeposit" Then
            'จน.เงินที่ตัดยอดชำระ
            CutBal = e.Value
            'เงินที่รับ
            DepositBal = Me.GridViewDetail.GetFocusedRowCellValue("Deposit")
            'จน.เงินรับฝากคงเหลือ
            Me.GridViewDetail.SetFocusedRowCellValue(Me.GridViewDetail.Columns("Depositremain"), DepositBal - CutBal)
        End If

        ' This handler never sets mChkLoop to False itself; assigning True here leaves the guard
        ' unchanged.
        Me.mChkLoop = True

    End Sub

    ''' <summary>
    ''' Because KeyPreview is off while the detail grid has focus, the function-key shortcuts are
    ''' repeated here so they still work inside the grid.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The same function-key shortcuts for the reference grid, for the same KeyPreview reason.
    ''' </summary>
    Private Sub GridViewRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRef.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

End Class
