' Sets up keyboard shortcuts and startup state for the form. KeyDown turns Enter and Down into Tab
' and Up into Shift+Tab, and maps function keys to the form's save, delete, clear, print,
' report-design and close routines. KeyPress swallows the Enter character. Load assigns button
' tooltips, then calls CleckPermission before ClearText.
Partial Public Class Frm_loancard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Focus moves by sending Tab keystrokes synchronously. F2 saves, F3 deletes, F4 clears, F5
    ''' prints, F6 designs the report and F9 closes; any other key passes through unchanged.
    ''' </summary>
    Private Sub Frm_loancard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Frm_loancard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter keystroke has already been turned into a Tab in KeyDown. Marking its character
        ' handled keeps the focused control from also processing it as typed input.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_loancard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnAutorun, "Running")
        ToolTip.SetToolTip(Me.BtnSeekCard, "ค้นหาข้อมูลการ์ดเงินกู้")
        ToolTip.SetToolTip(Me.BtnIDCard, "ค้นหาข้อมูลลูกหนี้")
        ToolTip.SetToolTip(Me.BtnPerson, "ค้นหาข้อมูลพนักงาน")
        ToolTip.SetToolTip(Me.BtnZone, "ค้นหาข้อมูลเขตการเก็บเงิน")
        ToolTip.SetToolTip(Me.BtnSale, "ค้นหาข้อมูลพนักงานขาย")
        ToolTip.SetToolTip(Me.BtnSeekPerson, "ค้นหาข้อมูลผู้ออกเงินกู้")
        ToolTip.SetToolTip(Me.BtnAddCard, "เพิ่มรายการ")
        ToolTip.SetToolTip(Me.BtnDeleteCard, "ลบรายการ")
        ToolTip.SetToolTip(Me.BtnAdjitemCard, "เรียงรายการ")
        ToolTip.SetToolTip(Me.BtnAdditemlike, "เพิ่มรายการ")
        ToolTip.SetToolTip(Me.BtnDeleteitemlike, "ลบรายการ")
        ToolTip.SetToolTip(Me.BtnSeekRefdoc, "ค้นหาข้อมูลรายละเอียดสินค้า")
        ToolTip.SetToolTip(Me.BtnCalitem, "คำนวณงวดการชำระ")
        ' Runs after the tooltips are set and before ClearText resets the fields.
        CleckPermission()
        ClearText()
    End Sub


End Class
