' Runs the main MDI window of the program. A one-shot timer reads a settings file from the startup
' folder, builds an OLE DB connection string for either an Access file or SQL Server, test-opens
' it and then shows the login dialog. The outcome is written to DataStatus, whose text begins with
' "C" after a good test and "N" after a failure; the login and data-form handlers read that first
' letter and refuse to go on while it is "N". Data forms open only when OpenPermission approves
' the form name and CheckForm returns False for it, and they then become MDI children of this
' window. The login result comes back through myFormParameterStrA, and an empty value closes the
' main window.
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region " Private Shared "
    Private Sub TimerLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogin.Tick

        ' Disabling the timer first makes this startup work run once, even though the reading,
        ' connection test and modal login below take longer than any tick interval.
        Me.TimerLogin.Enabled = False
        Dim myOptionFile As String = (Application.StartupPath & "\DatabaseOption.txt")
        Dim myDatabasefile As String = ""
        Dim myServername As String = ""
        Dim myDatabasename As String = ""
        Dim myUsername As String = ""
        Dim myPassword As String = ""
        Dim myAutoupdate As String = ""
        Dim myLine As System.IO.StreamReader
        ' With no settings file the handler returns before the wait cursor is set, so DataStatus
        ' keeps whatever text it already had and no login dialog appears.
        If System.IO.File.Exists(myOptionFile) = False Then
            Exit Sub
        End If

        'Start Open permission file.
        Cursor.Current = Cursors.WaitCursor

        ' The reader is opened outside the Try, so a failure to open the file is not caught by
        ' this handler.
        myLine = System.IO.File.OpenText(myOptionFile)
        Try
            Dim intLine As Integer = 0
            Dim strLine As String = myLine.ReadLine()
            ' Reading stops at end of file. Lines after index 6 are read and ignored, and a
            ' shorter file leaves the missing settings at their empty starting values.
            Do Until strLine Is Nothing
                ' Find Database type ====================
                If intLine = 0 Then
                    ' Only the exact text "0" selects the Access branch. Any other value, a blank
                    ' line included, sets myDatabasetype to 1 and leads to the SQL Server
                    ' connection string.
                    If strLine = "0" Then
                        myDatabasetype = 0
                    Else
                        myDatabasetype = 1
                    End If
                End If
                ' Find Database type ====================

                ' Find Database file path ==============
                If intLine = 1 Then
                    ' The path is used exactly as written, with no trimming or existence check
                    ' before it goes into the connection string.
                    myDatabasefile = strLine
                End If
                ' Find Database file path ==============

                ' Find server name =====================
                If intLine = 2 Then
                    myServername = strLine
                End If
                ' Find server name =====================

                ' Find Database name =================
                If intLine = 3 Then
                    myDatabasename = strLine
                End If
                ' Find Database name =================

                ' Find Username ========================
                If intLine = 4 Then
                    myUsername = strLine
                End If
                ' Find Username ========================

                ' Find Password ========================
                If intLine = 5 Then
                    myPassword = strLine
                End If
                ' Find Password ========================

                ' Find Autoupdate ======================
                If intLine = 6 Then
                    If strLine = "0" Then
                        myAutoupdate = 0
                    Else
                        myAutoupdate = 1
                    End If

                End If
                ' Find Autoupdate ======================

                strLine = myLine.ReadLine()
                intLine = intLine + 1
            Loop

            myLine.Close()

        Finally
            ' The Finally block releases the reader even when a ReadLine call throws partway
            ' through the file.
            If Not myLine Is Nothing Then
                CType(myLine, System.IDisposable).Dispose()
            End If
        End Try
        'End Open permission file.

        'Start Check Connection Database.
        If myAutoupdate = "0" Then
            ' With auto-connect off, the handler only restores the cursor and leaves. DataStatus
            ' is not changed and no login dialog is shown.
            Cursor.Current = Cursors.Default
            Exit Sub
        Else
            If myDatabasetype = 0 Then
                myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & myDatabasefile
            Else
                Dim myDotcount As Integer = 0
                For i As Integer = 0 To 9
                    If Mid(myServername, 1, 1) = CStr(i) Then
                        myDotcount = 1
                    End If
                Next

                If myDotcount = 0 Then
                    ' A server name that does not start with a digit is passed through as given,
                    ' so the provider resolves it by name with its default network library.
                    myStrConn = "Provider=SQLOLEDB;Data Source=" & myServername & ";Initial Catalog=" & myDatabasename & ";"
                    myStrConn = myStrConn & "Persist Security Info=True;User ID=" & myUsername & ";Password=" & myPassword
                Else
                    ' A numeric address forces TCP port 1433 and the DBMSSOCN network library. The
                    ' result is "Provider=SQLOLEDB;Data Source=<server>,1433;Network
                    ' Library=DBMSSOCN;Initial Catalog=...".
                    myStrConn = "Provider=SQLOLEDB;Data Source=" & myServername & ",1433;Network Library=DBMSSOCN;"
                    myStrConn = myStrConn & "Initial Catalog=" & myDatabasename & ";User ID=" & myUsername & ";Password=" & myPassword & ";"
                End If
            End If
            Try
                ' A new connection object replaces myConn each time, and opening and closing it at
                ' once serves only as a test that the string and credentials work. myConn and
                ' myStrConn stay set afterwards.
                myConn = New OleDb.OleDbConnection(myStrConn)
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.Open()
                myConn.Close()

                ' The "C-" prefix matters. The handlers below compare only the first character of
                ' DataStatus.Text with "N", so this text marks the database as reachable.
                DataStatus.ForeColor = Color.Green
                If myDatabasetype = 0 Then
                    DataStatus.Text = "C-Database Status : Access Database [ " & myDatabasefile & " ]"
                Else
                    DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & myServername & " ]" & _
                    "  [ Database Name : " & myDatabasename & " ]"
                End If
                Cursor.Current = Cursors.Default

                ' The login dialog opens only after a successful test, and only when CheckForm
                ' returns False for "Frm_login", so a second one is not stacked on top.
                If CheckForm("Frm_login") = False Then
                    Dim myForm As New Frm_login
                    myForm.Location = New Point(159, 101)
                    myForm.ShowDialog(Me)

                    ' myFormParameterStrA is read after the modal dialog returns. An empty value
                    ' is taken as a failed or cancelled login and closes the whole main window;
                    ' otherwise the user name is shown in the status bar.
                    If myFormParameterStrA.Length = 0 Then
                        Me.Close()
                    Else
                        UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                    End If
                End If

            Catch
                ' Any exception inside the Try ends up here: a bad connection string, a failed
                ' Open, or an error raised while the login dialog is shown. The "N-" prefix then
                ' makes every guarded handler refuse to open data forms.
                DataStatus.ForeColor = Color.Red
                DataStatus.Text = "N-Database Status : No Connection"
                UserStatus.Text = ""

                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

            'End Check Connection Database.

            Cursor.Current = Cursors.Default
        End If

    End Sub
    Private Sub TimerClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClose.Tick

        ' This timer is also disabled before closing, so the close request is made only once.
        Me.TimerClose.Enabled = False
        Me.Close()

    End Sub
    Private Sub TimerShowLang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowLang.Tick

        ' The timer is left running here, so ShowLang is called again on every tick for as long as
        ' TimerShowLang stays enabled.
        ShowLang()

    End Sub
