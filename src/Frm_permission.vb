Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Public Class Frm_permission
    ''' <summary>
    ''' Starts as True, so a user with no Permission row for this form keeps full access.
    ''' CleckPermission overwrites it from the database when the form loads.
    ''' </summary>
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Also defaults to True when no Permission row matches. AddData checks it before saving, so
    ''' False blocks saving from the toolbar and from F2 alike.
    ''' </summary>
    Dim mCanadd As Boolean = True
    Private Sub Frm_premission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาผู้ใช้")
        ToolTip.SetToolTip(BtnAddItem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveItem, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddAuto, "ดึงข้อมูลทั้งหมด")
        ' The permission check runs before ClearText. That way ToolStripAdd is already disabled
        ' before the user can reach the grid.
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' Looks up the Permission row for the logged-in user (myUserCode) and this form's Name, and
    ''' takes its Canopen and Canadd flags. Only the first matching row is read. If nothing matches,
    ''' both flags keep their True defaults. Any database error is shown as a warning and the flags
    ''' stay as they were.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCms As New OleDbCommand
        Dim myFrmName As String = Name
        Try
            ' myConn is the shared connection used by every method here. Each method closes it if
            ' it is open, resets it to myStrConn and reopens it, so none of them relies on another
            ' leaving it open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myStrSql As String = "Select * From Permission Where Personcode=? "
            myStrSql = myStrSql & "And Formname=?"
            With myCms
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                ' OleDb binds "?" placeholders by position, not by name, so these parameters must
                ' be added in the same order as the placeholders. Appending "" turns a Nothing
                ' user code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFrmName)
            End With
            Dim myDr As OleDbDataReader = myCms.ExecuteReader
            ' Read is called before HasRows is tested. When a row exists, the reader is then
            ' positioned on it for the field reads below.
            myDr.Read()
            If myDr.HasRows Then
                mCanopen = CBool(myDr("Canopen"))
                mCanadd = CBool(myDr("Canadd"))
                If mCanadd = False Then
                    ToolStripAdd.Enabled = False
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
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the screen for a new entry: it empties the user code, rebuilds the grid with 24 blank
    ''' rows through SetTemp, and returns focus to the user code box.
    ''' </summary>
    Private Sub ClearText()
        TxtUsercode.Text = ""
        SetTemp()
        TxtUsercode.Focus()
    End Sub
    ''' <summary>
    ''' Binds the grid to a DataTable that has the Permission columns, then appends 24 editable
    ''' blank rows. Every flag is 0 and every form name is empty.
    ''' </summary>
    Private Sub SetTemp()
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet = Nothing
        ' The filter on the literal 'Blank' person code is how the Permission column layout is
        ' obtained. Any rows that do match it appear above the blank rows.
        Dim mySql As String = "Select * From Permission Where Personcode='Blank'"
        Try
            ' This replaces the shared myConn with a new connection object. Later code that closes
            ' myConn therefore closes this instance.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDs.Clear()
                myConn.Close()
            End If
            myConn.Open()
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Permission")
            GridControl.DataSource = myDs.Tables("Permission")
            ' The connection can be closed here because the rows added below go only into the
            ' in-memory DataTable, not the database.
            myConn.Close()
            ' Rows left with an empty Formname are skipped by AddData when saving, so unused blank
            ' rows never reach the Permission table.
            For I = 1 To 24
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), 0)
            Next
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' This works only while KeyPreview is True. Enter and Down move to the next control through a
    ''' simulated Tab, and Up moves back with Shift+Tab. F2 saves, F4 clears and F9 closes the form.
    ''' </summary>
    Private Sub Frm_premission_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then AddData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F9 Then Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' After KeyDown has turned Enter into a Tab, marking the Enter character as handled stops it
    ''' from also reaching the focused control.
    ''' </summary>
    Private Sub Frm_premission_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When a row's Formname changes, ShowFrmlist fills that row's Formtext from Formlist. Typing a
    ''' form name therefore also fills in its description.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If e.Column.Name = "Formname" Then
            Dim mFromCode As String = e.Value.ToString
            ShowFrmlist(mFromCode)
        End If
    End Sub
    ''' <summary>
    ''' Opens the form-list search dialog modally. The chosen name comes back through the shared
    ''' myFormParameterStrA. Formtext is filled first, and then Formname is written into the focused
    ''' row. Writing Formname raises CellValueChanged, which runs the same lookup again. An empty
    ''' result leaves the row unchanged.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim frmSearch As New Frm_seekformlist
        frmSearch.Location = New Point(159, 101)
        frmSearch.ShowDialog(Me)
        ShowFrmlist(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Finds SeekCode in Formlist and copies its Formtext into the grid's focused row. An empty
    ''' code returns at once. A code with no match leaves the row's Formtext as it was.
    ''' </summary>
    Private Sub ShowFrmlist(ByVal SeekCode As String)
        Dim myCms As New OleDbCommand
        Dim myDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myStrSql As String = "Select * From Formlist  Where Formname =? "
            With myCms
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Formname", SeekCode)
            End With
            myDr = myCms.ExecuteReader
            ' Only the first matching Formlist row is used, even if Formname is repeated in that
            ' table.
            myDr.Read()
            If myDr.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), myDr("Formtext"))
            End If
            myDr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' While the grid has focus, the form stops previewing keys. Enter and the arrow keys then act
    ''' inside the grid instead of being turned into Tabs by the form's KeyDown.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' While KeyPreview is off, this handler gives the grid its own shortcuts: F2 saves, F6 clears
    ''' and F9 closes. The form-level handler uses F4 to clear, not F6.
    ''' </summary>
    Private Sub GridControl_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridControl.KeyDown
        If e.KeyCode = Keys.F2 Then AddData()
        If e.KeyCode = Keys.F6 Then ClearText()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub
    ''' <summary>
    ''' The loop adds two blank rows, each with an empty form name and every flag at 0. The row
    ''' focused at the end is then deleted.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        For i = 0 To 1
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), 0)
        Next
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Leaving the user code box loads that user's permissions. An empty box is ignored by
    ''' ShowPremission.
    ''' </summary>
    Private Sub TxtUsercode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ShowPremission(TxtUsercode.Text)
    End Sub
    ''' <summary>
    ''' The person search dialog returns its choice through myFormParameterStrA. A cancelled or
    ''' empty choice makes ShowPremission return without changes.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim FrmSearch As New Frm_seekpersoncode
        FrmSearch.Location = New Point(159, 101)
        FrmSearch.ShowDialog(Me)
        ShowPremission(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fills the screen for SeekCode. If the user has Permission rows, the grid is bound directly
    ''' to them for editing. If not, but the code exists in Personcode, the grid is reset to blank
    ''' rows. If the code is in neither table, the grid and text box are left as they were.
    ''' </summary>
    Private Sub ShowPremission(ByVal SeekCode As String)
        Dim myCms As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String = "Select * From Permission Where Personcode=? "
            Dim myDa As New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Personcode", SeekCode)
            Dim myDs As New DataSet
            myDa.Fill(myDs, "Premission")
            Dim myDt As DataTable = myDs.Tables("Premission")
            ' The DataSet table name "Premission" is only a local key and does not have to match
            ' the database table name.
            If myDt.Rows.Count > 0 Then
                GridControl.DataSource = myDs.Tables("Premission")
                ' The text box is set to the stored Personcode, so the text AddData saves under is
                ' the value exactly as the database holds it.
                TxtUsercode.Text = myDt.Rows(0).Item("Personcode").ToString
                myConn.Close()
            Else
                ' With no saved permissions, the Personcode table is checked to confirm that the
                ' user exists before a blank grid is offered.
                Dim myStrsql As String = "Select * From Personcode  Where Personcode =? "
                With myCms
                    .CommandType = CommandType.Text
                    .CommandText = myStrsql
                    .Connection = myConn
                    .Parameters.AddWithValue("@Personcode", SeekCode)
                End With
                Dim myDr As OleDbDataReader = myCms.ExecuteReader
                myDr.Read()
                If myDr.HasRows Then
                    TxtUsercode.Text = CStr(myDr("Personcode"))
                    myDr.Close()
                    myConn.Close()
                    ' The reader and connection are closed first because SetTemp replaces myConn
                    ' with a new connection object.
                    SetTemp()
                End If
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub
    ''' <summary>
    ''' Saves the grid as the complete permission set for the user in TxtUsercode, inside one
    ''' transaction. If the user already has rows, all of them are deleted and the grid rows are
    ''' inserted again. Otherwise the grid rows are simply inserted. On any error the transaction is
    ''' rolled back, so the database keeps either the old set or the whole new one.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        ' Moving focus to the grid and then to the user code box takes focus away from whichever
        ' grid cell was being edited before the rows are read.
        GridView.Focus()
        TxtUsercode.Focus()
        If TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผู้ใช้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim myCms As New OleDbCommand
        Dim myTrans As OleDbTransaction = Nothing
        Dim myStrSql As String
        Try
            ' Nothing is opened or changed unless the user answers Yes to the confirmation.
            If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                'Show hourglass cursor.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' BeginTransaction needs the open connection. Every command below sets Transaction
                ' to myTrans, because OleDb requires commands on a connection with a pending
                ' transaction to be enlisted in it.
                myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                myStrSql = "Select * From Permission Where Personcode=?"
                With myCms
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    .Transaction = myTrans
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Personcode", TxtUsercode.Text)
                End With
                Dim myDr As OleDbDataReader = myCms.ExecuteReader
                myDr.Read()
                ' This existence check only decides the mode. Both branches end up inserting the
                ' same rows.
                If myDr.HasRows = False Then
                    'Insert Mode
                    myDr.Close()
                    ' The rows are walked by moving the grid's focused row, since each value is
                    ' read with GetFocusedRowCellValue. RowCount - 1 MoveNext calls visit each row
                    ' once, starting from the first.
                    GridView.MoveFirst()
                    For I = 0 To GridView.RowCount - 1
                        If GridView.GetFocusedRowCellValue("Formname").ToString.Length > 0 Then
                            myStrSql = "Insert Into Permission (Personcode,Formname,Formtext,Canopen,"
                            myStrSql = myStrSql & "Canadd,Canedit,Candelete,Canprint,Candesign)"
                            myStrSql = myStrSql & " Values (?,"
                            myStrSql = myStrSql & "?,"
                            myStrSql = myStrSql & "?,"
                            ' Each flag is compiled into the SQL as a literal 1 or 0 rather than
                            ' bound as a parameter. For example, a row with only Canopen checked
                            ' produces "Values (?,?,?,1,0,0,0,0,0)".
                            If GridView.GetFocusedRowCellValue("Canopen") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canadd") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canedit") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Candelete") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canprint") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Candesign") = True Then
                                myStrSql = myStrSql & "1)"
                            Else
                                myStrSql = myStrSql & "0)"
                            End If
                            ' The same command object is reused for every row, so Parameters.Clear
                            ' is needed. Without it, each insert would carry the previous row's
                            ' values in addition to its own.
                            With myCms
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Personcode", TxtUsercode.Text)
                                ' Prefixing "" turns a Nothing cell into an empty string before it
                                ' is bound.
                                .Parameters.AddWithValue("@Formname", "" & GridView.GetFocusedRowCellValue("Formname"))
                                .Parameters.AddWithValue("@Formtext", "" & GridView.GetFocusedRowCellValue("Formtext"))
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridView.MoveNext()
                    Next
                    ' The commit runs only after every row has been inserted. An exception on any
                    ' row skips it and goes to the rollback below.
                    myTrans.Commit()
                    GridView.MoveFirst()
                    myDr.Close()
                Else
                    'Update Mode
                    myDr.Close()
                    ' Deleting every row for the user before inserting makes the grid the exact
                    ' new set. Permissions removed from the grid disappear from the table.
                    myStrSql = "Delete From Permission Where Personcode=?"
                    With myCms
                        .CommandType = CommandType.Text
                        .CommandText = myStrSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Personcode", TxtUsercode.Text)
                        .ExecuteNonQuery()
                    End With
                    GridView.MoveFirst()
                    For I = 0 To GridView.RowCount - 1
                        If GridView.GetFocusedRowCellValue("Formname").ToString.Length > 0 Then
                            myStrSql = "Insert Into Permission (Personcode,Formname,Formtext,Canopen,"
                            myStrSql = myStrSql & "Canadd,Canedit,Candelete,Canprint,Candesign)"
                            myStrSql = myStrSql & " Values (?,"
                            myStrSql = myStrSql & "?,"
                            myStrSql = myStrSql & "?,"
                            If GridView.GetFocusedRowCellValue("Canopen") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canadd") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canedit") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Candelete") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Canprint") = True Then
                                myStrSql = myStrSql & "1,"
                            Else
                                myStrSql = myStrSql & "0,"
                            End If
                            If GridView.GetFocusedRowCellValue("Candesign") = True Then
                                myStrSql = myStrSql & "1)"
                            Else
                                myStrSql = myStrSql & "0)"
                            End If
                            With myCms
                                .CommandType = CommandType.Text
                                .CommandText = myStrSql
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Personcode", TxtUsercode.Text)
                                ' In update mode the cells are converted with ToString instead of
                                ' the "" prefix used when inserting.
                                .Parameters.AddWithValue("@Formname", GridView.GetFocusedRowCellValue("Formname").ToString)
                                .Parameters.AddWithValue("@Formtext", GridView.GetFocusedRowCellValue("Formtext").ToString)
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridView.MoveNext()
                    Next
                    myTrans.Commit()
                    GridView.MoveFirst()
                    myDr.Close()
                End If
                ' myClearText is a shared setting. When it is "Y", the screen is reset after a
                ' successful save.
                If myClearText = "Y" Then ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try because myTrans is still Nothing if the failure
            ' happened before BeginTransaction, and a rollback can fail on an already broken
            ' connection.
            Try
                myTrans.Rollback()
            Catch
                'I Need Do Nothing
            End Try
        Finally
            ' Finally runs on success, failure and on a No answer. The connection is closed and
            ' the wait cursor is cleared on every path.
            myConn.Close()
            Cursor.Current = Cursors.Default
            'Show normal cursor.
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid with one row for every form in Formlist, ordered by Formname, with every flag
    ''' set to 1. It starts from the same Permission column layout that SetTemp uses. The user can
    ''' then untick rights and save with AddData.
    ''' </summary>
    Private Sub BtnAddAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddAuto.Click
        Dim myCms As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet = Nothing
        Dim myCount As Integer = 0
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDs.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Dim mySql As String = "Select * From Permission Where Personcode='Blank'"
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Permission")
            GridControl.DataSource = myDs.Tables("Permission")
            mySql = "Select * From Formlist Order By Formname"
            With myCms
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
            End With
            Dim myDr As OleDbDataReader = myCms.ExecuteReader
            ' Each array holds indexes 0 to 1000, so up to 1001 forms fit. A longer Formlist
            ' raises an index error while reading, and the Catch reports it.
            Dim myArrName(1000) As String
            Dim myArrText(1000) As String
            While myDr.Read
                myArrName(myCount) = CStr(myDr("Formname"))
                myArrText(myCount) = CStr(myDr("Formtext"))
                myCount = myCount + 1
            End While
            myDr.Close()
            ' The reader is closed before any rows are added. The names and texts were buffered
            ' first so the single connection is free again.
            For I = 0 To myCount - 1
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), myArrName(I))
                GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), myArrText(I))
                ' New rows are given 1 here, while SetTemp and BtnAddItem use 0. AddData treats a
                ' flag cell as granted only when it compares equal to True.
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), 1)
            Next
            myConn.Close()
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
