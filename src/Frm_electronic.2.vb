' Runs a data-entry form for electronic items: keyboard shortcuts and toolbar buttons lead to
' save, delete, clear, print and report-design actions. On load, the form reads the user's rights
' for this form from a Permission table into the shared mCan flags, then blanks the fields.
' SaveData and SaveLog work through the shared myConn with positional OleDb parameters. SaveData
' looks up the serial number and hands off to AddData or EditData. SaveLog writes to Programlog
' inside a caller's transaction.
Imports System.Data.OleDb

Partial Public Class Frm_electronic
    Inherits System.Windows.Forms.Form

    Private Sub Frm_electronic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with a synthesized Tab, and Up moves it back with
        ' Shift+Tab, so the arrow keys step through fields.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_electronic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the carriage return as handled keeps the control from also receiving the Enter
        ' character that KeyDown already turned into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_electronic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(BtnSeekElectronic, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekElectronic_code, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekElectronic_brandcode, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekArcard, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnSeekElectronic_locationcode, "ค้นหาข้อมูล")
        Me.ToolTip.SetToolTip(BtnOpenElectronic_pictpath, "เลือกแฟ้ม")
        ' Permissions are loaded before ClearText, so the toolbar buttons are already enabled or
        ' disabled when the blank form first shows.
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim mFormname As String = Me.Name
        Dim sql As String
        Dim dr As OleDbDataReader
        Try
            ' Closing and reopening resets the shared connection, whatever state an earlier caller
            ' left it in.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
            ' must stay in this order. A null user code is sent as an empty string.
            sql = "Select * From Permission Where Personcode=? "
            sql = sql & "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.AddWithValue("@Personcode", If(myUserCode, ""))
                .Parameters.AddWithValue("@Formname", mFormname)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            ' If no row matches, the mCan flags keep their prior values and the toolbar buttons
            ' stay enabled. With several matches, only the first row read is used.
            If dr.HasRows Then
                mCanopen = dr("Canopen")
                mCanadd = dr("Canadd")
                mCanedit = dr("Canedit")
                mCandelete = dr("Candelete")
                mCanprint = dr("Canprint")
                mCandesign = dr("Candesign")
                ' Save is disabled only when both adding and editing are denied, because SaveData
                ' can lead to either one.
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
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Disposing the old picture before dropping the reference releases its image resources
        ' right away.
        If Not InstallMap.Image Is Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
        Me.TxtElectronic_SN.Text = ""
        Me.TxtElectronic_code.Text = ""
        Me.TxtElectronic_part.Text = ""
        Me.TxtElectronic_brandcode.Text = ""
        Me.TxtElectronic_brand.Text = ""
        Me.TxtElectronic_model.Text = ""
        Me.TxtElectronic_color.Text = ""
        Me.TxtElectronic_other.Text = ""
        ' The two status combos reset by index, so their lists need at least one and two items.
        Me.ComboElectronic_status.SelectedIndex = 0
        Me.TxtComments.Text = ""
        Me.TxtRefproduct.Text = ""
        Me.ComboArcardtype.Text = ""
        Me.TxtElectronic_cost.Value = 0
        Me.TxtElectronic_price.Value = 0
        Me.ComboElectronic_stock.SelectedIndex = 1
        Me.TxtElectronic_locationcode.Text = ""
        Me.TxtElectronic_locationdes.Text = ""
        Me.TxtElectronic_pictpath.Text = ""
        ' Focus returns to the serial-number box, which is the key SaveData uses to look up the
        ' record.
        Me.TxtElectronic_SN.Focus()
        Me.TabControl1.SelectedTab = TabPage1
    End Sub
    ''' <summary>
    ''' Expects myConn to be open and Trx to belong to it. The log row goes in inside the caller's
    ''' transaction, so it commits or rolls back with the data change. The serial number is recorded
    ''' as the reference document.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim cmd As New OleDbCommand
        Dim sql As String
        sql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        sql = sql & " Values (?,"
        sql = sql & "?,"
        sql = sql & "?,"
        sql = sql & "?,"
        sql = sql & "?,"
        sql = sql & "?,"
        sql = sql & "?)"
        With cmd
            .CommandType = CommandType.Text
            .CommandText = sql
            .Parameters.AddWithValue("@Systemevent", Me.Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", Me.TxtElectronic_SN.Text)
            .Parameters.AddWithValue("@Days", If(CheckDate(Date.Now), ""))
            .Parameters.AddWithValue("@Times", If(Timenow(), ""))
            .Parameters.AddWithValue("@Eventdata", If(mEventtype, ""))
            .Parameters.AddWithValue("@Usercode", If(myUserCode, ""))
            .Connection = myConn
            .Transaction = Trx
            .ExecuteNonQuery()
        End With
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        Try
            ' The same rule as the Save button: the save runs if the user may either add or edit.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim cmd As New OleDbCommand
            Dim sql As String
            Dim dr As OleDbDataReader
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From Electronic Where Electronic_SN=? "
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.AddWithValue("@Electronic_SN", Me.TxtElectronic_SN.Text)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            dr.Read()
            ' No row with this serial number means a new record, so AddData runs. An existing row
            ' leads to EditData. The reader is closed first, so the connection holds no open
            ' reader while either one runs.
            If Not dr.HasRows Then
                dr.Close()
                Call AddData()
            Else
                dr.Close()
                Call EditData()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally also runs after the permission Exit Sub and after any error, so the shared
            ' connection is closed in every case.
            myConn.Close()
        End Try
    End Sub
End Class