#End Region
#Region " System Data Command "
    Private Sub ButtonItemConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemConn.Click

        ' The connection settings form needs no database, so this handler skips the DataStatus
        ' check and opens the form as an MDI child whenever CheckForm returns False for it.
        If CheckForm("Frm_datalogin") = False Then
            Dim myForm As New Frm_datalogin
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub ButtonItemLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemLogin.Click

        ' DataStatus.Text starts with "N" after a failed connection test, and in that case the
        ' login is refused with a warning before any permission check.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The permission check comes before the form check, so a user without rights to
        ' "Frm_login" is stopped even when no login form is open.
        If OpenPermission("Frm_login") = False Then
            Exit Sub
        End If

        If CheckForm("Frm_login") = False Then
            Dim myForm As New Frm_login
            myForm.Location = New Point(159, 101)
            ' The dialog is modal and owned by this window, and it is placed at a fixed point
            ' (159, 101) instead of being centred.
            myForm.ShowDialog(Me)

            ' As at startup, an empty myFormParameterStrA after the dialog closes shuts the main
            ' window, so cancelling a later re-login also ends the session.
            If myFormParameterStrA.Length = 0 Then
                Me.Close()
            Else
                UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
            End If
        End If

    End Sub
#End Region
#Region " Tool MDI Command "
    Private Sub ButtonItemCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemCal.Click

        ' The calculator does not use the database, so it opens without the DataStatus or
        ' permission checks, once per CheckForm result.
        If CheckForm("Frm_calculator") = False Then
            Dim myForm As New Frm_calculator
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub ButtonItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemHelp.Click

        Try
            ' The help file is expected next to the executable. Starting a Process on a .chm path
            ' relies on the shell file association to open the viewer.
            Dim myFile As String = (Application.StartupPath & "\NorsaTor Help.chm")
            Dim myFileType As New System.Diagnostics.Process
            myFileType.StartInfo.FileName = myFile
            myFileType.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            myFileType.Start()

        Catch ex As Exception
            ' A missing file or viewer raises an exception, which is caught and shown with its
            ' message instead of ending the program.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub ButtonItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemAbout.Click

        ' The About form opens as an MDI child with no database or permission checks.
        If CheckForm("Frm_about") = False Then
            Dim myForm As New Frm_about
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub ButtonItemColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemColor.Click

        ' The ribbon colour scheme cycles Silver, Blue, Black and back to Silver. Any other scheme
        ' matches no branch and is left as it is.
        If MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        ElseIf MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        ElseIf MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black Then
            MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
        End If

    End Sub
    Private Sub ButtonItemWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemWeb.Click

        ' Passing a URL to Process.Start hands it to the shell, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("http://www.prisarix.example")

    End Sub
    Private Sub ButtonItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemExit.Click

        ' Closing the main window also closes its MDI child forms.
        Me.Close()

    End Sub
