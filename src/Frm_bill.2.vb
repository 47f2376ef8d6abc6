' Provides keyboard navigation, function-key shortcuts, tooltip setup, per-user permission checks
' and field resetting for a billing form. On load, permissions are read from the Permission table,
' and then ClearText puts the form into its empty starting state. If the shared form parameters
' name this form and carry a non-empty code and a positive amount, the matching card is shown and
' payments between the two amounts are calculated. Those shared parameters are then reset so they
' take effect only once. KeyDown turns Enter and the arrow keys into Tab moves, and maps F2 to F6
' and F9 to save, cancel, clear, print, design and close.
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub Frm_bill_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward with a simulated Tab, while Up sends Shift+Tab
        ' (the "+" prefix in SendKeys means Shift) to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            CancelData()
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
    Private Sub Frm_bill_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 13 is carriage return, and marking it handled stops the Enter keystroke
        ' from also being processed as a typed character.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnRundoc, "Running")
        ToolTip.SetToolTip(BtnSeekDoc, "ค้นหาเอกสาร")
        ToolTip.SetToolTip(BtnSeekCard, "ค้นหาข้อมูลการ์ดลูกหนี้")
        ToolTip.SetToolTip(BtnSeekUser, "ค้นหาข้อมูลพนักงาน")
        ToolTip.SetToolTip(BtnAddDetail, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnDeleteDatail, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddPay, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnDeletePay, "ลบรายการ")
        ToolTip.SetToolTip(BtnAdjitemPay, "เรียงรายการ")
        ToolTip.SetToolTip(BtnCalmoney, "คำนวณค่างวด")
        ToolTip.SetToolTip(BtnViewcard, "ดูข้อมูลการ์ดลูกหนี้")
        ' Permissions are applied before the form is cleared, so restricted toolbar buttons are
        ' already disabled when the user first sees the form.
        CleckPermission()
        ClearText()
        ' For example, StrA "Frm_bill", StrB " X1 " (trimmed length 2) and DecA 5 pass the test,
        ' but with DecA 0 nothing is loaded.
        If myFormParameterStrA = "Frm_bill" And Trim(myFormParameterStrB).Length > 0 And myFormParameterDecA > 0 Then
            mChkruntemp = "Y"
            ShowArcard(myFormParameterStrB)
            CalcPayBetween(myFormParameterDecA, myFormParameterDecB)
            myFormParameterStrA = ""
            myFormParameterStrB = ""
            myFormParameterDecA = 0
            myFormParameterDecB = 0
        End If
    End Sub
    Private Sub CleckPermission()
        Dim cmd As New OleDb.OleDbCommand
        Dim str As String = Me.Name
        Dim dr As OleDb.OleDbDataReader
        Try
            With myConn
                ' The shared connection is closed first because its ConnectionString can only be
                ' reassigned while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds ? placeholders by position, so the parameters must be added in the same
            ' order as the placeholders, and their names are not used for matching.
            Dim sSQL As String = "Select * From Permission Where Personcode=? "
            sSQL += "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sSQL
                ' Appending "" turns a Nothing value into an empty string, so the parameter always
                ' has a value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", str & "")
                .Connection = myConn
                dr = .ExecuteReader()
            End With
            dr.Read()
            ' When no row matches, the permission flags keep their earlier values and no toolbar
            ' button is disabled.
            If (dr.HasRows) Then
                mCanopen = CBool(dr("Canopen"))
                mCanadd = CBool(dr("Canadd"))
                mCanedit = CBool(dr("Canedit"))
                mCandelete = CBool(dr("Candelete"))
                mCanprint = CBool(dr("Canprint"))
                mCandesign = CBool(dr("Candesign"))
                ' Save stays enabled if either adding or editing is allowed.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' This catches any failure, including a DBNull column that CBool cannot convert, shows
            ' a warning and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message, _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' mChkLoop stays False while the fields are reset and is set back to True at the end, so
        ' code that checks it can tell a reset is in progress.
        mChkLoop = False
        TxtRefNo.Text = ""
        TxtDays.DateTime = Now()
        TxtContractno.Text = ""
        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        ComboTaxtype.SelectedIndex = 0
        TxtTaxrate.Value = myTaxrate
        ComboArtype.SelectedIndex = 0
        TxtDocno.Text = ""
        TxtTotalpay.Value = 0
        TxtTotalreduce.Value = 0
        TxtReduceclose.Value = 0
        TxtTotalamount.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtTotalall.Value = 0
        TxtDepositmoney.Value = 0
        TxtRealpay.Value = 0
        TxtUsercode.Text = myUserCode
        TxtUsername.Text = myUserName
        TxtComments.Text = ""
        SetTemp()
        TabControl1.SelectedTab = TabPage1
        TxtRefNo.Focus()
        mChkLoop = True
    End Sub
End Class
