' Provides a data-entry form for appointment records in the Appoint table, with save, delete,
' print and report-design actions. Each action and each lookup resets and opens the shared myConn,
' runs its queries and closes it again, so no connection stays open between user actions. SaveData
' decides between AddData and EditData by checking whether the document number already exists.
' Permission flags are loaded once by CleckPermission when the form loads, and every action method
' checks its flag before doing anything. Lookup buttons open a modal search form and then read the
' chosen key from the shared myFormParameterStrA.
Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms
Public Class Frm_appoint
    ''' <summary>
    ''' The permission flags start True, so a user with no Permission row for this form keeps full
    ''' rights; CleckPermission only narrows them when it finds a row.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds "Y" only between a click on BtnAutorun and the next successful AddData, telling
    ''' AddData to reserve a number from the Docno counter instead of keeping the typed number.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' The permissions must be loaded before ClearText so that the toolbar state is settled when
    ''' the empty form first appears.
    ''' </summary>
    Private Sub Frm_appoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnSeekDoc, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekAppoint, "ค้นหาข้อมูลรหัสหัวข้อการนัด")
        ToolTip.SetToolTip(BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
        ToolTip.SetToolTip(BtnSeekUser, "ค้นหาข้อมูลรหัสพนักงาน")
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Enter and the Down arrow move focus forward and Up moves it back by sending Tab or
    ''' Shift+Tab, while the function keys mirror the toolbar buttons.
    ''' </summary>
    Private Sub Frm_appoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
    ''' Swallows the carriage-return character so that, after KeyDown has already moved focus, the
    ''' focused control does not also receive the Enter.
    ''' </summary>
    Private Sub Frm_appoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the single Permission row matching the current user code and this form's Name, copies
    ''' its six flags into the fields, and disables the toolbar buttons the user may not use.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim myFormName As String = Me.Name
        Try
            ' Every database routine in this form follows this pattern: close the shared
            ' connection if it is still open, reassign the connection string, and open it fresh.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            ' OleDb binds parameters by position, so the two AddWithValue calls below must stay in
            ' the same order as the two ? marks.
            strSql = "Select * From Permission Where Personcode=? "
            strSql = strSql & "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' still gets a value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormName)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            dr.Read()
            ' Read is called before HasRows is checked, so when a row exists the reader is already
            ' positioned on it and the fields can be read directly.
            If dr.HasRows Then
                mCanopen = dr("Canopen")
                mCanadd = dr("Canadd")
                mCanedit = dr("Canedit")
                mCandelete = dr("Candelete")
                mCanprint = dr("Canprint")
                mCandesign = dr("Candesign")
                ' Save stays enabled if either add or edit is allowed, because SaveData chooses
                ' between the two only at run time.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets every field to start a new record: the date and time fields are stamped with the
    ''' current moment and the card type is reset to the first combo item.
    ''' </summary>
    Private Sub ClearText()
        TxtDocno.Text = ""
        TxtDays.Text = Date.Now.Date
        TxtTimes.Text = Timenow()
        TxtAppointcode.Text = ""
        TxtAppointdes.Text = ""
        TxtContractno.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtPart1.Text = ""
        TxtPart2.Text = ""
        TxtPart3.Text = ""
        TxtPart4.Text = ""
        TxtPart5.Text = ""
        TxtUsercode.Text = ""
        TxtUsername.Text = ""
        ' Index 0 corresponds to a stored Arcardtype of 1, which is the value ShowAppoint maps
        ' back to this index.
        ComboArcardtype.SelectedIndex = 0

        TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Typing an existing document number and leaving the box loads that record. If nothing
    ''' matches, the other fields keep whatever they held before.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowAppoint(TxtDocno.Text)
        End If
    End Sub
    ''' <summary>
    ''' After the modal search closes, the chosen number is read from the shared
    ''' myFormParameterStrA. An empty value makes ShowAppoint return without changing anything.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekDoc.Click
        Dim frmSearch As New Frm_seekappoint
        frmSearch.Location = New Point(159, 101)
        frmSearch.ShowDialog(Me)
        ShowAppoint(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fills every field from the Appoint row whose Docno equals SeekCode. When there is no match,
    ''' nothing changes and no message is shown.
    ''' </summary>
    Private Sub ShowAppoint(ByVal SeekCode As String)

        Dim cmd As New OleDbCommand
        Try
            ' The empty-key check sits inside the Try, so every caller, including the search
            ' buttons, can pass an empty string without special handling.
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            strSql = "Select * From Appoint Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader

            dr.Read()
            If dr.HasRows Then

                ' Each column is assigned straight to a String or DateTime, so a DBNull in any of
                ' these columns raises an exception and ends in the warning message in the Catch
                ' block.
                TxtDocno.Text = dr("Docno")
                TxtDays.DateTime = dr("Days")
                TxtTimes.Text = dr("Times")
                TxtAppointcode.Text = dr("Appointcode")
                TxtAppointdes.Text = dr("Appointdes")
                ' Stored card types are 1-based and combo indexes 0-based. For example, a stored
                ' "2" selects index 1, and saving writes back the first character of that item's
                ' text, so each item's text must begin with its own digit.
                ComboArcardtype.SelectedIndex = CInt(dr("Arcardtype")) - 1
                TxtContractno.Text = dr("Contractno")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
                TxtPart1.Text = dr("Part1")
                TxtPart2.Text = dr("Part2")
                TxtPart3.Text = dr("Part3")
                TxtPart4.Text = dr("Part4")
                TxtPart5.Text = dr("Part5")
                TxtUsercode.Text = dr("Usercode")
                TxtUsername.Text = dr("Username")

            End If
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the form's record inside one transaction. First it rejects a duplicate document
    ''' number; then, if auto-numbering was requested, it reserves the next number from the Docno
    ''' counter; finally it inserts the row and commits.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The confirmation is asked before any connection is opened, so answering No touches
        ' nothing in the database.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New OleDbCommand
        Dim myTra As OleDbTransaction = Nothing
        Dim dr As OleDbDataReader
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The duplicate check, the counter update and the insert all run on this one
            ' transaction, so a failure at any step rolls back the counter increment together with
            ' the insert.
            myTra = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim strSql As String

            ' The duplicate check uses the number as typed, before any automatic renumbering
            ' further down.
            strSql = "Select * From Appoint Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            dr = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows Then
                MessageBox.Show("เลขที่เอกสารซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            dr.Close()

            ' Renumbering happens only when the global setting allows running numbers and the user
            ' pressed BtnAutorun for this record. Otherwise the typed number is inserted
            ' unchanged.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then

                    ' Writing the counter row first takes a write lock on it, so another save
                    ' waits here until this transaction ends before it reads the counter.
                    strSql = "Update Docno Set Appointdocrun=Appointdocrun"
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTra
                        .Parameters.Clear()
                        .ExecuteNonQuery()
                    End With
                    ' This read happens after the lock above, so the counter value it sees cannot
                    ' be consumed by another save before this transaction commits.
                    strSql = "Select * From Docno"
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTra
                        .Parameters.Clear()
                    End With

                    dr = cmd.ExecuteReader
                    dr.Read()

                    If dr.HasRows Then
                        ' This replaces the number that Rundoc previewed. For example, with prefix
                        ' "AP" and counter 41 the document becomes "AP" & RunDigit(42), even if
                        ' another save has used a number since the preview.
                        TxtDocno.Text = dr("Appointdocref") & RunDigit(dr("Appointdocrun") + 1)
                        Dim docRun As Integer

                        docRun = dr("Appointdocrun")
                        docRun = docRun + 1
                        dr.Close()

                        ' The counter is written as the same value used for the document number,
                        ' 42 in the example, so the next save receives 43.
                        strSql = "Update Docno Set  Appointdocrun=" & docRun & ""
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTra
                            .Parameters.Clear()
                        End With

                        cmd.ExecuteNonQuery()
                    End If
                    dr.Close()
                End If
            End If

            ' Days is written as a literal built by CheckDate rather than as a parameter, so it
            ' has no entry in the parameter list below. The remaining 15 ? marks match the 15
            ' AddWithValue calls in order.
            strSql = "Insert Into Appoint(Docno,Days,Times,Appointcode,Appointdes,"
            strSql = strSql & "ARcardtype,Contractno,Artitle,Arname,Part1,Part2,Part3,Part4,Part5,"
            strSql = strSql & "Usercode,Username )"

            strSql = strSql & " Values (?,"
            strSql = strSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?,"
            strSql = strSql & "?)"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                ' These parameters are bound by position: Docno first, then Times, and so on.
                ' Inserting a column means adding both its ? and its AddWithValue at the same
                ' position.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                .Parameters.AddWithValue("@Appointdes", TxtAppointdes.Text)
                ' Only the first character of the combo text is stored, which is the digit that
                ' ShowAppoint later turns back into an index.
                .Parameters.AddWithValue("@ARcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Part3", TxtPart3.Text)
                .Parameters.AddWithValue("@Part4", TxtPart4.Text)
                .Parameters.AddWithValue("@Part5", TxtPart5.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
            End With

            cmd.ExecuteNonQuery()
            myTra.Commit()
            ' The flag is cleared only after a successful commit, so a failed save keeps
            ' auto-numbering requested for the next attempt.
            mChkrundoc = "N"
            ' Whether the form clears after saving is controlled by the global myClearText
            ' setting.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback is wrapped in its own Try because myTra is still Nothing if opening the
                ' connection or starting the transaction failed.
                myTra.Rollback()
            Catch
            End Try
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the existing record identified by TxtDocno inside a transaction, after confirming
    ''' the row exists. The document number itself is never changed here.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New OleDbCommand
        Dim myTra As OleDbTransaction = Nothing
        Dim dr As OleDbDataReader
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myTra = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim strSql As String

            strSql = "Select * From Appoint Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            dr = cmd.ExecuteReader
            dr.Read()
            ' A missing row is reported and nothing is updated. SaveData normally routes to this
            ' method only when the row exists.
            If dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            dr.Close()

            ' As in AddData, Days is inlined through CheckDate, which leaves 15 positional
            ' parameters: 14 for the SET list and one for the WHERE clause.
            strSql = "Update Appoint Set "
            strSql = strSql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "Times=?,"
            strSql = strSql & "Appointcode=?,"
            strSql = strSql & "Appointdes=?,"
            strSql = strSql & "ARcardtype=?,"
            strSql = strSql & "Contractno=?,"
            strSql = strSql & "Artitle=?,"
            strSql = strSql & "Arname=?,"
            strSql = strSql & "Part1=?,"
            strSql = strSql & "Part2=?,"
            strSql = strSql & "Part3=?,"
            strSql = strSql & "Part4=?,"
            strSql = strSql & "Part5=?,"
            strSql = strSql & "Usercode=?,"
            strSql = strSql & "Username=? "
            strSql = strSql & "Where Docno=? "

            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Appointcode", TxtAppointcode.Text)
                .Parameters.AddWithValue("@Appointdes", TxtAppointdes.Text)
                .Parameters.AddWithValue("@ARcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Part1", TxtPart1.Text)
                .Parameters.AddWithValue("@Part2", TxtPart2.Text)
                .Parameters.AddWithValue("@Part3", TxtPart3.Text)
                .Parameters.AddWithValue("@Part4", TxtPart4.Text)
                .Parameters.AddWithValue("@Part5", TxtPart5.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
                ' Docno is added last because its ? mark comes last, in the WHERE clause.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            cmd.ExecuteNonQuery()
            myTra.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTra.Rollback()
            Catch
            End Try
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the Appoint row for the current document number within a transaction, after
    ''' confirming it exists, and then clears the form regardless of the myClearText setting.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New OleDbCommand
        Dim myTra As OleDbTransaction = Nothing
        Dim dr As OleDbDataReader
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            myTra = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim strSql As String

            strSql = "Select * From Appoint Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            dr = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            dr.Close()

            strSql = "Delete From  Appoint "
            strSql = strSql & "Where Docno=?"

            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTra
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            cmd.ExecuteNonQuery()
            myTra.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTra.Rollback()
            Catch
            End Try
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Loads the Appoint row for the current document number into a DataSet and shows it with the
    ''' Stimulsoft report file Rep_appoint.mrt from myReportPath.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim myReport As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            Dim myReportFile As String
            strSql = "Select * From Appoint Where Docno=? "
            Dim myAdapter As New OleDbDataAdapter(strSql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            Dim myDs As New DataSet
            ' The query runs before the empty-number check below, so with an empty number it
            ' simply fills zero rows and then stops at that check.
            myAdapter.Fill(myDs, "Appoint")

            ' Trim means a number made only of spaces also counts as empty here, unlike the Length
            ' checks in the other methods.
            If Trim(TxtDocno.Text).Length = 0 Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            myReportFile = myReportPath & "\Rep_appoint.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myReportFile)
            ' The report is compiled before its Companyname and Printname variables are assigned,
            ' because those values are set on the compiled report by name.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDs)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()

    End Sub
    ''' <summary>
    ''' Routes a save to AddData when no Appoint row has the current document number and to EditData
    ''' when one does. Each of those then repeats its own permission check, confirmation and
    ''' existence check.
    ''' </summary>
    Private Sub SaveData()
        Try
            ' Save is blocked only when both add and edit are denied. With just one of them
            ' allowed, the chosen branch may still refuse through its own flag.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim cmd As New OleDbCommand
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            strSql = "Select * From Appoint Where Docno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With

            ' This reader runs outside any transaction and is closed before branching, because
            ' AddData and EditData close and reopen the same shared connection.
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows = False Then
                dr.Close()
                AddData()
            Else
                dr.Close()
                EditData()
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on Rep_appoint.mrt with the current record's data registered,
    ''' so fields can be laid out against real data. Unlike PrintData, this skips compiling and
    ''' setting report variables.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myReport As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Dim strSql As String
            Dim myReportFile As String
            strSql = "Select * From Appoint Where Docno=?"
            Dim myAdapter As New OleDbDataAdapter(strSql, myConn)
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "Appoint")
            myReportFile = myReportPath & "\Rep_appoint.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myReportFile)
            myReport.RegData(myDs)
            myReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Setting mChkrundoc before previewing marks this record so that AddData reserves the counter
    ''' for real when the record is saved.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub
    ''' <summary>
    ''' Shows the next running number in TxtDocno without changing the Docno counter, so the shown
    ''' number is only a preview until AddData reserves it.
    ''' </summary>
    Private Sub Rundoc()
        If myRunDoc = "N" Then Exit Sub

        Dim cmd As New OleDbCommand
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String

            strSql = "Select * From Docno"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            dr.Read()

            If dr.HasRows Then
                ' Builds the number the same way AddData does, as the prefix followed by RunDigit
                ' of the counter plus one, but it writes nothing back.
                TxtDocno.Text = dr("Appointdocref") & RunDigit(dr("Appointdocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Picks an appointment topic code in a modal search and then loads its description through
    ''' ShowAppointcode.
    ''' </summary>
    Private Sub BtnSeekAppoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAppoint.Click
        Dim frmSearch As New Frm_seekappointcode
        frmSearch.Location = New Point(159, 101)
        frmSearch.ShowDialog(Me)
        ShowAppointcode(myFormParameterStrA)
    End Sub

    Private Sub TxtAppointtcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAppointcode.Leave
        If TxtAppointcode.Text.Length > 0 Then
            ShowAppointcode(TxtAppointcode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in the Appointcode table and copies its code and description into the
    ''' form. When no row matches, both fields stay as typed.
    ''' </summary>
    Private Sub ShowAppointcode(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            strSql = "Select * From Appointcode Where Appointcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Appointcode", SeekCode)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader

            dr.Read()
            If dr.HasRows Then
                TxtAppointcode.Text = dr("Appointcode")
                TxtAppointdes.Text = dr("Appointdes")

            End If
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The first character of the card-type combo picks the source: "1" searches Arcardhead through
    ''' Frm_seekarcard, and any other value searches Loancardhead through Frm_seekloancard.
    ''' </summary>
    Private Sub BtnSeekCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCard.Click
        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
            Dim frmSearch As New Frm_seekarcard
            frmSearch.Location = New Point(159, 101)
            frmSearch.ShowDialog(Me)
            ShowArcard(myFormParameterStrA)
            TxtContractno.Focus()
        Else
            Dim frmSearch As New Frm_seekloancard
            frmSearch.Location = New Point(159, 101)
            frmSearch.ShowDialog(Me)
            ShowLoancard(myFormParameterStrA)
            TxtContractno.Focus()
        End If


    End Sub
    ''' <summary>
    ''' Fills the contract number, title and name from the Loancardhead row matching SeekCode. It
    ''' returns early on an empty key and leaves the fields unchanged when nothing is found.
    ''' </summary>
    Private Sub ShowLoancard(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String

            strSql = "Select * From Loancardhead  Where Contractno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows Then
                TxtContractno.Text = dr("Contractno")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")
            End If
            dr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same card-type rule as BtnSeekCard, so a typed contract number is looked up in the
    ''' table that matches the selected type.
    ''' </summary>
    Private Sub TxtContractno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContractno.Leave
        If Mid(ComboArcardtype.Text, 1, 1) = "1" Then
            ShowArcard(TxtContractno.Text)
        Else
            ShowLoancard(TxtContractno.Text)
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as ShowLoancard but reads the Arcardhead table, and it is used when the
    ''' card type begins with "1".
    ''' </summary>
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String

            strSql = "Select * From Arcardhead  Where Contractno=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Contractno", SeekCode)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader
            dr.Read()
            If dr.HasRows Then

                TxtContractno.Text = dr("Contractno")
                TxtArtitle.Text = dr("Artitle")
                TxtArname.Text = dr("Arname")

            End If
            dr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Picks an employee in a modal search, loads the code and name through ShowPerson, and returns
    ''' focus to the code box.
    ''' </summary>
    Private Sub BtnSeekUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        Dim frmSearch As New Frm_seekpersoncode
        frmSearch.Location = New Point(159, 101)
        frmSearch.ShowDialog(Me)
        ShowPerson(myFormParameterStrA)
        TxtUsercode.Focus()
    End Sub

    ''' <summary>
    ''' No length check is needed here because ShowPerson returns at once on an empty code.
    ''' </summary>
    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ShowPerson(TxtUsercode.Text)
    End Sub
    ''' <summary>
    ''' Copies Personcode and Personname from the Personcode row matching SeekCode into the user
    ''' fields. When there is no match, the typed code is left in place and the name is unchanged.
    ''' </summary>
    Private Sub ShowPerson(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim strSql As String
            strSql = "Select * From Personcode Where Personcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
            End With

            Dim dr As OleDbDataReader = cmd.ExecuteReader

            dr.Read()
            If dr.HasRows Then
                TxtUsercode.Text = dr("Personcode")
                TxtUsername.Text = dr("Personname")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

End Class
