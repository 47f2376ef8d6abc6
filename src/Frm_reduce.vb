' Edits the Reduce table, a numbered list of Item rows each holding an Interres and a Vat value,
' through a DevExpress grid, and prints it with a Stimulsoft report. On load the form reads this
' user's Permission row to gate saving, deleting, printing and report design, then loads the table
' into the grid or seeds one blank row. Saving replaces the whole table inside one transaction,
' deleting everything and then inserting the grid rows, so the database only ever matches the last
' save. Every database action reuses the shared myConn connection, opening it fresh and closing it
' when done. Function keys reach the same actions from either the form or the grid, depending on
' which one currently sees the keystrokes.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Data.OleDb
Public Class Frm_reduce
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The permission flags start True, so when no Permission row matches the user and form, every
    ''' action stays allowed.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' Lowered while the code itself adds or fills grid rows, and raised again once that work is
    ''' finished or has failed.
    ''' </summary>
    Private mChkLoop As Boolean = True


#Region "KetDown"
    ''' <summary>
    ''' Reaches the form only while KeyPreview is True, which the grid focus handlers switch off
    ''' while the grid is active. Enter and Down send Tab to move to the next control, Up sends
    ''' Shift+Tab, and F2 to F9 run the same actions as the toolbar.
    ''' </summary>
    Private Sub Frm_reduce_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then AddData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData()
            If e.KeyCode = Keys.F6 Then DesignReport()
            If e.KeyCode = Keys.F9 Then Me.Close()
        End If
    End Sub
#End Region

    Private Sub Frm_reduce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned that keystroke
        ' into a Tab.
        If e.KeyChar = CChar(ChrW(13)) Then e.Handled = True
    End Sub

    Private Sub Frm_reduce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnAddItem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnDeleteItem, "ลบรายการ")
        ToolTip.SetToolTip(BtnAdjitemItem, "เรียงรายการ")
        ' The permission check runs before the data load, so toolbar buttons are already disabled
        ' by the time the user sees the grid.
        CleckPermission()
        ClearText()
    End Sub

