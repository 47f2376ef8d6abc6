' Maintains one row of the Property table through a WinForms screen, keyed by the value in
' TxtPropertyID. Loading the form reads the user's Permission row into the shared mCan* flags, and
' those flags gate both the toolbar buttons and the save and delete methods. SaveData looks the
' key up and then hands off to AddData or EditData. AddData, EditData and DeleteData each write
' inside a transaction together with a Programlog row from SaveLog. Every method shares the one
' myConn connection, closing and reopening it with myStrConn before use and closing it when
' finished.
Imports System.Data.OleDb

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    ' ตรวจสอบสิทธิ์การใช้งาน

    Private Sub Frm_property_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' หากกดปุ่ม Enter ให้ส่งค่าเป็น Tab 1 ครั้ง
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            ' หากกดปุ่ม ลูกศรลง ให้ส่งค่าเป็น Tab 1 ครั้ง
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' หากกดปุ่ม ลูกศรขึ้น ให้ส่งค่าเป็น Shift + Tab 1 ครั้ง
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' บันทึกข้อมูล
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            ' ลบข้อมูล
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ' ยกเลิกข้อมูลในหน้าจอ
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' พิมพ์ข้อมูล
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            ' ออกแบบรายงาน
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            ' ปิดหน้าจอ
            Me.Close()
        End If
    End Sub

    Private Sub Frm_property_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' หากกดปุ่ม Enter ไม่ให้ Bell ทำงาน
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Tooltips are set first, then permissions are read, and the screen is reset last so it opens
    ''' on the first tab with focus in TxtPropertyID.
    ''' </summary>
    Private Sub Frm_property_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'กำหนดข้อความเครื่องมือ
        ToolTip.SetToolTip(BtnSeekProperty, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekProperty_code, "ค้นหารหัสประเภท")
        ToolTip.SetToolTip(BtnSeekLandzone, "ค้นหารหัสที่ตั้งหลักทรัพย์")
        ToolTip.SetToolTip(BtnSeekOwncode, "ค้นหารหัสผู้ครอบครอง")
        ToolTip.SetToolTip(BtnSeekArcard, "ค้นหาเลขที่สัญญา")
        ToolTip.SetToolTip(BtnOpenElectronic_pictpath, "เลือกแฟ้มรูปภาพ")
        ' Runs before any save or delete can happen, because those methods rely on the mCan* flags
        ' that this call fills in.
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Looks up the Permission row matching the current user (myUserCode) and this form's Name,
    ''' copies its six flags into the shared mCan* fields, and disables the toolbar buttons the user
    ''' may not use. When no row matches, the flags and buttons are left as they were. Any failure
    ''' is reported in a message box and the connection is closed.
    ''' </summary>
    Private Sub CleckPermission()
        Dim sqlc As New OleDbCommand
        Dim sqlstr As String
        Dim sqldr As OleDbDataReader
        Dim mFormname As String
        mFormname = Me.Name
        Try
            With myConn
                ' The connection is closed and reopened rather than reused, so this method can
                ' follow any other one regardless of the state it left myConn in.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlstr = "Select * From Permission Where Personcode=? "
            sqlstr = sqlstr & "And Formname=?"
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                ' OleDb binds parameters by position, not by name, so these two must be added in
                ' the same order as the ? marks in sqlstr.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                sqldr = .ExecuteReader
            End With
            ' Read moves onto the first row so Item can be used; HasRows then says whether the
            ' lookup found anything.
            sqldr.Read()
            If sqldr.HasRows = True Then
                mCanopen = sqldr.Item("Canopen")
                mCanadd = sqldr.Item("Canadd")
                mCanedit = sqldr.Item("Canedit")
                mCandelete = sqldr.Item("Candelete")
                mCanprint = sqldr.Item("Canprint")
                mCandesign = sqldr.Item("Candesign")
                ' Save stays enabled if either add or edit is allowed, because the same button
                ' leads to both AddData and EditData.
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
            ' Closing the connection also ends the reader's use of it, since the reader is never
            ' closed separately here.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ' ยกเลิกข้อมูลในหน้าจอ
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets every input to empty or zero and returns the user to TabPage1 with focus in the key
    ''' field. It is called on load, from F4 and the Clear button, after a delete, and after an add
    ''' or edit when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()
        ' The picture is disposed before the reference is dropped so its resources are released
        ' now rather than whenever it is collected.
        If Not Me.InstallMap.Image Is Nothing Then
            Me.InstallMap.Image.Dispose()
            Me.InstallMap.Image = Nothing
        End If
        TxtPropertyID.Text = ""
        TxtProperty_code.Text = ""
        TxtProperty_part.Text = ""
        TxtLanddes1.Text = ""
        TxtLanddes2.Text = ""
        TxtLanddes3.Text = ""
        TxtLanddes4.Text = ""
        TxtLanddes5.Text = ""
        TxtLandzone.Text = ""
        TxtLanddes.Text = ""
        TxtOwncode.Text = ""
        TxtOwntitle.Text = ""
        TxtOwnname.Text = ""
        TxtOwnaddr1.Text = ""
        TxtOwnaddr2.Text = ""
        TxtOwntel.Text = ""
        TxtComments.Text = ""
        TxtRefproduct.Text = ""
        ComboArcardtype.Text = ""
        TxtProperty_cost.Value = 0
        TxtProperty_price.Value = 0
        ' Sets the stock combo to its second entry, so the combo must hold at least two items or
        ' this line throws.
        ComboProperty_stock.SelectedIndex = 1
        TxtProperty_pictpath.Text = ""
        TxtPropertyID.Focus()
        TabControl1.SelectedTab = TabPage1
    End Sub


    ''' <summary>
    ''' Writes one Programlog row describing the action just taken, using the caller's transaction
    ''' so the log row commits or rolls back together with the data change. The caller must already
    ''' have myConn open and Trx begun. mEventtype is the single-letter code the callers pass: "A"
    ''' for add, "E" for edit, "D" for delete.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim sqlc As New OleDbCommand
        Dim sqlstr As String
        sqlstr = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        sqlstr = sqlstr & " Values (?,"
        sqlstr = sqlstr & "?,"
        sqlstr = sqlstr & "?,"
        ' The date and time are built into the SQL text from CheckDate and Timenow rather than
        ' passed as parameters, so only five parameters follow, in the order of the remaining ?
        ' marks.
        sqlstr = sqlstr & "'" & CheckDate(Date.Now) & "',"
        sqlstr = sqlstr & "'" & Timenow() & "',"
        sqlstr = sqlstr & "?,"
        sqlstr = sqlstr & "?)"
        With sqlc
            .CommandType = CommandType.Text
            .CommandText = sqlstr
            .Connection = myConn
            .Transaction = Trx
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            ' Refdoc takes the current key text, so SaveLog must run before anything clears the
            ' screen.
            .Parameters.AddWithValue("@Refdoc", TxtPropertyID.Text)
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            .ExecuteNonQuery()
        End With
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        ' บันทึกข้อมูล
        SaveData()
    End Sub

    ''' <summary>
    ''' Decides between insert and update by checking whether a Property row with the entered key
    ''' exists. If there is no row it calls AddData, and if there is one it calls EditData. Errors
    ''' from the lookup are shown in a message box, and the Finally block closes the connection
    ''' whichever way the method exits.
    ''' </summary>
    Private Sub SaveData()
        Dim sqlc As OleDbCommand
        Dim sqlstr As String
        Dim sqldr As OleDbDataReader
        Try
            ' Returns silently when the user can neither add nor edit; AddData and EditData each
            ' check their own flag again.
            If mCanadd = False And mCanedit = False Then Exit Sub
            sqlc = New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sqlstr = "Select * From Property Where PropertyID=? "
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                sqldr = .ExecuteReader
            End With
            sqldr.Read()
            If sqldr.HasRows = False Then
                ' The reader is closed before either branch, because AddData and EditData close
                ' and reopen myConn themselves.
                sqldr.Close()
                AddData()
            Else
                sqldr.Close()
                EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the screen's values as a new Property row. It first requires add permission, a
    ''' non-empty key and a Yes answer, and only then opens a transaction covering the insert and
    ''' its log row. On success it commits and, when myClearText is "Y", clears the screen. On any
    ''' error it shows a message box, attempts a rollback and closes the connection.
    ''' </summary>
    Private Sub AddData()
        Dim sqlc As New OleDbCommand
        Dim sqlstr As String
        If mCanadd = False Then Exit Sub
        If TxtPropertyID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่หลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim Trx As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction begins only after both checks and the confirmation have passed, so a
            ' refusal never leaves a transaction open.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sqlstr = "Insert Into Property(PropertyID,Property_code,Property_part,Landdes1,Landdes2,"
            sqlstr = sqlstr & " Landdes3,Landdes4,Landdes5,Landzone,Landdes,Owncode,Owntitle,Ownname,Ownaddr1,"
            sqlstr = sqlstr & " Ownaddr2,Owntel,Comments,Refproduct,Arcardtype,Property_cost,Property_price,"
            sqlstr = sqlstr & " Property_stock,Property_pictpath )"
            sqlstr = sqlstr & " Values (?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?,"
            ' Cost and price are written into the SQL text instead of being bound. With a cost of
            ' 1500 and a price of 2000, the statement ends "1500,2000,?,?)", leaving 21 ? marks
            ' for the 21 parameters below.
            sqlstr = sqlstr & "" & TxtProperty_cost.Value & ","
            sqlstr = sqlstr & "" & TxtProperty_price.Value & ","
            sqlstr = sqlstr & "?,"
            sqlstr = sqlstr & "?)"
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = Trx
                ' The parameters follow the column order of the insert but skip Property_cost and
                ' Property_price, which are already in the text; adding or moving a column means
                ' keeping this list and the ? marks aligned.
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .Parameters.AddWithValue("@Landdes1", TxtLanddes1.Text)
                .Parameters.AddWithValue("@Landdes2", TxtLanddes2.Text)
                .Parameters.AddWithValue("@Landdes3", TxtLanddes3.Text)
                .Parameters.AddWithValue("@Landdes4", TxtLanddes4.Text)
                .Parameters.AddWithValue("@Landdes5", TxtLanddes5.Text)
                .Parameters.AddWithValue("@Landzone", TxtLandzone.Text)
                .Parameters.AddWithValue("@Landdes", TxtLanddes.Text)
                .Parameters.AddWithValue("@Owncode", TxtOwncode.Text)
                .Parameters.AddWithValue("@Owntitle", TxtOwntitle.Text)
                .Parameters.AddWithValue("@Ownname", TxtOwnname.Text)
                .Parameters.AddWithValue("@Ownaddr1", TxtOwnaddr1.Text)
                .Parameters.AddWithValue("@Ownaddr2", TxtOwnaddr2.Text)
                .Parameters.AddWithValue("@Owntel", TxtOwntel.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                ' Only the first character of each combo's text is stored. For example, text "A
                ' something" is saved as "A", and empty text is saved as "".
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Property_stock", Mid(ComboProperty_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Property_pictpath", TxtProperty_pictpath.Text)
                .ExecuteNonQuery()
            End With
            ' The log row is written before Commit so the data change and its log entry succeed or
            ' fail as one.
            SaveLog("A", Trx)
            Trx.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The inner Try discards any error raised by the rollback itself, for example when the
            ' failure happened before Trx was assigned.
            Try
                Trx.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the existing Property row for the entered key, with the same permission, empty-key
    ''' and confirmation checks, transaction, logging and clear-on-success rule as AddData. The key
    ''' itself is never changed; it is used only in the Where clause.
    ''' </summary>
    Private Sub EditData()
        Dim sqlc As New OleDbCommand
        Dim sqlstr As String
        If mCanedit = False Then Exit Sub
        If TxtPropertyID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่หลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim Trx As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sqlstr = "Update Property Set "
            sqlstr = sqlstr & "Property_code=?,"
            sqlstr = sqlstr & "Property_part=?,"
            sqlstr = sqlstr & "Landdes1=?,"
            sqlstr = sqlstr & "Landdes2=?,"
            sqlstr = sqlstr & "Landdes3=?,"
            sqlstr = sqlstr & "Landdes4=?,"
            sqlstr = sqlstr & "Landdes5=?,"
            sqlstr = sqlstr & "Landzone=?,"
            sqlstr = sqlstr & "Landdes=?,"
            sqlstr = sqlstr & "Owncode=?,"
            sqlstr = sqlstr & "Owntitle=?,"
            sqlstr = sqlstr & "Ownname=?,"
            sqlstr = sqlstr & "Ownaddr1=?,"
            sqlstr = sqlstr & "Ownaddr2=?,"
            sqlstr = sqlstr & "Owntel=?,"
            sqlstr = sqlstr & "Comments=?,"
            sqlstr = sqlstr & "Refproduct=?,"
            sqlstr = sqlstr & "Arcardtype=?,"
            ' As in AddData, cost and price are placed in the text, so the bound parameters skip
            ' from Arcardtype straight to Property_stock.
            sqlstr = sqlstr & "Property_cost=" & TxtProperty_cost.Value & ","
            sqlstr = sqlstr & "Property_price=" & TxtProperty_price.Value & ","
            sqlstr = sqlstr & "Property_stock=?,"
            sqlstr = sqlstr & "Property_pictpath=? "
            sqlstr = sqlstr & " Where PropertyID=?"
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = Trx
                .Parameters.AddWithValue("@Property_code", TxtProperty_code.Text)
                .Parameters.AddWithValue("@Property_part", TxtProperty_part.Text)
                .Parameters.AddWithValue("@Landdes1", TxtLanddes1.Text)
                .Parameters.AddWithValue("@Landdes2", TxtLanddes2.Text)
                .Parameters.AddWithValue("@Landdes3", TxtLanddes3.Text)
                .Parameters.AddWithValue("@Landdes4", TxtLanddes4.Text)
                .Parameters.AddWithValue("@Landdes5", TxtLanddes5.Text)
                .Parameters.AddWithValue("@Landzone", TxtLandzone.Text)
                .Parameters.AddWithValue("@Landdes", TxtLanddes.Text)
                .Parameters.AddWithValue("@Owncode", TxtOwncode.Text)
                .Parameters.AddWithValue("@Owntitle", TxtOwntitle.Text)
                .Parameters.AddWithValue("@Ownname", TxtOwnname.Text)
                .Parameters.AddWithValue("@Ownaddr1", TxtOwnaddr1.Text)
                .Parameters.AddWithValue("@Ownaddr2", TxtOwnaddr2.Text)
                .Parameters.AddWithValue("@Owntel", TxtOwntel.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Refproduct", TxtRefproduct.Text)
                .Parameters.AddWithValue("@Arcardtype", Mid(ComboArcardtype.Text, 1, 1))
                .Parameters.AddWithValue("@Property_stock", Mid(ComboProperty_stock.Text, 1, 1))
                .Parameters.AddWithValue("@Property_pictpath", TxtProperty_pictpath.Text)
                ' The key is bound last because its ? is the final one in the statement, coming
                ' after the Set list.
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
            End With
            ' Logged with "E", inside the same transaction as the update.
            SaveLog("E", Trx)
            Trx.Commit()
            If myClearText = "Y" Then
                ClearText()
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


    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        ' ลบข้อมูล
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the Property row for the entered key after checking permission, a non-empty key and
    ''' the user's confirmation. It first confirms that the row exists, then deletes it and writes a
    ''' "D" log row in one transaction. Unlike add and edit, it always clears the screen after a
    ''' successful delete.
    ''' </summary>
    Private Sub DeleteData()
        Dim sqlc As New OleDbCommand
        Dim sqlstr As String
        Dim sqldr As OleDbDataReader
        If mCandelete = False Then Exit Sub
        If TxtPropertyID.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่หลักทรัพย์ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim Trx As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check runs outside the transaction so that a missing key can be
            ' reported without starting one.
            sqlstr = "Select * From Property  Where PropertyID=? "
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                sqldr = .ExecuteReader
            End With
            sqldr.Read()
            If sqldr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving here still runs the Finally block, which closes the connection and with
                ' it the open reader.
                Exit Sub
            End If
            sqldr.Close()
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            sqlstr = "Delete From Property "
            sqlstr = sqlstr & "Where PropertyID=? "
            With sqlc
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = Trx
                ' The command object is reused from the lookup, so the earlier @PropertyID
                ' parameter must be cleared; otherwise two values would be bound to the single ?
                ' mark.
                .Parameters.Clear()
                .Parameters.AddWithValue("@PropertyID", TxtPropertyID.Text)
                .ExecuteNonQuery()
            End With
            SaveLog("D", Trx)
            Trx.Commit()
            ClearText()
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

    ''' <summary>
    ''' Opens the property search dialog modally at a fixed position, then loads whatever key
    ''' myFormParameterStrA holds once the dialog returns. ShowDialog blocks until the dialog
    ''' closes, so the key is read only after the dialog has finished.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekProperty.Click
        Dim FrmS_Property As New Frm_seekproperty With {.Location = New Point(159, 101)}
        FrmS_Property.ShowDialog(Me)
        ShowProperty(myFormParameterStrA)
        TxtPropertyID.Focus()
    End Sub

    ''' <summary>
    ''' Loads the record whenever the user leaves the key field with text in it. An empty field
    ''' loads nothing, which keeps a cleared screen from triggering a lookup.
    ''' </summary>
    Private Sub TxtPropertyID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPropertyID.Leave
        If TxtPropertyID.Text.Length > 0 Then
            ShowProperty(TxtPropertyID.Text)
        End If
    End Sub

End Class
