''' <summary>
''' Maintains the Property_part table, where each row pairs a Property_code with a Property_part
''' text, through one form with save, delete, clear, look-up, print and report-design actions. On
''' load, a row in the Permission table for the current user and this form's name sets six flags;
''' these disable toolbar buttons and are checked again inside each action. SaveData looks up the
''' entered code and sends control to AddData when no row exists or EditData when one does. Every
''' database method closes, reconfigures and reopens the shared myConn using myStrConn, then closes
''' it again, so no method relies on a connection left open by another. The seek dialog and the
''' Leave handler both load a record through ShowPropertypart.
''' </summary>
Public Class Frm_propertypart

#Region " ประกาศตัวแปร "

    ''' <summary>
    ''' These flags start True and change only when a matching Permission row is found, so a user
    ''' with no row for this form keeps every action.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True

#End Region

#Region " คีย์ลัด "

    ''' <summary>
    ''' Enter and Down move focus to the next control with Tab, and Up moves back with Shift+Tab.
    ''' The function keys call the same methods as the toolbar. A disabled button does not block its
    ''' key, so the flag check at the top of each method is what enforces permissions for keyboard
    ''' use.
    ''' </summary>
    Private Sub Frm_propertypart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub Frm_propertypart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character handled stops it from reaching the focused control, since
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region " ฟอร์มโหลด "

    Private Sub Frm_propertypart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SET TOOLTIP
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")

        ' Permissions are read before ClearText, so the buttons are already disabled when the form
        ' first takes input. ClearText then empties both boxes and focuses the code box.
        CleckPermission()
        ClearText()
    End Sub

#End Region

#Region " ตรวจสอบสิทธิ์การใช้งาน "

    Private Sub CleckPermission()
        Dim SqlC As String
        Dim MyCmd As OleDb.OleDbCommand
        Dim MyDr As OleDb.OleDbDataReader

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Permission rows are matched on the current user code and Me.Name, so the row's
            ' Formname must equal this form's Name property.
            SqlC = "Select * From Permission Where Personcode=? "
            SqlC = SqlC & "And Formname=?"

            MyCmd = New OleDb.OleDbCommand
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = SqlC
                .Connection = myConn
                ' OleDb binds ? placeholders by position and ignores the parameter names, so these
                ' parameters must be added in the same order as the placeholders.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
            End With

            MyDr = MyCmd.ExecuteReader

            ' Read moves to the first matching row, and only that row's flags are used. HasRows
            ' reports whether the query returned anything, so no flag is read when no row matches.
            MyDr.Read()
            If MyDr.HasRows = True Then

                mCanopen = CBool(MyDr("Canopen"))
                mCanadd = CBool(MyDr("Canadd"))
                mCanedit = CBool(MyDr("Canedit"))
                mCandelete = CBool(MyDr("Candelete"))
                mCanprint = CBool(MyDr("Canprint"))
                mCandesign = CBool(MyDr("Candesign"))

                ' Save is disabled only when both add and edit are denied, because SaveData can
                ' lead to either one.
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
        End Try
    End Sub

#End Region

#Region " บันทึกข้อมูล "

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        Dim Sqlc As String
        Dim MyCmd As OleDb.OleDbCommand
        Dim MyDr As OleDb.OleDbDataReader

        Try
            ' When only one of add or edit is allowed, SaveData still chooses a path. The chosen
            ' method then exits without a message if its own flag is false; for example, an
            ' add-only user saving an existing code sees nothing happen.
            If mCanadd = False And mCanedit = False Then Exit Sub

            MyCmd = New OleDb.OleDbCommand

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' An empty code still reaches this lookup. It finds no row and goes to AddData, which
            ' rejects the empty code with a warning.
            Sqlc = "Select * From Property_part Where Property_code=? "
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlc
                .Connection = myConn
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
            End With

            MyDr = MyCmd.ExecuteReader

            MyDr.Read()
            If MyDr.HasRows = False Then
                ' The reader is closed before the branch because AddData and EditData both close
                ' and reopen the shared connection. The Finally block here closes it once more
                ' after they return.
                MyDr.Close()
                Call AddData()
            Else
                MyDr.Close()
                Call EditData()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub AddData()
        Dim MyTrans As OleDb.OleDbTransaction = Nothing
        Dim MyCmd As OleDb.OleDbCommand
        Dim Sqlc As String

        ' Validation and the confirmation prompt run before any connection is opened, so
        ' cancelling touches nothing in the database.
        If mCanadd = False Then Exit Sub

        MyCmd = New OleDb.OleDbCommand

        If Me.TxtProperty_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The single insert runs in a transaction so that a failure can be rolled back through
            ' the Catch block.
            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sqlc = "Insert Into Property_part (Property_code,Property_part)"
            Sqlc = Sqlc & " Values (?,"
            Sqlc = Sqlc & "?)"

            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlc
                .Connection = myConn
                .Transaction = MyTrans
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .ExecuteNonQuery()
            End With

            MyTrans.Commit()

            ' The form is cleared after a successful save only when the shared setting is "Y";
            ' otherwise the saved values stay on screen.
            If myClearText = "Y" Then Me.ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' MyTrans is still Nothing when Open or BeginTransaction fails, so Rollback throws.
            ' The empty Catch swallows that, leaving the first error message as the only one
            ' shown.
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        Dim MyTrans As OleDb.OleDbTransaction = Nothing
        Dim MyCmd As OleDb.OleDbCommand
        Dim Sqlc As String

        If mCanedit = False Then Exit Sub

        MyCmd = New OleDb.OleDbCommand

        If Me.TxtProperty_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The new part text comes first and the code second, and the parameters below are
            ' added in that same order because OleDb binds by position.
            Sqlc = "Update Property_part Set Property_part=? "
            Sqlc = Sqlc & "Where Property_code=? "

            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlc
                .Connection = myConn
                .Transaction = MyTrans
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .ExecuteNonQuery()
            End With

            MyTrans.Commit()

            If myClearText = "Y" Then Me.ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region " ล้างค่าในฟอร์ม "

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        Me.TxtProperty_code.Text = ""
        Me.TxtProperty_part.Text = ""

        Me.TxtProperty_code.Focus()
    End Sub

#End Region

#Region " ลบข้อมูล "

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim MyTrans As OleDb.OleDbTransaction = Nothing
        Dim SqlC As String
        Dim MyCmd As OleDb.OleDbCommand
        Dim MyDr As OleDb.OleDbDataReader

        If mCandelete = False Then Exit Sub

        MyCmd = New OleDb.OleDbCommand

        If Me.TxtProperty_code.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The existence check lets a missing code produce a clear message instead of a silent
            ' delete that affects no rows.
            SqlC = "Select * From Property_part  Where Property_code=? "
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = SqlC
                .Connection = myConn
                .Parameters.AddWithValue("@Property_code", Me.TxtProperty_code.Text)
            End With
            MyDr = MyCmd.ExecuteReader
            MyDr.Read()
            If MyDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MyDr.Close()
                myConn.Close()
                Exit Sub
            End If
            MyDr.Close()

            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SqlC = "Delete From Property_part "
            SqlC = SqlC & "Where Property_code=? "

            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = SqlC
                .Connection = myConn
                .Transaction = MyTrans
                ' The command is reused from the lookup and still holds its code parameter.
                ' Clearing it keeps the delete to exactly one parameter for its one placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Property_code", Me.TxtProperty_code.Text)
                .ExecuteNonQuery()
            End With

            MyTrans.Commit()

            ' Unlike add and edit, a successful delete always clears the form, whatever the shared
            ' setting is.
            Me.ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

#End Region

#Region " เรียกฟอร์มค้นหา "

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' ShowDialog blocks until the seek form closes. Only after that is the shared
        ' myFormParameterStrA read and the matching record loaded. If that value is empty,
        ' ShowPropertypart returns without querying.
        Dim frm As New Frm_seekpropertypart

        With frm
            .Location = New Point(159, 101)
        End With
        frm.ShowDialog(Me)
        ShowPropertypart(myFormParameterStrA)
    End Sub

#End Region

#Region " เรียกดูข้อมูล "

    Private Sub TxtProperty_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProperty_code.Leave
        ' Leaving the code box looks up the typed code. When no row matches, ShowPropertypart
        ' changes nothing, so a new code keeps whatever part text was already typed.
        If Me.TxtProperty_code.Text.Length > 0 Then
            ShowPropertypart(Me.TxtProperty_code.Text)
        End If
    End Sub
    Private Sub ShowPropertypart(ByVal SeekCode As String)
        Dim Sqlc As String
        Dim MyCmd As OleDb.OleDbCommand
        Dim MyDr As OleDb.OleDbDataReader

        MyCmd = New OleDb.OleDbCommand
        Try
            ' This exit comes before the connection is opened, so an empty code needs no cleanup.
            If SeekCode.Length = 0 Then Exit Sub

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Sqlc = "Select * From Property_part Where Property_code=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = Sqlc
                .Connection = myConn
                .Parameters.AddWithValue("@Property_code", SeekCode)
            End With
            MyDr = MyCmd.ExecuteReader

            MyDr.Read()
            If MyDr.HasRows = True Then
                ' Both boxes are filled only when a row exists. Writing the code back sets the box
                ' to the stored value of the matched row.
                Me.TxtProperty_code.Text = MyDr("Property_code")
                Me.TxtProperty_part.Text = MyDr("Property_part")
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

#Region " พิมพ์ข้อมูล "

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    Private Sub PrintData()
        Dim MyCmd As OleDb.OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim PathReport As String
        Dim Report As Stimulsoft.Report.StiReport
        Dim Sqlc As String

        If mCanprint = False Then Exit Sub

        Report = New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' All rows are loaded in code order into a DataSet table named Property_part, and this
            ' is the name under which RegData registers the data for the report.
            Sqlc = "Select * From Property_part Order By Property_code"

            MyCmd = New OleDb.OleDbDataAdapter(Sqlc, myConn)
            MyDataSet = New DataSet
            MyCmd.Fill(MyDataSet, "Property_part")

            ' An empty table stops printing with a warning before the report template is loaded.
            If MyDataSet.Tables("Property_part").Rows.Count = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            ' The template file is found under the shared report folder. A missing file fails in
            ' Load and is reported by the Catch block.
            PathReport = myReportPath & "\Rep_Propertypart.mrt"

            With Report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(PathReport)
                ' The company name and the printing user's name are assigned after Compile, on the
                ' compiled report, and then the data is registered and the preview is shown.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .RegData(MyDataSet)
                .Show()
            End With

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Resetting the cursor in Finally restores it on every exit path, including errors.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

#Region " ออกแบบรายงาน "

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    Private Sub DesignReport()
        Dim MyCmd As OleDb.OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim PathReport As String
        Dim Report As Stimulsoft.Report.StiReport
        Dim Sqlc As String

        ' Unlike printing, design has no empty-table check, so the designer opens even when the
        ' table has no rows.
        If mCandesign = False Then Exit Sub

        Report = New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Sqlc = "Select * From Property_part Order By Property_code"

            MyCmd = New OleDb.OleDbDataAdapter(Sqlc, myConn)
            MyDataSet = New DataSet
            MyCmd.Fill(MyDataSet, "Property_part")

            PathReport = myReportPath & "\Rep_Propertypart.mrt"

            With Report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(PathReport)
                .RegData(MyDataSet)
                ' The designer opens on the template without compiling and without setting the
                ' company or user values.
                .Design()
            End With

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
