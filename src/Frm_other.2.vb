' Handles keyboard shortcuts, per-user permissions, activity logging, field reset and the
' add-or-edit choice for the Other record form. Load reads the user's Permission row into the
' shared mCan* flags and toolbar state, then blanks the fields. SaveData later checks those same
' flags before it opens myConn. myConn is one shared connection that each routine closes, resets
' to myStrConn and reopens. SaveLog opens nothing itself, so it must be called while myConn is
' open and inside the caller's transaction.
Imports System.Data.OleDb

Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    Private Sub Frm_other_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward and Up moves it back through SendKeys, so the
        ' form can be filled in by keyboard alone; the function keys run the same routines as the
        ' toolbar buttons.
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

    Private Sub Frm_other_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into Tab, so marking the carriage-return character
        ' handled stops it from also reaching the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub Frm_other_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeekOtherID, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(Me.BtnSeekOther_code, "ค้นหารหัสประเภท")
        ToolTip.SetToolTip(Me.BtnSeekOther_brandcode, "ค้นหารหัสยี่ห้อ")
        ToolTip.SetToolTip(Me.BtnSeekArcard, "ค้นหาเลขที่สัญญา")
        ToolTip.SetToolTip(Me.BtnSeekOther_locationcode, "ค้นหารหัสสถานที่เก็บ")
        ToolTip.SetToolTip(Me.BtnOpenElectronic_pictpath, "เลือกแฟ้ม")
        ' Permissions are loaded before the fields are cleared, so the toolbar state is set before
        ' the user can act.
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub CleckPermission()
        Dim mySql As String
        Dim mycmd As New OleDbCommand
        Dim myRes As OleDbDataReader
        Dim mFormname As String = Me.Name
        Try
            With myConn
                ' Closing first lets the connection string be reassigned, which is only allowed
                ' while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the parameters must be added in the
            ' same order as the placeholders; their names are ignored.
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"

            With mycmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                myRes = .ExecuteReader
            End With

            ' Read moves to the first row so Item can be used; HasRows is true whenever the query
            ' found a row. If no row matches, the mCan* flags and toolbar keep their earlier
            ' values.
            myRes.Read()
            If myRes.HasRows = True Then
                mCanopen = myRes.Item("Canopen")
                mCanadd = myRes.Item("Canadd")
                mCanedit = myRes.Item("Canedit")
                mCandelete = myRes.Item("Candelete")
                mCanprint = myRes.Item("Canprint")
                mCandesign = myRes.Item("Candesign")

                ' Save stays enabled if either adding or editing is allowed, because SaveData
                ' decides between the two at run time.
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

    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim mySql As String
        Dim mycmd As New OleDbCommand


        mySql = "Insert Into Programlog(Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode)"
        mySql = mySql & " Values (?,"
        mySql = mySql & "?,"
        mySql = mySql & "?,"
        mySql = mySql & "?,"
        mySql = mySql & "?,"
        mySql = mySql & "?,"
        mySql = mySql & "?)"

        With mycmd
            .CommandType = CommandType.Text
            .CommandText = mySql
            .Connection = myConn
            .Transaction = Trx
            ' Text is the form's caption, stored as the event source together with the form name
            ' and the current OtherID as the reference document.
            .Parameters.AddWithValue("@Systemevent", Text)
            .Parameters.AddWithValue("@Formname", Me.Name)
            .Parameters.AddWithValue("@Refdoc", TxtOtherID.Text)
            .Parameters.AddWithValue("@Days", CheckDate(Now()))
            .Parameters.AddWithValue("@Times", Timenow())
            .Parameters.AddWithValue("@Eventdata", mEventtype)
            .Parameters.AddWithValue("@Usercode", myUserCode)
            ' This runs on the caller's transaction, so the log row is committed or rolled back
            ' together with the data change it records.
            .ExecuteNonQuery()
        End With
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' The old image is disposed before the reference is dropped, so its resources are released
        ' at once rather than left for the garbage collector.
        If InstallMap.Image IsNot Nothing Then
            InstallMap.Image.Dispose()
            InstallMap.Image = Nothing
        End If
        TxtOtherID.Text = ""
        TxtOther_code.Text = ""
        TxtOther_part.Text = ""
        TxtOther_brandcode.Text = ""
        TxtOther_brand.Text = ""
        TxtOtherdes1.Text = ""
        TxtOtherdes2.Text = ""
        TxtOtherdes3.Text = ""
        TxtOtherdes4.Text = ""
        TxtOtherdes5.Text = ""
        ' Setting SelectedIndex to 0 or 1 needs the combo boxes to already hold items. The stock
        ' combo defaults to its second entry, not its first.
        ComboOther_status.SelectedIndex = 0
        TxtComments.Text = ""
        TxtRefproduct.Text = ""
        ComboArcardtype.Text = ""
        TxtOther_cost.Value = 0
        TxtOther_price.Value = 0
        TxtOther_count.Text = ""
        ComboStocktype.SelectedIndex = 0
        TxtStockremain.Value = 0
        TxtOther_SN.Text = ""
        ComboOther_stock.SelectedIndex = 1
        TxtOther_locationcode.Text = ""
        TxtOther_locationdes.Text = ""

        TxtOther_pictpath.Text = ""
        TxtOtherID.Focus()
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        Dim mySql As String
        Dim myRes As OleDbDataReader
        Try
            ' This check relies on the flags set by CleckPermission. Exiting here still runs
            ' Finally, which closes the connection.
            If mCanadd = False And mCanedit = False Then Exit Sub
            Dim mycmd As New OleDbCommand

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Other Where OtherID=? "
            With mycmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@OtherID", TxtOtherID.Text)
                myRes = .ExecuteReader
            End With
            ' The lookup picks the path. For example, if an Other row with the typed OtherID
            ' exists, EditData runs; otherwise AddData inserts a new one.
            myRes.Read()
            If Not myRes.HasRows Then
                ' The reader is closed before branching so the shared connection is free for the
                ' commands AddData or EditData run. The connection stays open until Finally closes
                ' it.
                myRes.Close()
                Call AddData() '//'เพิ่มข้อมูล
            Else
                myRes.Close()
                Call EditData() '//'แก้ไขข้อมูล

            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

End Class