#End Region
#Region " System Control Command "
    Private Sub ControlBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnAbout.Click

        ' This does the same as the ribbon About button.
        If CheckForm("Frm_about") = False Then
            Dim myForm As New Frm_about
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub ControlBtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHelp.Click

        ' This does the same as the ribbon help button, with its own copy of the path and error
        ' handling.
        Try
            Dim myFile As String = (Application.StartupPath & "\NorsaTor Help.chm")
            Dim myFileType As New System.Diagnostics.Process
            myFileType.StartInfo.FileName = myFile
            myFileType.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            myFileType.Start()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub ControlBtnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnCal.Click

        ' This does the same as the ribbon calculator button.
        If CheckForm("Frm_calculator") = False Then
            Dim myForm As New Frm_calculator
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub ControlBtnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHide.Click

        ' The window is hidden first and the tray icon then takes its icon and title, so the user
        ' has a visible way back. The balloon repeats the window title.
        Me.Hide()
        NotifyIcon.Icon = Me.Icon
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.Visible = True
        NotifyIcon.Text = Me.Text
        NotifyIcon.BalloonTipTitle = "Message"
        NotifyIcon.BalloonTipText = Me.Text
        NotifyIcon.ShowBalloonTip(20)

    End Sub
    Private Sub NotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click

        ' Clicking the tray icon shows the window again and hides the icon, which undoes the hide
        ' handler.
        Me.Show()
        NotifyIcon.Visible = False

    End Sub
    Private Sub ControlBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnExit.Click

        ' This does the same as the ribbon exit button.
        Me.Close()

    End Sub
#End Region
#Region " Quick button command "
    Private Sub BtnQConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQConnect.Click

        ' This quick button does the same as ButtonItemConn: it opens the connection settings form
        ' without checking DataStatus.
        If CheckForm("Frm_datalogin") = False Then
            Dim myForm As New Frm_datalogin
            myForm.MdiParent = Me
            myForm.Show()
        End If

    End Sub
    Private Sub BtnQLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQLogin.Click

        ' This quick login runs the same three checks as ButtonItemLogin, in the same order:
        ' connection status, permission, then whether the form is already open.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_login") = False Then
            Exit Sub
        End If

        If CheckForm("Frm_login") = False Then
            Dim myForm As New Frm_login
            myForm.Location = New Point(159, 101)
            myForm.ShowDialog(Me)

            ' An empty result here also closes the main window.
            If myFormParameterStrA.Length = 0 Then
                Me.Close()
            Else
                UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
            End If
        End If

    End Sub
    Private Sub BtnQWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQWeb.Click

        ' This does the same as ButtonItemWeb.
        System.Diagnostics.Process.Start("http://www.prisarix.example")

    End Sub
    Private Sub MainStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainStatus.Click

        ' Clicking the status bar toggles the embedded browser. It fills the form while visible,
        ' and its docking is cleared when it is hidden so it no longer claims the client area.
        If WebBrowser.Visible = True Then
            WebBrowser.Dock = DockStyle.None
            WebBrowser.Visible = False
        Else
            WebBrowser.Dock = DockStyle.Fill
            WebBrowser.Visible = True
        End If

    End Sub
