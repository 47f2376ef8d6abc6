' Maintains service documents: a header row in Servicehead keyed by Docno, customer details copied
' from the customer-card tables, and a grid of line items stored in Servicedetail. A document is
' loaded by leaving the Docno box or by picking one from a search dialog; this fills the header
' boxes and rebinds the grid. Saving looks up Docno to choose between inserting and rewriting.
' Each insert, edit, delete, print and design also writes a Programlog row inside the same
' transaction as its own work. Database methods reopen the shared myConn on entry and close it on
' exit, while SaveLog runs on the caller's open connection and transaction. Permission flags read
' at load gate every action, and mChkLoop mutes the grid's change handler while code fills cells
' itself.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Base

Public Class Frm_service
#Region "Delcare Variable"
    ''' <summary>
    ''' Permission flags start as True and keep that value when no Permission row exists for this
    ''' user and form, so an unlisted user gets every action.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' When False, GridViewDetail_CellValueChanged returns at once, so cells the code fills itself
    ''' do not start service-code lookups or Total recalculation.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    ''' <summary>
    ''' "Y" only after the Autorun button is pressed; AddData then takes a fresh number from the
    ''' Docno counter and resets this to "N" once the save commits.
    ''' </summary>
    Dim mChkrundoc As String = "N"
#End Region

    ''' <summary>
    ''' Enter and Down move forward as Tab does, and Up sends Shift+Tab to move back. F2 to F6 and
    ''' F9 map to the same actions as the toolbar buttons. This only fires while KeyPreview is True,
    ''' which the grid's focus handlers switch off.
    ''' </summary>
    Private Sub Frm_service_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Close()
        End If
    End Sub

    Private Sub Frm_service_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into Tab by the KeyDown handler; marking its KeyPress
        ' handled stops the carriage return from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Permissions are read before ClearText, so the toolbar is already disabled where needed when
    ''' the empty grid first appears.
    ''' </summary>
    Private Sub Frm_service_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnAutorun, "Running")
        ToolTip.SetToolTip(Me.BtnSeekDoc, "ค้นหาข้อมูลเอกสาร")
        ToolTip.SetToolTip(Me.BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
        ToolTip.SetToolTip(Me.BtnAddDetail, "เพิ่มรายการ")
        ToolTip.SetToolTip(Me.BtnDeleteDatail, "ลบรายการ")
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Reads the Permission row matching the current user code and this form's Name into the
    ''' m-flags and disables the matching toolbar buttons. Save stays enabled while either add or
    ''' edit is allowed. Only the first matching row is read.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mFormname = Me.Name
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds ? markers by position, not by name, so the parameters must be added in
            ' the same order as the markers: person code first, then form name.
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", "" & mFormname)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                mCanopen = myDr.Item("Canopen")
                mCanadd = myDr.Item("Canadd")
                mCanedit = myDr.Item("Canedit")
                mCandelete = myDr.Item("Candelete")
                mCanprint = myDr.Item("Canprint")
                mCandesign = myDr.Item("Candesign")
                ' Save is disabled only when both add and edit are denied, because SaveData can
                ' route to either one.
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
    ''' Empties the header boxes and rebuilds the grid with blank rows. mChkLoop is held False
    ''' throughout, so the cell values SetTemp writes do not fire lookups or totals.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        TxtDocno.Text = ""
        TxtContractno.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        ' SetTemp replaces the grid's data source, so any unsaved line items are discarded here.
        SetTemp()
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Binds the grid to a new table with Servicedetail's columns, loaded from any rows whose Docno
    ''' is the literal 'Blank'. It then appends 18 rows dated now, with empty code and description,
    ''' zero amounts and Status "N". The focus ends on the first row, ready for entry.
    ''' </summary>
    Private Sub SetTemp()
        Dim myAdapter As OleDbDataAdapter
        Dim mySql As String
        Dim myDs As DataSet
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn = New OleDbConnection(myStrConn)
            myConn.Open()
            mySql = "Select * From Servicedetail  Where Docno='Blank'"
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myDs.Clear()
            myAdapter.Fill(myDs, "Servicedetail")
            GridControlDetail.DataSource = myDs.Tables("Servicedetail")
            ' Each AddNewRow focuses the new row, so the SetFocusedRowCellValue calls that follow
            ' fill that row, not an earlier one.
            For z1 As Integer = 1 To 18
                Me.GridViewDetail.AddNewRow()
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Days"), Date.Now)
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicecode"), "")
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicedes"), "")
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Quan"), CDbl(0))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Price"), CDbl(0))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Total"), CDbl(0))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Status"), "N")
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Refdoc"), "")
            Next
            Me.GridViewDetail.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Chooses the save path by whether Servicehead already holds the current Docno: no row means
    ''' AddData, an existing row means EditData. An empty Docno finds no row and also goes to
    ''' AddData. The reader is closed before the branch because both paths reopen myConn.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim myCmd As OleDbCommand
            Dim mySql As String
            Dim myDr As OleDbDataReader
            ' Same rule as the toolbar: with neither add nor edit allowed, nothing is checked or
            ' saved.
            If mCanadd = False And mCanedit = False Then
                Exit Sub
            End If
            myCmd = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Servicehead Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows = False Then
                myDr.Close()
                AddData()
            Else
                myDr.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one Programlog row on the caller's connection and transaction, so the log row commits
    ''' or rolls back together with the data change it records. The event codes passed in are A, E,
    ''' D, P and S. The contract number is stored as Refdoc.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim mSql As String
        Dim myCmd As OleDbCommand = New OleDbCommand
        mSql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql = mSql & " Values ('" & Me.Text & "',"
        mSql = mSql & "'" & Me.Name & "',"
        ' Only Refdoc and Usercode are ? markers, and their parameters are added below in that
        ' order. The form text, form name, date, time and event code are written into the SQL text
        ' itself.
        mSql = mSql & "?,"
        mSql = mSql & "'" & CheckDate(Date.Now) & "',"
        mSql = mSql & "'" & Timenow() & "',"
        mSql = mSql & "'" & mEventtype & "',"
        mSql = mSql & "?)"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Refdoc", TxtContractno.Text)
            .Parameters.AddWithValue("@Usercode", "" & myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Inserts the header and every grid row that has a service code, all in one transaction. With
    ''' auto-numbering active, it first takes the next document number. A contract number is
    ''' required, and the user must confirm the save first.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then
            Exit Sub
        End If
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim z1 As Integer
        Dim myTrans As OleDbTransaction
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            Dim myDr As OleDbDataReader
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Numbering, header insert, detail inserts and the log row all share this transaction,
            ' so a failure at any step rolls the counter back as well.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The number is taken only when the global myRunDoc is "Y" and the user pressed
            ' Autorun for this document; otherwise the Docno typed in the box is used as it is.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    ' Writing the counter row first takes a write lock on it, so another save
                    ' waits here until this transaction ends before it reads the counter.
                    mySql = "Update Docno Set Servicedocrun=Servicedocrun"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                    mySql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If myDr.HasRows = True Then
                        ' For example, with a stored Servicedocrun of 41, the box becomes
                        ' Servicedocref followed by what RunDigit returns for 42, and the counter
                        ' is then written as 42. This overwrites any number shown earlier by
                        ' RunRefdoc, which was read outside the transaction.
                        TxtDocno.Text = myDr("Servicedocref") & RunDigit(myDr("Servicedocrun") + 1)
                        Dim mRun As Integer = CInt(myDr("Servicedocrun"))
                        mRun = mRun + 1
                        myDr.Close()
                        mySql = "Update Docno Set " & " Servicedocrun=" & mRun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With
                    End If
                    myDr.Close()
                End If
            End If
            ' Seven ? markers, bound in column order from Docno to Artel; Parameters.Clear drops
            ' any parameters left on the reused command.
            mySql = "INSERT INTO Servicehead ( Docno, Contractno, Artitle , Arname, Araddr1, Araddr2, Artel) "
            mySql = mySql & "  VALUES ( "
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Artel", TxtArtel.Text)
                .ExecuteNonQuery()
            End With
            ' Walks the grid by moving the focused row from the first row through RowCount rows,
            ' because the cell reads below use the focused row.
            GridViewDetail.MoveFirst()
            For z1 = 0 To Me.GridViewDetail.RowCount - 1
                ' Rows with an empty Servicecode are skipped, so the blank rows added by SetTemp
                ' and Add Detail are never stored.
                If Len(Me.GridViewDetail.GetFocusedRowCellValue("Servicecode")) > 0 Then
                    mySql = "INSERT INTO Servicedetail ( Docno, Days, Servicecode, Servicedes,Quan,Price,Total,Status,RefNo) "
                    mySql = mySql & "Values(?,"
                    ' Days is formatted by CheckDate and quoted straight into the SQL. Quan, Price
                    ' and Total are added as their text form. The other five columns use ?
                    ' markers: Docno, Servicecode, Servicedes, Status and RefNo, bound in that
                    ' order.
                    mySql = mySql & "'" & CheckDate(CType(Me.GridViewDetail.GetFocusedRowCellValue("Days"), Date)) & "',"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Quan") & ","
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Price") & ","
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Total") & ","
                    mySql = mySql & "?,"
                    mySql = mySql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Servicecode", "" & Me.GridViewDetail.GetFocusedRowCellValue("Servicecode"))
                        .Parameters.AddWithValue("@Servicedes", "" & Me.GridViewDetail.GetFocusedRowCellValue("Servicedes"))
                        ' Only the first character of Status is stored, for example "N" from "N".
                        .Parameters.AddWithValue("@Status", "" & Mid(Me.GridViewDetail.GetFocusedRowCellValue("Status"), 1, 1))
                        .Parameters.AddWithValue("@RefNo", "" & Me.GridViewDetail.GetFocusedRowCellValue("RefNo"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()
            ' The log is written before Commit so it shares the outcome of the insert.
            SaveLog("A", myTrans)
            myTrans.Commit()
            ' Clears the Autorun request so the next save of another document does not take a
            ' number unless Autorun is pressed again.
            mChkrundoc = "N"
            ' Whether the form resets after a save depends on the global myClearText setting.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped so that a failure there, such as myTrans still being Nothing
            ' because BeginTransaction never ran, does not replace the error message already
            ' shown.
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites an existing document: it updates the header fields, deletes every Servicedetail row
    ''' for the Docno, and then inserts the grid's rows again. The grid contents therefore replace
    ''' the stored lines entirely, and a row removed from the grid disappears from the table. It
    ''' does not check that the header exists; SaveData does that before calling it.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then
            Exit Sub
        End If
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim z1 As Integer
        Dim myTrans As OleDbTransaction
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TxtContractno.Focus()
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Update  Servicehead Set "
            mySql = mySql & "Contractno=?,"
            mySql = mySql & "Artitle=?,"
            mySql = mySql & "Arname=?,"
            mySql = mySql & "Araddr1=?,"
            mySql = mySql & "Araddr2=?,"
            mySql = mySql & "Artel=? "
            mySql = mySql & " Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Artel", TxtArtel.Text)
                ' Docno is added last because its ? marker comes last, in the Where clause, after
                ' the six Set markers.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' Deleting the old lines inside the same transaction means a failed re-insert rolls
            ' back to the original lines rather than leaving none.
            mySql = "Delete From Servicedetail "
            mySql = mySql & "Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            GridViewDetail.MoveFirst()
            ' Same focused-row walk and column binding as in AddData, including the skip of rows
            ' without a service code.
            For z1 = 0 To Me.GridViewDetail.RowCount - 1
                If Len(Me.GridViewDetail.GetFocusedRowCellValue("Servicecode")) > 0 Then
                    mySql = "INSERT INTO Servicedetail ( Docno, Days, Servicecode, Servicedes,Quan,Price,Total,Status,RefNo) "
                    mySql = mySql & "Values(?,"
                    mySql = mySql & "'" & CheckDate(CType(Me.GridViewDetail.GetFocusedRowCellValue("Days"), Date)) & "',"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Quan") & ","
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Price") & ","
                    mySql = mySql & "" & Me.GridViewDetail.GetFocusedRowCellValue("Total") & ","
                    mySql = mySql & "?,"
                    mySql = mySql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Servicecode", "" & Me.GridViewDetail.GetFocusedRowCellValue("Servicecode"))
                        .Parameters.AddWithValue("@Servicedes", "" & Me.GridViewDetail.GetFocusedRowCellValue("Servicedes"))
                        .Parameters.AddWithValue("@Status", "" & Mid(Me.GridViewDetail.GetFocusedRowCellValue("Status"), 1, 1))
                        .Parameters.AddWithValue("@RefNo", "" & Me.GridViewDetail.GetFocusedRowCellValue("RefNo"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()
            SaveLog("E", myTrans)
            myTrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the header and all detail rows for the current Docno in one transaction, logs a D
    ''' event, and resets the form. A non-empty contract number and a user confirmation are
    ''' required, even though rows are matched by Docno alone.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then
            Exit Sub
        End If
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Dim myTrans As OleDbTransaction
        If TxtContractno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่สัญญาโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Servicehead  Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            ' A Docno with no header row stops here; the Finally block still closes myConn.
            If myDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDr.Close()
            ' The transaction starts only after the existence check, once the reader is closed,
            ' because OleDb does not allow a command to run while a reader is open on the same
            ' connection.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Delete From  Servicehead  Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            mySql = "Delete From Servicedetail "
            mySql = mySql & "Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            SaveLog("D", myTrans)
            myTrans.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the customer-card search as a modal dialog and then loads whatever value
    ''' myFormParameterStrA holds once the dialog closes.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        Dim frm As New Frm_seekarcard
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowArcard(myFormParameterStrA)
        TxtContractno.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the contract box reloads the customer details, so a typed contract number fills the
    ''' header just as a dialog pick does.
    ''' </summary>
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        ShowArcard(TxtContractno.Text)
    End Sub
    ''' <summary>
    ''' Fills the contract, title, name, address and phone boxes from the first customer card
    ''' matching the contract number. An empty code or an unknown number leaves the boxes unchanged.
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "SELECT  Arcardhead.Contractno, Arcardhead.Artitle, Arcardhead.Arname, Arhistory.Araddr1, Arhistory.Araddr2, Arhistory.Artel "
            mySql = mySql & " FROM  Arcardhead LEFT OUTER JOIN "
            ' The left outer join keeps cards that have no Arhistory row; the address columns then
            ' come back as DBNull.
            mySql = mySql & " Arhistory ON Arcardhead.IDCard = Arhistory.IDCard"
            mySql = mySql & " Where Contractno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                TxtContractno.Text = CType(myDr("Contractno"), System.String)
                TxtArtitle.Text = CType(myDr("Artitle"), System.String)
                TxtArname.Text = CType(myDr("Arname"), System.String)
                ' The address and phone are copied only when Araddr1 is present; otherwise those
                ' three boxes keep their previous text.
                If IsDBNull(myDr("Araddr1")) = False Then
                    TxtAraddr1.Text = CType(myDr("Araddr1"), System.String)
                    TxtAraddr2.Text = CType(myDr("Araddr2"), System.String)
                    TxtArtel.Text = CType(myDr("Artel"), System.String)
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Loads the View_service rows for the current Docno, logs a P event, and shows Rep_service.mrt
    ''' from myReportPath with the company and user names set as report variables. It stops with a
    ''' warning when the view has no rows for that document.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then
            Exit Sub
        End If
        Dim myReport As StiReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String
            mySql = "Select * From View_service  Where Docno=? "
            Dim myAdapter As OleDbDataAdapter
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            Dim myDs As DataSet = New DataSet
            myAdapter.Fill(myDs, "View_service")
            If myDs.Tables("View_service").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            Dim mReportfile As String
            mReportfile = myReportPath & "\Rep_service.mrt"
            Dim myTrans As OleDbTransaction
            ' The log transaction stays open while the report preview is shown and is committed
            ' only after Show returns.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("P", myTrans)
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(mReportfile)
            ' The company and user names are assigned after Compile, on the compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            myReport.Show()
            myTrans.Commit()
            myConn.Close()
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
    ''' Opens the same report file in the Stimulsoft designer with the current document's data
    ''' registered and logs an S event. There is no row-count check, so the designer opens even when
    ''' the view returns nothing for the Docno.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If
        Dim myReport As StiReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String
            mySql = "Select * From View_service  Where Docno=? "
            Dim myAdapter As OleDbDataAdapter
            myAdapter = New OleDbDataAdapter(mySql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            Dim myDs As DataSet = New DataSet
            myAdapter.Fill(myDs, "View_service")
            Dim mReportfile As String
            mReportfile = myReportPath & "\Rep_service.mrt"
            Dim myTrans As OleDbTransaction
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Call SaveLog("S", myTrans)
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(mReportfile)
            myReport.RegData(myDs)
            myReport.Design()
            myTrans.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes only the focused row from the grid's table; the database changes when the next save
    ''' rewrites the detail lines.
    ''' </summary>
    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' While the grid has focus, form-level key preview is turned off so that Enter and the arrow
    ''' keys stay inside the grid instead of being turned into Tab. F-keys are then handled by
    ''' GridViewDetail_KeyDown.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Restores form-level key handling once focus leaves the grid.
    ''' </summary>
    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Marks this document for auto-numbering and shows the preview number; the final number is
    ''' taken in AddData.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        RunRefdoc()
        TxtDocno.Focus()
    End Sub
    ''' <summary>
    ''' Shows the next document number, Servicedocref plus RunDigit of the stored Servicedocrun + 1,
    ''' without changing the counter. Because it reads outside any transaction, two users can see
    ''' the same number; AddData takes the final number under a lock.
    ''' </summary>
    Private Sub RunRefdoc()
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows = True Then
                TxtDocno.Text = myDr("Servicedocref") & RunDigit(myDr("Servicedocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appends one blank line with the same defaults as SetTemp. mChkLoop is held False so these
    ''' assignments do not start lookups or total recalculation.
    ''' </summary>
    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        mChkLoop = False
        Me.GridViewDetail.AddNewRow()
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Days"), Date.Now)
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicecode"), "")
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicedes"), "")
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Quan"), CDbl(0))
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Price"), CDbl(0))
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Total"), CDbl(0))
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Status"), "N")
        Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Refdoc"), "")
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Opens the service-document search as a modal dialog and then loads the value
    ''' myFormParameterStrA holds once it closes.
    ''' </summary>
    Private Sub BtnSeekDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim frm As New Frm_seekservice
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowService(myFormParameterStrA)
        TxtDocno.Focus()
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ShowService(TxtDocno.Text)
    End Sub
    ''' <summary>
    ''' Loads the header of the document whose Docno matches and binds the grid to its Servicedetail
    ''' rows. An empty code or an unknown Docno leaves the boxes and the grid as they were.
    ''' </summary>
    Private Sub ShowService(ByVal SeekCode As String)
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Servicehead  Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                TxtDocno.Text = CType(myDr("Docno"), System.String)
                TxtContractno.Text = CType(myDr("Contractno"), System.String)
                TxtArtitle.Text = CType(myDr("Artitle"), System.String)
                TxtArname.Text = CType(myDr("Arname"), System.String)
                TxtAraddr1.Text = CType(myDr("Araddr1"), System.String)
                TxtAraddr2.Text = CType(myDr("Araddr2"), System.String)
                TxtArtel.Text = CType(myDr("Artel"), System.String)
                myDr.Close()
                ' The reader is closed before the adapter runs on the same connection, which OleDb
                ' requires.
                mySql = "Select * From Servicedetail  Where Docno=? "
                myAdapter = New OleDbDataAdapter(mySql, myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myDs.Clear()
                myAdapter.Fill(myDs, "Servicedetail")
                ' Replacing the data source drops the blank rows SetTemp added, so the grid shows
                ' only the stored lines of this document.
                GridControlDetail.DataSource = myDs.Tables("Servicedetail")
            End If
            myDr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to user edits in the grid. A changed service code looks up its description and price,
    ''' and a changed quantity or price recomputes Total as Price × Quan. For example, Quan 3 with
    ''' Price 120 gives Total 360. Writing Total raises this event again, but no branch matches that
    ''' column.
    ''' </summary>
    Private Sub GridViewDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        ' Code that fills cells itself sets mChkLoop False first, so its writes end here without a
        ' lookup.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Servicecode" Then
            ShowServicecode(e.Value)
        End If
        ' The new quantity comes from e.Value because the edit has already been applied; the price
        ' is read from the same focused row.
        If e.Column.Name = "Quan" Then
            Dim z1 As Double
            Dim z2 As Double
            z2 = e.Value
            z1 = CDbl(Me.GridViewDetail.GetFocusedRowCellValue("Price"))
            Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Total"), CDbl(z1 * z2))
        End If
        If e.Column.Name = "Price" Then
            Dim z1 As Double
            Dim z2 As Double
            z1 = e.Value
            z2 = CDbl(Me.GridViewDetail.GetFocusedRowCellValue("Quan"))
            Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Total"), CDbl(z1 * z2))
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' The button in the service-code cell opens the code search dialog and applies the chosen code
    ''' to the focused row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim frm As New Frm_seekservicecode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowServicecode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills the focused row from the Servicecode table: code, description, Quan of 1, Price, and
    ''' Total equal to Price, since 1 × Price = Price. An empty or unknown code leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub ShowServicecode(ByVal SeekCode As String)
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            Dim myCmd As OleDbCommand = New OleDbCommand
            Dim mySql As String
            Dim myDr As OleDbDataReader
            ' Muting the change handler stops these writes from calling this method again through
            ' the Servicecode cell and from recomputing Total through the Quan and Price cells.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Servicecode   Where  Servicecode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Servicecode", SeekCode)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicecode"), myDr("Servicecode"))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Servicedes"), myDr("Servicedes"))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Quan"), 1)
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Price"), myDr("Price"))
                Me.GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Total"), myDr("Price"))
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            ' Key preview stays off after a lookup, matching the grid-focused state, until the
            ' grid loses focus again.
            Me.KeyPreview = False
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles the F-keys while the grid has focus and form key preview is off. It maps them to the
    ''' same actions as the form-level handler, but leaves Enter and the arrow keys to the grid.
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
            Close()
        End If
    End Sub
End Class
