Imports System.IO
Imports NorsaTor

Public Class MainWindowTests
    ''' <summary>
    ''' Picks the first user in the list and submits the password. The form argument is cast to the
    ''' login form, so only that form may be passed.
    ''' </summary>
    Private Sub LogIn(ByVal login As Form, ByVal password As String)
        Dim f As Frm_login = CType(login, Frm_login)
        f.ComboUserName.SelectedIndex = 0
        f.TxtPassword.Text = password
        f.Btnlogin.PerformClick()
    End Sub

    <Fact>
    Public Sub ConnectThenLogInWithTheRightPassword()
        Dim file As String = NewDatabase()
        Main.DataStatus.Text = ""
        Using ui As New UiDriver
            ' The handler is registered ahead of the clicks that lead to the login form, so it is
            ' in place when that form opens during the connect step.
            ui.OnForm("Frm_login", Sub(f)
                                       Assert.Equal("001 : Admin", CType(f, Frm_login).ComboUserName.Items(0))
                                       ' The wrong password goes first so that its rejection
                                       ' message, checked at the end, is recorded, and the same
                                       ' form then takes the right one.
                                       LogIn(f, "wrong")
                                       LogIn(f, "1234")
                                   End Sub)
            Main.ButtonItemConn.PerformClick()
            Dim conn As Frm_datalogin = CType(Opened("Frm_datalogin"), Frm_datalogin)
            conn.TxtAccData.Text = file
            conn.BtnConnect.PerformClick()
            ' Both status lines are read right after the connect button, so connecting and logging
            ' in must both finish within that one click.
            Assert.Equal("C-Database Status : Access Database [ " & file & " ]", Main.DataStatus.Text)
            Assert.Equal("[ User Name : 001 - Admin ]", Main.UserStatus.Text)
            Assert.Equal("รหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! ", ui.Messages.Last())
            Assert.Equal("บริษัท ตัวอย่าง จำกัด", myCompanyName)
        End Using
    End Sub

    <Fact>
    Public Sub AMissingFileLeavesNoConnection()
        NewDatabase()
        Using ui As New UiDriver
            Main.BtnQConnect.PerformClick()
            Dim conn As Frm_datalogin = CType(Opened("Frm_datalogin"), Frm_datalogin)
            ' A path in the temp folder that is never created, so the connect attempt has to fail.
            conn.TxtAccData.Text = Path.Combine(Path.GetTempPath(), "no-such-file.mdb")
            conn.BtnConnect.PerformClick()
            Assert.Equal("N-Database Status : No Connection", Main.DataStatus.Text)
            ' The whole message list is compared, so the failed connection must raise exactly this
            ' one message.
            Assert.Equal({"ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "}, ui.Messages.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SavedOptionsConnectByThemselvesAtTheNextStart()
        Dim file As String = NewDatabase()
        ' Saving with the auto box checked writes this options file. The Finally block deletes it
        ' so the saved options do not carry into other tests.
        Dim options As String = Application.StartupPath & "/DatabaseOption.txt"
        Main.DataStatus.Text = ""
        Try
            Using ui As New UiDriver
                Main.ToolsBtnConn.PerformClick()
                Dim conn As Frm_datalogin = CType(Opened("Frm_datalogin"), Frm_datalogin)
                conn.TxtAccData.Text = file
                conn.CheckBoxAuto.Checked = True
                conn.BtnSave.PerformClick()
                conn.Close()
                ui.OnForm("Frm_login", Sub(f) LogIn(f, "1234"))
                ' Enabling the login timer with a short interval replays the start-up path.
                ' Pump(1500) gives its tick time to read the saved options and run the login
                ' handler above before the asserts.
                Main.TimerLogin.Interval = 10
                Main.TimerLogin.Enabled = True
                Pump(1500)
                Assert.Equal("C-Database Status : Access Database [ " & file & " ]", Main.DataStatus.Text)
                Assert.Equal("[ User Name : 001 - Admin ]", Main.UserStatus.Text)
            End Using
        Finally
            IO.File.Delete(options)
        End Try
    End Sub

    <Fact>
    Public Sub CalculatorWorksOutWhatIsKeyed()
        Using ui As New UiDriver
            Main.ButtonItemCal.PerformClick()
            Dim calc = CType(Opened("Frm_calculator"), Frm_calculator).Calc
            ' The keys are worked left to right: 7 × 6 = 42, minus 2 = 40, divided by 4 = 10. The
            ' result is shown with a trailing point as "10.".
            For Each key As String In {"Btn7", "BtnMul", "Btn6", "BtnSub", "Btn2", "BtnDiv", "Btn4", "BtnEquals"}
                CType(calc.Controls.Find(key, True)(0), Button).PerformClick()
            Next
            Assert.Equal("10.", calc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColourHelpAndExit()
        Using ui As New UiDriver
            ' Starting from Black makes the colour button's effect visible: one click must leave
            ' Silver.
            Main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
            Main.ButtonItemColor.PerformClick()
            Assert.Equal(DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver, Main.MainRibbonControl.Office2007ColorTable)
            Main.ButtonItemHelp.PerformClick()
            ' Help gives exactly one message, whose opening text is checked next.
            Assert.Single(ui.Messages)
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก", ui.Messages(0))
            Main.ButtonItemAbout.PerformClick()
            Assert.NotNull(Opened("Frm_about"))
            Dim window As Frm_main = Main()
            window.Show()
            ' Hiding leaves the window invisible, and exit disposes it, so exit has to be the last
            ' step here.
            window.ControlBtnHide.PerformClick()
            Assert.False(window.Visible)
            window.ButtonItemExit.PerformClick()
            Assert.True(window.IsDisposed)
        End Using
    End Sub
End Class