#End Region
#Region " System Code command "
    Private Sub mnuPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPersoncode.Click

        ' The menu and tool handlers from here on share one pattern: refuse while DataStatus
        ' starts with "N", then open the form only if OpenPermission returns True for its name and
        ' CheckForm returns False.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The name passed to OpenPermission and CheckForm must match the form class created below,
        ' or the permission and duplicate checks would apply to a different form.
        If OpenPermission("Frm_personcode") = True Then
            If CheckForm("Frm_personcode") = False Then
                Dim myForm As New Frm_personcode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuZonecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZonecode.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' If permission is denied, nothing is opened and no message is shown from this handler.
        If OpenPermission("Frm_zonecode") = True Then
            If CheckForm("Frm_zonecode") = False Then
                Dim myForm As New Frm_zonecode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuElectronicpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronicpart.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The check order is the same: connection status, permission, then the duplicate-form
        ' check.
        If OpenPermission("Frm_electronicpart") = True Then
            If CheckForm("Frm_electronicpart") = False Then
                Dim myForm As New Frm_electronicpart
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuElectronicbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronicbrand.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The name string and the class created below must be kept in step when either one is
        ' renamed.
        If OpenPermission("Frm_electronicbrand") = True Then
            If CheckForm("Frm_electronicbrand") = False Then
                Dim myForm As New Frm_electronicbrand
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuLocationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocationcode.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' If the form is already open, the click does nothing here, and the existing child is not
        ' brought to the front.
        If OpenPermission("Frm_locationcode") = True Then
            If CheckForm("Frm_locationcode") = False Then
                Dim myForm As New Frm_locationcode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuAccessorycode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccessorycode.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The form opens as an MDI child, so it closes with the main window.
        If OpenPermission("Frm_accessorycode") = True Then
            If CheckForm("Frm_accessorycode") = False Then
                Dim myForm As New Frm_accessorycode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuCarpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarpart.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_carpart".
        If OpenPermission("Frm_carpart") = True Then
            If CheckForm("Frm_carpart") = False Then
                Dim myForm As New Frm_carpart
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuCarbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarbrand.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_carbrand".
        If OpenPermission("Frm_carbrand") = True Then
            If CheckForm("Frm_carbrand") = False Then
                Dim myForm As New Frm_carbrand
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuPropertypart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPropertypart.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_propertypart".
        If OpenPermission("Frm_propertypart") = True Then
            If CheckForm("Frm_propertypart") = False Then
                Dim myForm As New Frm_propertypart
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuLandzone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLandzone.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_landzone".
        If OpenPermission("Frm_landzone") = True Then
            If CheckForm("Frm_landzone") = False Then
                Dim myForm As New Frm_landzone
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuOtherpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherpart.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_otherpart".
        If OpenPermission("Frm_otherpart") = True Then
            If CheckForm("Frm_otherpart") = False Then
                Dim myForm As New Frm_otherpart
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuOtherbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherbrand.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_otherbrand".
        If OpenPermission("Frm_otherbrand") = True Then
            If CheckForm("Frm_otherbrand") = False Then
                Dim myForm As New Frm_otherbrand
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub ToolsBtnDocno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDocno.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This tool button uses the same connection and permission guard as the menu items, for
        ' "Frm_docno".
        If OpenPermission("Frm_docno") = True Then
            If CheckForm("Frm_docno") = False Then
                Dim myForm As New Frm_docno
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub ToolsBtnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCompany.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This tool button uses the same guard for "Frm_company".
        If OpenPermission("Frm_company") = True Then
            If CheckForm("Frm_company") = False Then
                Dim myForm As New Frm_company
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuServicecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServicecode.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_servicecode".
        If OpenPermission("Frm_servicecode") = True Then
            If CheckForm("Frm_servicecode") = False Then
                Dim myForm As New Frm_servicecode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuAppointcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAppointcode.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_appointcode".
        If OpenPermission("Frm_appointcode") = True Then
            If CheckForm("Frm_appointcode") = False Then
                Dim myForm As New Frm_appointcode
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
#End Region
#Region " Action Register Command "
    Private Sub ToolsBtnArhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArhistory.Click

        ' The register forms use the same "N" status guard as the code forms above.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The history form is gated by its own permission name, "Frm_arhistory".
        If OpenPermission("Frm_arhistory") = True Then
            If CheckForm("Frm_arhistory") = False Then
                Dim myForm As New Frm_arhistory
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub mnuCardtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardtype.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_cardtype".
        If OpenPermission("Frm_cardtype") = True Then
            If CheckForm("Frm_cardtype") = False Then
                Dim myForm As New Frm_cardtype
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
    Private Sub ToolsBtnArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArcard.Click

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This follows the same guarded open pattern for "Frm_arcard".
        If OpenPermission("Frm_arcard") = True Then
            If CheckForm("Frm_arcard") = False Then
                Dim myForm As New Frm_arcard
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
#End Region
#Region " Other Code Command "
    Private Sub mnuOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOther.Click

        ' The last menu item keeps the same guard: no form opens while the status text starts with
        ' "N".
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Permission and the duplicate check are applied to "Frm_other" before a new MDI child is
        ' created.
        If OpenPermission("Frm_other") = True Then
            If CheckForm("Frm_other") = False Then
                Dim myForm As New Frm_other
                myForm.MdiParent = Me
                myForm.Show()
            End If
        End If

    End Sub
#End Region
End Class
