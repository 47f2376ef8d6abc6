' Menu, toolbar and shortcut handlers open child windows inside this MDI main form. Almost every
' handler runs the same three-step gate. First it reads the first character of DataStatus.Text and
' stops with a warning if that character is "N". Next it passes a form name string to
' OpenPermission. Then it passes the same string to CheckForm, and only a False result builds the
' form, sets MdiParent to Me and shows it modelessly. TimerShow_Tick picks its form from
' myFormParameterStrA, the login handler reads that same field after a modal dialog, and the
' connection handler skips both the status check and the permission check.
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    '------ข้อมูล
    Private Sub mnuProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProperty.Click
        ' Only the first character of DataStatus.Text acts as the connection flag, and "N" ends
        ' the handler before any permission lookup. Mid returns an empty string when the text is
        ' empty, so an empty status goes on as if connected.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' OpenPermission and CheckForm get the same literal name. The compiler does not tie that
        ' literal to the Frm_property class, so renaming the class leaves these strings as they
        ' are, and both calls must be edited together.
        If OpenPermission("Frm_property") Then
            ' A new window is created only when CheckForm returns False for this name. A True
            ' result means nothing is constructed or shown here.
            If CheckForm("Frm_property") = False Then
                Dim Frm As New Frm_property
                ' MdiParent is assigned before Show so the child opens inside this form's client
                ' area instead of as a separate top-level window.
                Frm.MdiParent = Me
                ' Show is modeless, so the click handler returns at once while the child stays
                ' open.
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub mnuCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCar.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The "Frm_car" string is the key for both the permission lookup and the CheckForm test,
        ' in the same pattern as the property handler above.
        If OpenPermission("Frm_car") Then
            If CheckForm("Frm_car") = False Then
                Dim Frm As New Frm_car
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub mnuElectronic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronic.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The "Frm_electronic" literal must match in both calls, because each call receives its
        ' own copy of the string.
        If OpenPermission("Frm_electronic") Then
            If CheckForm("Frm_electronic") = False Then
                Dim Frm As New Frm_electronic
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '--------------------- สัญญา
    Private Sub ToolsBtnLoancard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnLoancard.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This opens the contract screen. The permission key "Frm_loancard" is the only place this
        ' handler names the form apart from the New expression.
        If OpenPermission("Frm_loancard") Then
            If CheckForm("Frm_loancard") = False Then
                Dim Frm As New Frm_loancard
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_bill can also be opened from BtnQ3 and from TimerShow_Tick when myFormParameterStrA is
    ''' "Frm_bill". All three routes pass the identical name string, so CheckForm sees the same key
    ''' whichever route runs.
    ''' </summary>
    Private Sub ToolsBtnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBill.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_bill") Then
            If CheckForm("Frm_bill") = False Then
                Dim Frm As New Frm_bill
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' BtnQ4 opens the same Frm_billtax with the same two name strings, so changes to this form's
    ''' gate belong in both places.
    ''' </summary>
    Private Sub ToolsBtnBilltax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBilltax.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_billtax") Then
            If CheckForm("Frm_billtax") = False Then
                Dim Frm As New Frm_billtax
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' BtnQ5 repeats this handler for Frm_deposit with identical strings.
    ''' </summary>
    Private Sub ToolsBtnDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDeposit.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_deposit") Then
            If CheckForm("Frm_deposit") = False Then
                Dim Frm As New Frm_deposit
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the standard gate with "Frm_service" as the single key for permission and for
    ''' the CheckForm test.
    ''' </summary>
    Private Sub ToolsBtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnService.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_service") Then
            If CheckForm("Frm_service") = False Then
                Dim Frm As New Frm_service
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the standard gate keyed on "Frm_appoint". The report form for the same area uses the
    ''' different key "Frm_repappoint".
    ''' </summary>
    Private Sub ToolsBtnAppoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnAppoint.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_appoint") Then
            If CheckForm("Frm_appoint") = False Then
                Dim Frm As New Frm_appoint
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the standard gate keyed on "Frm_reduce".
    ''' </summary>
    Private Sub ToolsBtnReduce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnReduce.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_reduce") Then
            If CheckForm("Frm_reduce") = False Then
                Dim Frm As New Frm_reduce
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '----------ทางลัด
    Private Sub BtnQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ1.Click
        ' This shortcut opens Frm_arhistory. ToolsBtnRepArcardhistory uses the separate key
        ' "Frm_reparhistory", so the two permissions are checked independently.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_arhistory") Then
            If CheckForm("Frm_arhistory") = False Then
                Dim Frm As New Frm_arhistory
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This opens Frm_arcard, which TimerShow_Tick can also open when myFormParameterStrA equals
    ''' "Frm_arcard".
    ''' </summary>
    Private Sub BtnQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ2.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_arcard") Then
            If CheckForm("Frm_arcard") = False Then
                Dim Frm As New Frm_arcard
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This does exactly what ToolsBtnBill_Click does, using the same "Frm_bill" key for both
    ''' calls.
    ''' </summary>
    Private Sub BtnQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ3.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_bill") Then
            If CheckForm("Frm_bill") = False Then
                Dim Frm As New Frm_bill
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This does exactly what ToolsBtnBilltax_Click does, using the same "Frm_billtax" key.
    ''' </summary>
    Private Sub BtnQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ4.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_billtax") Then
            If CheckForm("Frm_billtax") = False Then
                Dim Frm As New Frm_billtax
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This does exactly what ToolsBtnDeposit_Click does, using the same "Frm_deposit" key.
    ''' </summary>
    Private Sub BtnQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ5.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_deposit") Then
            If CheckForm("Frm_deposit") = False Then
                Dim Frm As New Frm_deposit
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub TimerShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShow.Tick
        ' The timer is switched off before anything else, so each time it is enabled it produces
        ' one tick. Without this, the selected form would be opened again on every interval.
        TimerShow.Enabled = False
        ' myFormParameterStrA chooses the form to open. The three literals are tested one after
        ' another with separate If blocks rather than ElseIf.
        If myFormParameterStrA = "Frm_arcardcalulate" Then
            ' Exit Sub here ends the whole tick handler, so the two later comparisons are also
            ' skipped when the status starts with "N".
            If Mid(DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' This branch has no OpenPermission call, so Frm_arcardcalulate opens on the status
            ' check and the CheckForm test alone, unlike the other two branches.
            If CheckForm("Frm_arcardcalulate") = False Then
                Dim Frm As New Frm_arcardcalulate
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If

        If myFormParameterStrA = "Frm_arcard" Then
            If Mid(DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Unlike the calculate branch above, the Frm_arcard branch applies the permission
            ' check, matching BtnQ2_Click.
            If OpenPermission("Frm_arcard") Then
                If CheckForm("Frm_arcard") = False Then
                    Dim Frm As New Frm_arcard
                    Frm.MdiParent = Me
                    Frm.Show()
                End If
            End If
        End If

        If myFormParameterStrA = "Frm_bill" Then
            If Mid(DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The Frm_bill branch applies the same permission and CheckForm keys as
            ' ToolsBtnBill_Click and BtnQ3_Click.
            If OpenPermission("Frm_bill") Then
                If CheckForm("Frm_bill") = False Then
                    Dim Frm As New Frm_bill
                    Frm.MdiParent = Me
                    Frm.Show()
                End If
            End If
        End If

    End Sub

    '---------------------------------------------------------------------------------------รายการ
    '---------------------------------------------------------------------------การตรวจนับสินค้า
    Private Sub ToolsBtnRepCarstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepCarstock.Click
        ' This is the first of the stock-count report handlers, keyed on "Frm_repcarstock".
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_repcarstock") Then
            If CheckForm("Frm_repcarstock") = False Then
                Dim Frm As New Frm_repcarstock
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The method name and the control in the Handles clause differ in letter case. VB identifiers
    ''' are case-insensitive and the Handles clause does the wiring, so the two still bind.
    ''' </summary>
    Private Sub ToolsBtnRepelectronicstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepElectronicstock.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The permission key is "Frm_repelectronicstock", the same text as the form class name.
        If OpenPermission("Frm_repelectronicstock") Then
            If CheckForm("Frm_repelectronicstock") = False Then
                Dim Frm As New Frm_repelectronicstock
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepPropertystock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepPropertystock.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_reppropertystock".
        If OpenPermission("Frm_reppropertystock") Then
            If CheckForm("Frm_reppropertystock") = False Then
                Dim Frm As New Frm_reppropertystock
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepOtherstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepOtherstock.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_repotherstock".
        If OpenPermission("Frm_repotherstock") Then
            If CheckForm("Frm_repotherstock") = False Then
                Dim Frm As New Frm_repotherstock
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '--------------------------------------------สัญญา
    Private Sub ToolsBtnRepArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepArcard.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the first of the contract report handlers, keyed on "Frm_reparcard".
        If OpenPermission("Frm_reparcard") Then
            If CheckForm("Frm_reparcard") = False Then
                Dim Frm As New Frm_reparcard
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepArcardremain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepArcardremain.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_reparcardremain".
        If OpenPermission("Frm_reparcardremain") Then
            If CheckForm("Frm_reparcardremain") = False Then
                Dim Frm As New Frm_reparcardremain
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepArcardhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepArcardhistory.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The handler is named for arcard history, but its permission and CheckForm key is
        ' "Frm_reparhistory", the name of the form class it creates.
        If OpenPermission("Frm_reparhistory") Then
            If CheckForm("Frm_reparhistory") = False Then
                Dim Frm As New Frm_reparhistory
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepBill.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This report key "Frm_repbill" is separate from the "Frm_bill" key used by the bill entry
        ' handlers.
        If OpenPermission("Frm_repbill") Then
            If CheckForm("Frm_repbill") = False Then
                Dim Frm As New Frm_repbill
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepBilltax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepBilltax.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_repbilltax".
        If OpenPermission("Frm_repbilltax") Then
            If CheckForm("Frm_repbilltax") = False Then
                Dim Frm As New Frm_repbilltax
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepDeposit.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_repdeposit".
        If OpenPermission("Frm_repdeposit") Then
            If CheckForm("Frm_repdeposit") = False Then
                Dim Frm As New Frm_repdeposit
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepService.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_repservice".
        If OpenPermission("Frm_repservice") Then
            If CheckForm("Frm_repservice") = False Then
                Dim Frm As New Frm_repservice
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepAppoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepAppoint.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_repappoint".
        If OpenPermission("Frm_repappoint") Then
            If CheckForm("Frm_repappoint") = False Then
                Dim Frm As New Frm_repappoint
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '----------------------------------------------------------------------บันทึกโปรแกรม
    Private Sub ToolsBtnProgramlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnProgramlog.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This opens the program log viewer through the standard gate with "Frm_programlog".
        If OpenPermission("Frm_programlog") Then
            If CheckForm("Frm_programlog") = False Then
                Dim Frm As New Frm_programlog
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------------เครื่องมือ
    Private Sub ToolsBtnConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnConn.Click
        ' This handler skips both the DataStatus check and OpenPermission. It is therefore the
        ' only handler here that still opens its window when the status starts with "N" or when no
        ' permission lookup succeeds.
        If CheckForm("Frm_datalogin") = False Then
            Dim Frm As New Frm_datalogin
            Frm.MdiParent = Me
            Frm.Show()
        End If
    End Sub

    '----------------------------------------------------------สิทธิ์ผู้ใช้
    Private Sub ToolsBtnPermit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPermit.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The permission editor is itself gated by OpenPermission under the key "Frm_permission".
        If OpenPermission("Frm_permission") Then
            If CheckForm("Frm_permission") = False Then
                Dim Frm As New Frm_permission
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub
    '-----------------------------------------------------------------ล็อกอิน
    Private Sub ToolsBtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnLogin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The login form goes through OpenPermission and CheckForm like the others, but it is
        ' shown as a dialog rather than as an MDI child.
        If OpenPermission("Frm_login") Then
            If CheckForm("Frm_login") = False Then
                Dim Frm As New Frm_login
                ' The dialog gets a fixed location of 159 by 101 pixels instead of an MdiParent.
                Frm.Location = New Point(159, 101)
                ' ShowDialog with Me as owner blocks until the login form closes.
                ' myFormParameterStrA is therefore read only after the dialog has finished.
                Frm.ShowDialog(Me)
                ' An empty myFormParameterStrA after the dialog closes this main form, which ends
                ' the session from this window.
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    ' A non-empty value is shown as the user name. For example, "somchai" produces
                    ' the status text "[ User Name : somchai ]".
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------รายงาน
    Private Sub ToolsBtnRepAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepAnalysis.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The analysis report uses the key "Frm_reparcardanalysis" for both the permission lookup
        ' and the CheckForm test.
        If OpenPermission("Frm_reparcardanalysis") Then
            If CheckForm("Frm_reparcardanalysis") = False Then
                Dim Frm As New Frm_reparcardanalysis
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

    '----------------------------------------------------------------------จัดหมวดหมู่การส่ง Direct Mail
    Private Sub ToolsBtnDirectmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDirectmail.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is the standard gate keyed on "Frm_directmail". It is the last handler in this part
        ' of the class and follows the same status, permission and CheckForm order as the rest.
        If OpenPermission("Frm_directmail") Then
            If CheckForm("Frm_directmail") = False Then
                Dim Frm As New Frm_directmail
                Frm.MdiParent = Me
                Frm.Show()
            End If
        End If
    End Sub

End Class
