' Maintains one brand table keyed by a code: the form loads a row into two text boxes, saves it as
' an insert or an update, deletes it, and prints or designs a report of all rows. Permission flags
' are read from a Permission table when the form loads, and each action checks its flag before it
' touches the database. Each database routine closes the shared connection myConn, reopens it with
' myStrConn, does its work and closes it again, so no routine depends on a connection left open by
' another. Function keys and toolbar buttons call the same routines, and writes run inside a
' ReadCommitted transaction that is rolled back on error.
Imports System.Data.SqlClient
Imports System.Management
Public Class Frm_electronicbrand

    '--ตรวจสอบสิทธิ์การใช้งาน
    Dim mCanopen As Boolean = True        '-- เปิดดู
    Dim mCanadd As Boolean = True         '-- เพิ่ม
    Dim mCanedit As Boolean = True        '-- แก้ไข
    Dim mCandelete As Boolean = True      '-- ลบ
    Dim mCanprint As Boolean = True       '-- พิมพ์
    Dim mCandesign As Boolean = True      '-- ออกแบบ
    '--ตรวจสอบสิทธิ์การใช้งาน

    '--ปิดฟอร์ม
    Private Sub Frm_electronicbrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by sending Tab. Up sends Shift+Tab (the "+" prefix) to
        ' move back.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 to F6 call the same routines as the toolbar buttons, so the permission checks
            ' inside those routines also apply to the keys.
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

    Private Sub Frm_electronicbrand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter has already been turned into a Tab in KeyDown. Marking the character handled stops
        ' the focused control from processing the carriage return as well.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    '--ปิดฟอร์ม

    Private Sub Frm_electronicbrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Permissions are loaded before ClearText, so the toolbar buttons are already disabled
        ' when the user can first act.
        CleckPermission()
        ClearText()

    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's Name. OleDb
    ''' placeholders are positional, so the parameters must be added in the same order as the ?
    ''' marks; their names are not used for matching.
    ''' </summary>
    Private Sub CleckPermission()
        '--ตรวจสอบสิทธิ์การใช้งาน
        Dim mCmd As New OleDb.OleDbCommand
        Dim mFormName As String = Me.Name
        Dim mSql As String
        Dim mRead As OleDb.OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("Personcode", myUserCode)
                .Parameters.AddWithValue("Formname", mFormName)
                mRead = .ExecuteReader
            End With

            ' Only the first matching row is read. HasRows reports whether the query returned any
            ' row at all.
            mRead.Read()
            If mRead.HasRows Then
                mCanopen = mRead("Canopen")
                mCanadd = mRead("Canadd")
                mCanedit = mRead("Canedit")
                mCandelete = mRead("Candelete")
                mCanprint = mRead("Canprint")
                mCandesign = mRead("Candesign")

                '--ตรวจสอบสิทธิ์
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
            ' If a column is missing or a value cannot convert to Boolean, a message is shown. Any
            ' flags not yet assigned keep their earlier values.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        '--ตรวจสอบสิทธิ์การใช้งาน
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Chooses between insert and update by checking whether the typed code already exists. For
    ''' example, code "A01" with no matching row goes to AddData; if a row is found, it goes to
    ''' EditData.
    ''' </summary>
    Private Sub SaveData()
        Dim mCmd As OleDb.OleDbCommand
        Dim mSql As String
        Dim mRead As OleDb.OleDbDataReader
        Try
            If mCanadd = False And mCanedit = False Then Exit Sub
            mCmd = New OleDb.OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Electronic_brand Where Electronic_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("Electronic_brandcode", TxtElectronic_brandcode.Text)
                mRead = .ExecuteReader
            End With

            mRead.Read()
            If Not mRead.HasRows Then
                ' The reader is closed before AddData or EditData runs, because those routines
                ' close and reopen myConn themselves.
                mRead.Close()
                AddData()
            Else
                mRead.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    '--เพิ่มข้อมูล
    Private Sub AddData()
        ' Rejects an empty code and asks for confirmation. It then inserts the code and the name
        ' in one transaction, adding the parameters in the same order as the column list.
        If mCanadd = False Then Exit Sub
        Dim mCmd As New OleDb.OleDbCommand
        Dim mSaveTran As OleDb.OleDbTransaction
        Dim mSql As String
        If TxtElectronic_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSaveTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Insert Into Electronic_brand (Electronic_brandcode,Electronic_brand)"
            mSql = mSql & " Values (?,"
            mSql = mSql & "?)"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mSaveTran
                .Parameters.AddWithValue("Electronic_brandcode", TxtElectronic_brandcode.Text)
                .Parameters.AddWithValue("Electronic_brand", TxtElectronic_brand.Text)
                .ExecuteNonQuery()
            End With

            mSaveTran.Commit()
            ' myClearText is a shared setting. Only "Y" empties the fields after a successful
            ' save; any other value leaves the entered values in place for further edits.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try because the error may have occurred before the
            ' transaction began or after the commit. Any rollback error is discarded, so the user
            ' sees only the original message.
            Try
                mSaveTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    '--เพิ่มข้อมูล

    '--แก้ไขข้อมูล
    Private Sub EditData()
        ' Checks permission, the code and confirmation in the same way as AddData, but updates the
        ' name of the existing row.
        If mCanedit = False Then Exit Sub
        Dim mCmd As New OleDb.OleDbCommand
        Dim mSaveTran As OleDb.OleDbTransaction
        Dim mSql As String
        If TxtElectronic_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSaveTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Update Electronic_brand Set Electronic_brand=? "
            mSql = mSql & "Where Electronic_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mSaveTran
                ' The name is added before the code to match the order of the ? marks, SET first
                ' and then WHERE. Swapping them would bind the code to the name column and the
                ' name to the filter.
                .Parameters.AddWithValue("Electronic_brand", TxtElectronic_brand.Text)
                .Parameters.AddWithValue("Electronic_brandcode", TxtElectronic_brandcode.Text)
                ' If no row has this code, the update affects zero rows and raises no error.
                .ExecuteNonQuery()
            End With

            mSaveTran.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mSaveTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    '--แก้ไขข้อมูล

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Empties both fields and moves focus to the code box for a new entry. It runs at load, on F4
    ''' or Clear, after a delete, and after a save when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()
        TxtElectronic_brandcode.Text = ""
        TxtElectronic_brand.Text = ""
        TxtElectronic_brandcode.Focus()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Confirms that the code exists before deleting. If it is not found, a message is shown and
    ''' the routine exits without starting a transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim mCmd As New OleDb.OleDbCommand
        Dim mDelTran As OleDb.OleDbTransaction
        Dim mSql As String
        Dim mRead As OleDb.OleDbDataReader

        If TxtElectronic_brandcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Electronic_brand  Where Electronic_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("Electronic_brandcode", TxtElectronic_brandcode.Text)
                mRead = .ExecuteReader
            End With

            mRead.Read()

            If Not mRead.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mRead.Close()
                myConn.Close()
                Exit Sub
            End If
            mRead.Close()

            mDelTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Delete From Electronic_brand "
            mSql = mSql & "Where Electronic_brandcode=? "
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mDelTran
                ' The command object from the existence check is reused, so its earlier parameter
                ' must be cleared. Otherwise two values would be sent for the single placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("Electronic_brandcode", TxtElectronic_brandcode.Text)
                .ExecuteNonQuery()
            End With

            mDelTran.Commit()
            ' After a successful delete, the fields are cleared regardless of myClearText.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mDelTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' Shows the lookup dialog modally at a fixed position. When it closes, the chosen code is
        ' read from the shared myFormParameterStrA and loaded; if that value is empty,
        ' ShowElectronic_brand returns without querying.
        Dim frmSeek As New Frm_seekelectronicbrand
        With frmSeek
            .Location = New Point(159, 101)
            .ShowDialog(Me)
        End With
        ShowElectronic_brand(myFormParameterStrA)
    End Sub

    Private Sub TxtElectronic_brandcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtElectronic_brandcode.Leave
        ' Leaving the code box with text in it loads the matching row. If no row matches, the
        ' typed code and name stay as they are, so a new code can be entered and then saved as an
        ' insert.
        If TxtElectronic_brandcode.Text.Length > 0 Then
            ShowElectronic_brand(TxtElectronic_brandcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills both text boxes from the row whose code equals SeekCode. The boxes are left unchanged
    ''' when no row matches.
    ''' </summary>
    Private Sub ShowElectronic_brand(ByVal SeekCode As String)

        Dim mCmd As New OleDb.OleDbCommand
        Dim mSql As String
        Dim mRead As OleDb.OleDbDataReader
        Try
            ' An empty code exits before the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Electronic_brand Where Electronic_brandcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("Electronic_brandcode", SeekCode)
                mRead = .ExecuteReader
            End With

            mRead.Read()
            If mRead.HasRows Then
                TxtElectronic_brandcode.Text = mRead("Electronic_brandcode")
                TxtElectronic_brand.Text = mRead("Electronic_brand")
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
    ''' Loads all rows, ordered by code, into a DataSet table named Electronic_brand and registers
    ''' it with the report. If the table has zero rows, a message is shown and no report opens.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim mDataAdapter As OleDb.OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mFilePath As String
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSql As String

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Electronic_brand Order By Electronic_brandcode"
            mDataAdapter = New OleDb.OleDbDataAdapter(mSql, myConn)
            mDataSet = New DataSet
            mDataAdapter.Fill(mDataSet, "Electronic_brand")

            If mDataSet.Tables("Electronic_brand").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If

            mFilePath = myReportPath & "\Rep_Electronicbrand.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mFilePath)
            ' The template is compiled first so that the Companyname and Printname values can be
            ' set on the compiled report before it is shown.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(mDataSet)
            mReport.Show()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset here, so it returns to normal after an error as well as
            ' after the report opens.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the same template in the report designer with the current rows. Unlike PrintData, it
    ''' does not stop on an empty table and does not compile the report or set Companyname and
    ''' Printname.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim mDataAdapter As OleDb.OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mFilePath As String
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSql As String
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Electronic_brand Order By Electronic_brandcode"
            mDataAdapter = New OleDb.OleDbDataAdapter(mSql, myConn)
            mDataSet = New DataSet
            mDataAdapter.Fill(mDataSet, "Electronic_brand")

            mFilePath = myReportPath & "\Rep_Electronicbrand.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mFilePath)
            mReport.RegData(mDataSet)
            mReport.Design()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' F9 also closes the form, through the KeyDown handler.
        Me.Close()
    End Sub
End Class
