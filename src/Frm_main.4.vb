' Three toolbar click handlers share one gate: if the status bar text starts with "N" they show a
' warning and stop; otherwise they pass the target form's name to myModule.OpenPermission and,
' only when myModule.CheckForm returns False for that same name, create that form as an MDI child
' of this window and show it.
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub ToolsBtnRepLoanCard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsBtnRepLoanCard.Click
        ' Mid takes the first character only, so an empty status text yields "" and does not
        ' block.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If myModule.OpenPermission("Frm_reploancard") = True Then
            If myModule.CheckForm("Frm_reploancard") = False Then
                Dim F As New Frm_reploancard
                ' MdiParent is set before Show so the form opens inside this window.
                F.MdiParent = Me
                F.Show()
            End If
        End If
    End Sub


    Private Sub ToolsBtnPrintcontract_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolsBtnPrintcontract.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The same name string feeds both checks here, as in each handler.
        If myModule.OpenPermission("Frm_printcontract") = True Then
            If myModule.CheckForm("Frm_printcontract") = False Then
                Dim F As New Frm_printcontract
                F.MdiParent = Me
                F.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnPrintwaring_Click(sender As System.Object, e As System.EventArgs) Handles ToolsBtnPrintwaring.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The name passed here must match the one given to CheckForm below.
        If myModule.OpenPermission("Frm_printwaring") = True Then
            If myModule.CheckForm("Frm_printwaring") = False Then
                Dim F As New Frm_printwaring
                F.MdiParent = Me
                F.Show()
            End If
        End If
    End Sub


End Class