#Region "CleckPermission"
    ''' <summary>
    ''' Reads the first Permission row for myUserCode and this form's Name and copies its five flags
    ''' into the fields.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDbCommand
        Dim myForm As String = Me.Name
        Dim myStr As String
        Dim myReader As OleDbDataReader
        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the parameters must be added in this
            ' order: person code first, then form name. Their names are ignored.
            myStr = "Select * From Permission Where Personcode=? "
            myStr = myStr & "And Formname=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                ' Appending an empty string turns a Nothing value into "", so the parameter is
                ' never null.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myForm & "")
                myReader = .ExecuteReader
            End With

            ' Read moves to the first row, and HasRows then tells whether any row matched. If a
            ' flag column holds DBNull, converting it to Boolean throws, and the Catch shows the
            ' message with the flags set so far.
            myReader.Read()

            If myReader.HasRows Then
                mCanopen = myReader.Item("Canopen")
                mCanadd = myReader.Item("Canadd")
                mCandelete = myReader.Item("Candelete")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")

                ' Disabling the buttons covers only the toolbar. AddData, DeleteData, PrintData
                ' and DesignReport check the same flags again, which also blocks their function
                ' keys.
                If mCanadd = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False

                If mCanopen = False Then
                    myConn.Close()
                End If

            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Save"
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        AddData()
    End Sub
    ''' <summary>
    ''' Replaces all of Reduce with the grid contents. It refuses an empty grid, asks for
    ''' confirmation, deletes every row and then inserts row by row, all inside one transaction.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Return
        Dim myCmd As New OleDbCommand
        Dim myStr As String
        Dim myTrans As OleDbTransaction

        Dim n As Integer

        If GridView.RowCount = 0 Then

            MessageBox.Show("ไม่มีการป้อนข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The delete and the inserts share this transaction, so a failure partway through
            ' rolls back to the table as it was before the save.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myStr = "Delete From Reduce "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With

            'Add Data
            GridView.MoveFirst()
            For n = 0 To GridView.RowCount - 1
                ' A row is saved if either value is non-zero. For example, Item 3 with Interres 0
                ' and Vat 0 is skipped, so it is gone after the next reload, and the saved Item
                ' numbers can have gaps.
                If GridView.GetFocusedRowCellValue("Interres") <> 0 Or GridView.GetFocusedRowCellValue("Vat") <> 0 Then

                    myStr = " INSERT INTO Reduce (  Item, Interres, Vat ) "
                    myStr = myStr & " Values (?,"
                    myStr = myStr & "?,"
                    myStr = myStr & "?)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStr
                        .Connection = myConn
                        .Transaction = myTrans
                        ' The same command object is reused for every insert, so old parameters
                        ' must be cleared or they would pile up in front of the new ones.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Item", GridView.GetFocusedRowCellValue("Item"))
                        .Parameters.AddWithValue("@Interres", GridView.GetFocusedRowCellValue("Interres"))
                        .Parameters.AddWithValue("@Vat", GridView.GetFocusedRowCellValue("Vat"))
                        .ExecuteNonQuery()
                    End With
                End If


                GridView.MoveNext()
            Next n
            GridView.MoveFirst()
            myTrans.Commit()

            myConn.Close()
            ' When myClearText is "Y", the grid is reloaded from the table, which shows the rows
            ' sorted by Item and drops the all-zero rows.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try because myTrans is still Nothing if the failure came before
            ' BeginTransaction, for example when the connection would not open.
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "ClearText"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Does not empty the form. It reloads the grid from the database, which throws away any
    ''' unsaved grid edits.
    ''' </summary>
    Private Sub ClearText()
        Call SetTemp()
    End Sub

    ''' <summary>
    ''' Builds a new connection, checks whether Reduce has any rows, and binds the grid either to
    ''' the table sorted by Item or to an empty table with the same columns.
    ''' </summary>
    Private Sub SetTemp()

        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim n As Integer
        Dim myStr As String
        Dim myReader As OleDbDataReader

        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            mChkLoop = False

            myStr = "Select * From Reduce "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            myReader.Read()
            ' Read followed by HasRows only tests whether the table is empty. The reader must be
            ' closed before the adapter runs another query on the same connection.
            If myReader.HasRows Then
                myReader.Close()
                myStr = "Select * From Reduce Order by Item"
                myDa = New OleDbDataAdapter(myStr, myConn)

                myDs = New DataSet
                myDs.Clear()
                myDa.Fill(myDs, "Reduce")
                GridControl.DataSource = myDs.Tables("Reduce")
            Else
                myReader.Close()


                ' This branch runs only when the table is empty, so the Item=0 query returns no
                ' rows. It still gives the grid the table's columns to bind to.
                myStr = "Select * From Reduce   Where Item=0 "
                myDa = New OleDbDataAdapter(myStr, myConn)
                myDs = New DataSet
                myDs.Clear()
                myDa.Fill(myDs, "Reduce")
                GridControl.DataSource = myDs.Tables("Reduce")

                'Add Firt Grid
                For n = 0 To 1
                    GridView.AddNewRow()
                    GridView.SetFocusedRowCellValue(GridView.Columns("Item"), n + 1)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Interres"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vat"), 0.0)
                Next n

                GridView.DeleteRow(GridView.FocusedRowHandle)
                GridView.MoveFirst()

            End If
            myReader.Close()
            mChkLoop = True
            myConn.Close()

        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region "DeleteData"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Empties the whole Reduce table, not just the selected grid row, after confirming and after
    ''' checking that the table really has rows.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Return
        Dim myCmd As New OleDbCommand
        Dim myStr As String
        Dim myTrans As OleDbTransaction
        Dim myReader As OleDbDataReader

        ' This check looks at the grid. The query below checks the database, so an empty table is
        ' reported even when the grid shows a seeded row.
        If GridView.RowCount = 0 Then
            MessageBox.Show("ไม่มีการป้อนข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select * From Reduce  "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Return
            End If
            myReader.Close()

            ' The transaction is started only after the reader is closed, since the connection
            ' cannot run the delete while a reader is still open on it.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myStr = "Delete From  Reduce "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With

            myTrans.Commit()
            ' The reload finds an empty table, so the grid comes back with the single seeded Item
            ' 1 row.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "PrintData"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Reads the table from the database, not from the grid, so unsaved edits do not appear in the
    ''' printout. It stops with a message when there are no rows.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Return
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myPath As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim myStr As String
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select * From Reduce Order by Item"
            myDa = New OleDbDataAdapter(myStr, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Reduce")
            If myDs.Tables("Reduce").Rows.Count = 0 Then
                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ' The report template file must sit directly in the myReportPath folder.
            myPath = myReportPath & "\Rep_Reduce.mrt"

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myPath)
            ' Compile runs before the two variables are set, because the indexer assigns values on
            ' the compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName

            ' The DataSet table is named "Reduce", the same name used in Fill, which is how the
            ' report's data source finds it.
            myReport.RegData(myDs)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "DesignReport"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer with live data. It has no empty-table
    ''' check, so the layout can be edited even when there are no rows.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Return
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myPath As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim myStr As String
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStr = "Select * From Reduce Order by Item"
            myDa = New OleDbDataAdapter(myStr, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Reduce")
            myPath = myReportPath & "\Rep_Reduce.mrt"

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myPath)
            myReport.RegData(myDs)
            myReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Exit"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

#Region "GridView KeyDown"
    ''' <summary>
    ''' While the grid has focus, KeyPreview is off and the form's KeyDown does not run. This
    ''' handler repeats only the function keys and leaves Enter and the arrow keys to the grid's own
    ''' navigation.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then AddData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub
#End Region

#Region "BtnAddItem"
    ''' <summary>
    ''' Uses the same add-two, delete-one pattern as the empty-table seeding, leaving one extra row
    ''' with both values at 0. Its Item is taken from the grid's row count at that moment, so
    ''' numbers can repeat after deletions until the rows are renumbered.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        Dim n As Integer = 0
        For n = 0 To 1
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), GridView.RowCount)
            GridView.SetFocusedRowCellValue(GridView.Columns("Interres"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Vat"), 0.0)
        Next n

        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True

    End Sub
#End Region

#Region "BtnDeleteItem"
    Private Sub BtnDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteItem.Click
        ' Removes the row from the grid only. The database changes only when the next save
        ' replaces the table.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
#End Region

#Region "BtnAdjitemItem"
    ''' <summary>
    ''' Renumbers Item from 1 upward in the current display order. For example, rows 1, 3, 4 left
    ''' after a deletion become 1, 2, 3. The new numbers are stored only on the next save.
    ''' </summary>
    Private Sub BtnAdjitemItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdjitemItem.Click
        Dim n As Integer
        GridView.MoveFirst()
        For n = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), n)
            GridView.MoveNext()
        Next
        GridView.MoveFirst()
    End Sub
#End Region

#Region "GridView Focus"
    ''' <summary>
    ''' Turning KeyPreview off stops the form from turning Enter and the arrow keys into Tab while
    ''' the user moves between grid cells.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Turning KeyPreview back on restores the form-level Enter, arrow and function-key
        ' handling for the other controls.
        Me.KeyPreview = True
    End Sub

#End Region

End Class
