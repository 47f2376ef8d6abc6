' Maintains direct-mail batches: a header row in Directmailhead (code, description, print status)
' and detail rows in Directmaildetail, one per IDCard with its Artitle and Arname. A code is typed
' or picked from a seek dialog, and the header and its details then load into the text boxes and
' the DevExpress grid; typing or picking an IDCard in the grid fills that row from Arhistory.
' Saving inserts or updates depending on whether the header exists, and deleting removes the
' header and its details, each inside one transaction. Printing and design load Rep_directmail.mrt
' through Stimulsoft with rows from View_directmail. Permission flags read at load gate every
' action, and every method opens and closes the shared myConn itself.
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors

Public Class Frm_directmail
    ''' <summary>
    ''' The permission flags start as True, so when no Permission row matches the user and form
    ''' every action stays allowed; CleckPermission overwrites them from the database.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' False while code itself writes grid cells, so GridViewDetail_CellValueChanged does not start
    ''' an Arhistory lookup from those writes; each writer sets it back to True afterwards.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' Runs only for keys that reach the form while KeyPreview is on, which the grid's focus
    ''' handlers switch off. Enter and Down move to the next control, and Up sends Shift+Tab to move
    ''' back. The function keys do the same as the toolbar buttons.
    ''' </summary>
    Private Sub Frm_directmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Close()

    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the carriage-return character
    ''' handled keeps the focused control from also receiving it.
    ''' </summary>
    Private Sub Frm_directmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Permissions are read before ClearText, so the toolbar buttons are disabled before the blank
    ''' grid is built.
    ''' </summary>
    Private Sub Frm_directmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeekDoc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnAddDetail, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnDeleteDatail, "ลบรายการ")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user and Me.Name, so permission rows are keyed by
    ''' the form's design name. Only the first matching row is read. Save is disabled only when both
    ''' add and edit are denied, because SaveData can do either.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myComm As New OleDb.OleDbCommand
        Dim myFormName As String
        Dim mysql As String
        Dim myReader As OleDb.OleDbDataReader
        myFormName = Me.Name
        Try
            With myConn
                ' A State of 1 is ConnectionState.Open. The connection is closed first because
                ' ConnectionString can only be assigned while it is closed; every method in the
                ' form repeats this step.
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds the ? markers by position and ignores the names given to AddWithValue,
            ' so parameters must be added in the same order as the markers appear in the SQL.
            mysql = "Select * From Permission Where Personcode=? "
            mysql = mysql & "And Formname=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                ' Appending "" turns a Nothing user code into an empty string before it is bound.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormName)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                ' Each column value converts implicitly to Boolean on assignment, so these columns
                ' must hold values that convert to True or False.
                mCanopen = myReader.Item("Canopen")
                mCanadd = myReader.Item("Canadd")
                mCanedit = myReader.Item("Canedit")
                mCandelete = myReader.Item("Candelete")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                ' A denied open right only closes the connection at this point; the line after
                ' closes it again either way.
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the header fields and rebuilds the blank grid. mChkLoop stays False for the whole
    ''' reset, so the empty cell writes in SetTemp do not trigger Arhistory lookups. Index 0 selects
    ''' the first print status, and the first character of its text is what gets stored.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        TxtDirectmailcode.Text = ""
        TxtDirectmaildes.Text = ""
        ComboPrintstatus.SelectedIndex = 0

        SetTemp()
        TxtDirectmailcode.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Gets the Directmaildetail column layout by selecting on the literal code 'Blank', which
    ''' normally returns only the columns. It then appends 21 empty rows for data entry.
    ''' </summary>
    Private Sub SetTemp()
        Dim I As Integer
        Dim myAdept As OleDb.OleDbDataAdapter
        Dim myDS As Data.DataSet
        Dim mysql As String

        Try
            If myConn.State = 1 Then myConn.Close()
            ' Unlike the other methods, this one replaces myConn with a new connection object
            ' instead of reopening the existing one.
            myConn = New OleDb.OleDbConnection(myStrConn)
            myConn.Open()
            mysql = "Select * From Directmaildetail  Where Directmailcode='Blank'"
            myAdept = New OleDb.OleDbDataAdapter(mysql, myConn)
            myDS = New Data.DataSet
            myDS.Clear()
            myAdept.Fill(myDS, "Directmaildetail")
            GridControlDetail.DataSource = myDS.Tables("Directmaildetail")
            ' AddNewRow adds a row and focuses it, so each SetFocusedRowCellValue writes to the
            ' newly added row. The cells get empty strings, and the save loops skip any row whose
            ' IDCard is empty.
            For I = 1 To 21
                GridViewDetail.AddNewRow()
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("IDCard"), "")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Artitle"), "")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arname"), "")
            Next
            ' Puts focus back on the top row so entry starts there.
            GridViewDetail.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Decides between insert and update by whether a header with the typed code already exists.
    ''' For example, "DM01" with no header row goes to AddData, and an existing "DM01" goes to
    ''' EditData. The reader is closed first because both methods reuse myConn. The Finally closes
    ''' the connection after whichever one ran.
    ''' </summary>
    Private Sub SaveData()
        Dim mySqlComm As OleDb.OleDbCommand
        Dim mysql As String
        Dim myReader As OleDb.OleDbDataReader

        Try
            ' Returns only when both rights are denied. AddData and EditData then check their own
            ' right, so a user who may edit but not add gets no message and no insert when saving
            ' a new code.
            If mCanadd = False And mCanedit = False Then Exit Sub
            mySqlComm = New OleDb.OleDbCommand
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Directmailhead Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = False Then
                myReader.Close()
                AddData()
            Else
                myReader.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Needs a non-empty code and a Yes from the user. It then inserts the header, plus one detail
    ''' row for each grid row whose IDCard is not empty, all in one transaction. The commit comes
    ''' only after every insert, so any failure rolls back the whole batch.
    ''' </summary>
    Private Sub AddData()
        Dim mySqlComm As OleDb.OleDbCommand
        Dim mysql As String
        Dim I As Integer
        Dim myTrans As OleDb.OleDbTransaction
        If mCanadd = False Then Exit Sub
        mySqlComm = New OleDb.OleDbCommand
        If TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสการพิมพ์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No returns before the connection or any transaction is touched.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command run while this transaction is pending has its Transaction property
            ' set, because OleDb rejects commands on a connection with a pending transaction
            ' unless they are enlisted in it.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mysql = "INSERT INTO Directmailhead ( Directmailcode, Directmaildes, Printstatus ) "
            mysql = mysql & "  VALUES ( "
            mysql = mysql & "?,"
            mysql = mysql & "?,"
            mysql = mysql & "? )"

            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Parameters.AddWithValue("@Directmaildes", TxtDirectmaildes.Text)
                ' Only the first character of the combo text is stored. An item whose text starts
                ' with "2" stores "2", and ShowService subtracts 1 to restore index 1. The combo
                ' items must therefore begin with the digits 1, 2, 3… in list order.
                .Parameters.AddWithValue("@Printstatus", Mid(ComboPrintstatus.Text, 1, 1))
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            GridViewDetail.MoveFirst()
            ' Walks the grid by moving focus: GetFocusedRowCellValue reads the current row and
            ' MoveNext advances. The loop runs RowCount times, so with 21 rows of which 3 have an
            ' IDCard, exactly 3 detail rows are inserted.
            For I = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("IDCard") <> "" Then
                    mysql = "INSERT INTO Directmaildetail ( Directmailcode, IDCard, Artitle, Arname) "
                    mysql = mysql & "Values(?,"
                    mysql = mysql & "?,"
                    mysql = mysql & "?,"
                    mysql = mysql & "? )"
                    With mySqlComm
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                        ' Appending "" converts null cells to empty strings before they are bound.
                        .Parameters.AddWithValue("@IDCard", GridViewDetail.GetFocusedRowCellValue("IDCard") & "")
                        .Parameters.AddWithValue("@Artitle", GridViewDetail.GetFocusedRowCellValue("Artitle") & "")
                        .Parameters.AddWithValue("@Arname", GridViewDetail.GetFocusedRowCellValue("Arname") & "")
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()
            myTrans.Commit()
            ' The form is cleared only when the shared myClearText setting is "Y"; otherwise the
            ' saved data stays on screen for further edits.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own Try because it throws when the failure happened before
            ' BeginTransaction (myTrans is still Nothing) or when the connection has already
            ' broken. Without that Try, the second error would escape the handler.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the description and status of an existing header, then replaces its details
    ''' wholesale. It deletes every detail row for the code and re-inserts one row for each grid row
    ''' with a non-empty IDCard. Rows removed from the grid therefore disappear from the table.
    ''' </summary>
    Private Sub EditData()
        Dim mySqlComm As OleDb.OleDbCommand
        Dim mysql As String
        Dim I As Integer
        Dim myTrans As OleDb.OleDbTransaction
        If mCanedit = False Then Exit Sub
        mySqlComm = New OleDb.OleDbCommand
        If TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสการพิมพ์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mysql = "Update  Directmailhead Set "
            mysql = mysql & "Directmaildes=?,"
            ' The parameters follow the marker order: the two SET values first, then the code in
            ' the WHERE clause.
            mysql = mysql & "Printstatus=? "
            mysql = mysql & " Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmaildes", TxtDirectmaildes.Text)
                .Parameters.AddWithValue("@Printstatus", Mid(ComboPrintstatus.Text, 1, 1))
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            ' The delete and the re-inserts share one transaction, so the old details come back if
            ' any insert fails and the rollback runs.
            mysql = "Delete From Directmaildetail "
            mysql = mysql & "Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            GridViewDetail.MoveFirst()
            For I = 0 To GridViewDetail.RowCount - 1
                If GridViewDetail.GetFocusedRowCellValue("IDCard") <> "" Then
                    mysql = "INSERT INTO Directmaildetail ( Directmailcode, IDCard, Artitle, Arname) "
                    mysql = mysql & "Values(?,"
                    mysql = mysql & "?,"
                    mysql = mysql & "?,"
                    mysql = mysql & "?) "
                    With mySqlComm
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                        .Parameters.AddWithValue("@IDCard", GridViewDetail.GetFocusedRowCellValue("IDCard") & "")
                        .Parameters.AddWithValue("@Artitle", GridViewDetail.GetFocusedRowCellValue("Artitle") & "")
                        .Parameters.AddWithValue("@Arname", GridViewDetail.GetFocusedRowCellValue("Arname") & "")
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDetail.MoveNext()
            Next
            GridViewDetail.MoveFirst()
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
    ''' Needs a non-empty code, a Yes from the user, and an existing header. It then deletes the
    ''' header and all of its detail rows in one transaction and clears the form.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySqlComm As OleDb.OleDbCommand
        Dim mysql As String
        Dim myReader As OleDb.OleDbDataReader
        Dim myTrans As OleDb.OleDbTransaction
        If mCandelete = False Then Exit Sub
        mySqlComm = New OleDb.OleDbCommand
        If TxtDirectmailcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสการพิมพ์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Directmailhead  Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' The Exit Sub inside Try still runs the Finally, which closes the connection.
            If myReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myReader.Close()
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Both deletes commit together, so the header and its details are either removed
            ' together or not at all.
            mysql = "Delete From  Directmailhead  Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            mysql = "Delete From Directmaildetail "
            mysql = mysql & "Where Directmailcode=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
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

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Chooses the address pair from the first character of the print status. "1" uses
    ''' Araddr1/Araddr2, "2" uses the _raw columns, and "3" uses the _office columns. Each pair is
    ''' aliased to Araddr1s/Araddr2s, so the report reads one pair of column names whichever status
    ''' is chosen.
    ''' </summary>
    Private Sub PrintData()
        Dim mySql As String
        Dim myAdept As OleDb.OleDbDataAdapter
        Dim myDS As Data.DataSet
        Dim myFile As String
        Dim myReport As StiReport
        If mCanprint = False Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If Mid(ComboPrintstatus.Text, 1, 1) = "1" Then
                mySql = "Select *,Araddr1 As Araddr1s,Araddr2 As Araddr2s  From View_directmail"
                mySql = mySql & "  Where Directmailcode=? "
            ElseIf Mid(ComboPrintstatus.Text, 1, 1) = "2" Then
                mySql = "Select *,Araddr1_raw As Araddr1s,Araddr2_raw As Araddr2s From View_directmail  "
                mySql = mySql & "  Where Directmailcode=? "
            ElseIf Mid(ComboPrintstatus.Text, 1, 1) = "3" Then
                mySql = "Select *,Araddr1_office As Araddr1s,Araddr2_office As Araddr2s From View_directmail  "
                mySql = mySql & "  Where Directmailcode=? "
            End If
            myAdept = New OleDb.OleDbDataAdapter(mySql, myConn)
            myAdept.SelectCommand.Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
            myDS = New Data.DataSet
            myAdept.Fill(myDS, "View_directmail")
            ' No rows for the code means there is nothing to print, so the method warns and
            ' returns before loading the template.
            If myDS.Tables("View_directmail").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' The template comes from the shared myReportPath folder. The variables are set after
            ' Compile, so they land on the compiled instance that Show renders.
            myFile = myReportPath & "\Rep_directmail.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myFile)
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            ' The table is filled under the name View_directmail, which the data source in the
            ' template must use.
            myReport.RegData(myDS)
            myReport.Show()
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
    ''' Opens the Stimulsoft designer on the same template, with the current code's View_directmail
    ''' rows registered. Unlike PrintData, this query adds no Araddr1s/Araddr2s aliases. A
    ''' transaction on myConn is started before the designer call and committed after it.
    ''' </summary>
    Private Sub DesignReport()
        Dim myAdept As OleDb.OleDbDataAdapter
        Dim myDS As Data.DataSet
        Dim myFile As String
        Dim myReport As StiReport
        Dim mySql As String
        Dim myTrans As OleDb.OleDbTransaction
        If mCandesign = False Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From View_directmail  Where Directmailcode=? "

            myAdept = New OleDb.OleDbDataAdapter(mySql, myConn)
            myAdept.SelectCommand.Parameters.AddWithValue("@Directmailcode", TxtDirectmailcode.Text)
            myDS = New Data.DataSet
            myAdept.Fill(myDS, "View_directmail")
            myFile = myReportPath & "\Rep_directmail.mrt"

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myFile)
            myReport.RegData(myDS)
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
    ''' Adds two empty rows and then deletes the focused one, which is the second row just added, so
    ''' each click adds one row; 21 rows become 23 and then 22. mChkLoop is off so the empty writes
    ''' do not trigger lookups.
    ''' </summary>
    Private Sub BtnAddDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDetail.Click
        Dim I As Integer
        mChkLoop = False
        For I = 0 To 1
            GridViewDetail.AddNewRow()
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("IDCard"), "")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Artitle"), "")
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arname"), "")
        Next
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnDeleteDatail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteDatail.Click
        ' Removes only the focused grid row. The table changes at the next save, when EditData
        ' replaces all details with the grid's contents.
        GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Key preview is switched off while the grid has focus, so Enter and the arrow keys work
    ''' inside the grid instead of becoming Tab. GridViewDetail_KeyDown supplies the function keys
    ''' during that time.
    ''' </summary>
    Private Sub GridViewDetail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewDetail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewDetail.LostFocus
        ' Restores the form's key handling once focus leaves the grid.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' The seek dialog returns its choice in the shared myFormParameterStrA, which ShowService then
    ''' loads; an empty choice makes ShowService return at once.
    ''' </summary>
    Private Sub BtnSeekDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim myF As New Frm_seekdirectmail
        myF.Location = New Point(159, 101)
        myF.ShowDialog(Me)
        ShowService(myFormParameterStrA)
        TxtDirectmailcode.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the code box loads the matching batch. An unknown code leaves the fields as typed,
    ''' so a new batch can be entered and saved.
    ''' </summary>
    Private Sub TxtDirectmailcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDirectmailcode.Leave
        ShowService(TxtDirectmailcode.Text)
    End Sub

    ''' <summary>
    ''' Fills the header fields from Directmailhead and then binds the grid to that code's
    ''' Directmaildetail rows, replacing SetTemp's blank rows. Unlike SetTemp, it adds no empty
    ''' rows. If no header matches, the fields and grid keep what they held.
    ''' </summary>
    Private Sub ShowService(ByVal SeekCode As String)
        Dim myComm As New OleDb.OleDbCommand
        Dim myAdept As OleDb.OleDbDataAdapter
        Dim myDS As Data.DataSet
        Dim mysql As String
        Dim myReader As OleDb.OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Directmailhead  Where Directmailcode=? "
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.AddWithValue("@Directmailcode", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                TxtDirectmailcode.Text = myReader.Item("Directmailcode")
                TxtDirectmaildes.Text = myReader.Item("Directmaildes")
                ' The stored status converts implicitly to a number before 1 is subtracted, so "3"
                ' selects index 2.
                ComboPrintstatus.SelectedIndex = myReader.Item("Printstatus") - 1
                myReader.Close()

                mysql = "Select * From Directmaildetail  Where Directmailcode=? "
                myAdept = New OleDb.OleDbDataAdapter(mysql, myConn)
                myAdept.SelectCommand.Parameters.AddWithValue("@Directmailcode", SeekCode)
                myDS = New Data.DataSet
                myDS.Clear()
                myAdept.Fill(myDS, "Directmaildetail")
                GridControlDetail.DataSource = myDS.Tables("Directmaildetail")
            End If
            ' Closing a reader that is already closed does nothing, so this one line covers both
            ' the found and the not-found branches.
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs only when mChkLoop is True, so code-driven writes are ignored. For an IDCard edit, it
    ''' looks the value up in Arhistory to fill the row's title and name. ShowArhistory turns
    ''' mChkLoop off while it writes IDCard back, so that write does not start another lookup.
    ''' </summary>
    Private Sub GridViewDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "IDCard" Then ShowArhistory(e.Value)
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' The button in the cell editor opens the Arhistory seek dialog. The chosen IDCard comes back
    ''' in myFormParameterStrA and fills the focused row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim myF As New Frm_seekarhistory
        myF.Location = New Point(159, 101)
        myF.ShowDialog(Me)
        ShowArhistory(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Looks up the IDCard in Arhistory and, on a match, writes IDCard, Artitle and Arname into the
    ''' focused row; with no match the row is left as it was. The Finally turns mChkLoop back on and
    ''' sets KeyPreview to False, the same state GridViewDetail_GotFocus sets while the grid has
    ''' focus.
    ''' </summary>
    Private Sub ShowArhistory(ByVal SeekCode As String)
        Dim mySqlComm As New OleDb.OleDbCommand
        Dim mysql As String
        Dim myReader As OleDb.OleDbDataReader

        Try
            ' This early exit is inside Try, so the Finally still runs even when there was nothing
            ' to look up.
            If SeekCode.Length = 0 Then Exit Sub
            mChkLoop = False
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Arhistory  Where  IDCard=? "
            With mySqlComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Parameters.AddWithValue("@IDCard", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("IDCard"), myReader.Item("IDCard"))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Artitle"), myReader.Item("Artitle"))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Arname"), myReader.Item("Arname"))
            End If
            myReader.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            mChkLoop = True
            Me.KeyPreview = False
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' While the grid has focus the form's KeyDown does not see keys, so the function keys are
    ''' repeated here. Enter and the arrow keys are left to the grid.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Close()
    End Sub
End Class
