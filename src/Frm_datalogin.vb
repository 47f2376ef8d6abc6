Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Form for picking the database and testing the connection. It writes the shared values
''' myDatabasetype, myStrConn and myConn, reads myVersion and myFormParameterStrA, and updates
''' status labels on Frm_main.
''' </summary>
Public Class Frm_datalogin

    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click
        ' The filter has two entries, "*.mdb" and all files. FilterIndex is 1-based, so 1
        ' preselects the Access entry.
        OpenFileDialog.Filter = "Access data files (*.mdb)|*.mdb|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            TxtAccData.Text = OpenFileDialog.FileName
        End If
    End Sub

    Private Sub BtnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        ' The branch follows LabelDbtype, which the Load handler sets from myVersion. The saved
        ' type line in the option file does not decide it.
        If LabelDbtype.Text = "MS Access" Then
            myDatabasetype = 0
            ' An empty path stops here with a message. No connection string is built and nothing
            ' is tried.
            If TxtAccData.Text = "" Then
                MessageBox.Show("กรุณาเลือกฐานข้อมูลที่ต้องการ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & TxtAccData.Text
        Else
            myDatabasetype = 1
            Dim tmp As Integer = 0
            Dim n As Integer = 0
            ' Sets tmp to 1 when the server name starts with a digit 0-9. For example, "1SRV"
            ' gives 1 and "SRV1" gives 0. An empty name gives Mid = "", so tmp stays 0.
            For n = 0 To 9
                If Mid(TxtServerName.Text, 1, 1) = CStr(n) Then
                    tmp = 1
                End If
            Next
            If tmp = 0 Then
                ' A name that doesn't start with a digit uses the plain SQLOLEDB form with Persist
                ' Security Info.
                myStrConn = "Provider=SQLOLEDB;Data Source=" & TxtServerName.Text & ";Initial Catalog=" & TxtDBName.Text & ";"
                myStrConn = myStrConn & "Persist Security Info=True;User ID=" & TxtUsername.Text & ";Password=" & TxtPassword.Text
            Else
                ' A name that starts with a digit gets ",1433" added and the DBMSSOCN network
                ' library. That is the TCP/IP sockets library.
                myStrConn = "Provider=SQLOLEDB;Data Source=" & TxtServerName.Text & ",1433;Network Library=DBMSSOCN;"
                myStrConn = myStrConn & "Initial Catalog=" & TxtDBName.Text & ";User ID=" & TxtUsername.Text & ";Password=" & TxtPassword.Text & ";"
            End If
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            ' Opens the connection and closes it at once, only to test it. If Open fails, control
            ' goes to the Catch below.
            myConn.Open()
            myConn.Close()
            PictureOn.Visible = True
            PictureOff.Visible = False
            LabelStatus.ForeColor = Color.Green
            LabelStatus.Text = "Connect Database OK !'"
            Frm_main.DataStatus.ForeColor = Color.Green
            If LabelDbtype.Text = "MS Access" Then
                Frm_main.DataStatus.Text = "C-Database Status : Access Database [ " & TxtAccData.Text & " ]"
            Else
                Frm_main.DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & TxtServerName.Text & " ]  [ Database Name : " & TxtDBName.Text & " ]"
            End If
            Cursor.Current = Cursors.Default
            ' The login dialog opens only when CheckForm reports that Frm_login isn't open yet.
            ' ShowDialog blocks until it closes.
            If CheckForm("Frm_login") = False Then
                Dim Frm As New Frm_login
                Frm.Location = New System.Drawing.Point(159, 101)
                Frm.ShowDialog(Me)
                ' Frm_login leaves the user name in myFormParameterStrA. If it is empty,
                ' Frm_main's TimerClose is started with a 2000 ms interval.
                If myFormParameterStrA.Length = 0 Then
                    Frm_main.TimerClose.Interval = 2000
                    Frm_main.TimerClose.Enabled = True
                    Close()
                Else
                    Frm_main.UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
            Close()
        Catch
            LabelStatus.ForeColor = Color.Red
            LabelStatus.Text = "Can not Connect Database !'"
            PictureOn.Visible = False
            PictureOff.Visible = True
            Frm_main.DataStatus.ForeColor = Color.Red
            Frm_main.UserStatus.Text = ""
            Frm_main.DataStatus.Text = "N-Database Status : No Connection"
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Resets the cursor after both the success path and the failure path.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage1
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl.SelectedTab = TabPage2
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Must be the same path that ReadDataOption reads.
        Dim myFile As String = Application.StartupPath & "\DatabaseOption.txt"
        Dim myAuto As String
        Dim myType As String = "0"
        myAuto = "0"
        If CheckBoxAuto.Checked = False Then
            myAuto = "0"
        Else
            myAuto = "1"
        End If
        If LabelDbtype.Text = "MS Access" Then
            myType = "0"
        Else
            myType = "1"
        End If

        ' File.CreateText replaces any existing file. The seven lines are written in a fixed
        ' order: type, Access path, server, database, user, password, auto flag. ReadDataOption
        ' maps fields by that same position, so both methods must change together.
        Using sw As StreamWriter = File.CreateText(myFile)
            sw.WriteLine(myType)
            sw.WriteLine(TxtAccData.Text)
            sw.WriteLine(TxtServerName.Text)
            sw.WriteLine(TxtDBName.Text)
            sw.WriteLine(TxtUsername.Text)
            sw.WriteLine(TxtPassword.Text)
            sw.WriteLine(myAuto)
            sw.Close()
        End Using
        MessageBox.Show("บันทึก Database option เสร็จสมบรูณ์ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub Frm_datalogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the myVersion check below. The label and tab that ReadDataOption set from
        ' the file are then overridden.
        Call ReadDataOption()
        ToolTip.SetToolTip(BtnConnect, "ติดต่อกับฐานข้อมูล")
        ToolTip.SetToolTip(BtnSave, "บันทึก Database Option")
        ToolTip.SetToolTip(BtnExit, "กลับสู่โปรแกรมหลัก")
        ToolTip.SetToolTip(BtnOpen, "เลือกแฟ้มข้อมูล")
        ' The second character of myVersion selects the mode. "N" means SQL Server; any other
        ' value, including a string too short to have a second character, means Access. The
        ' controls for the other mode are hidden and its tab is renamed.
        If Mid(myVersion, 2, 1) <> "N" Then
            LabelDbtype.Text = "MS Access"
            TxtServerName.Visible = False
            TxtDBName.Visible = False
            TxtUsername.Visible = False
            TxtPassword.Visible = False
            PictureBoxSQL.SizeMode = PictureBoxSizeMode.AutoSize
            PictureBoxSQL.Visible = True
            TabPage2.Text = "About program"
            TabControl.SelectedTab = TabPage1
        Else
            LabelDbtype.Text = "MS SQL Server"
            TxtAccData.Visible = False
            BtnOpen.Visible = False
            PictureBoxAccess.SizeMode = PictureBoxSizeMode.AutoSize
            PictureBoxAccess.Visible = True
            TabPage1.Text = "About program"
            TabControl.SelectedTab = TabPage2
        End If
    End Sub

    Private Sub ReadDataOption()
        Dim n As Integer
        Dim myTmp As String
        Dim myFile As String = Application.StartupPath & "\DatabaseOption.txt"
        ' Clears the text boxes first, so a missing or short file leaves the unread fields blank.
        ' CheckBoxAuto is not reset, so it keeps its designer state if the file has no seventh
        ' line.
        TxtAccData.Text = ""
        TxtServerName.Text = ""
        TxtDBName.Text = ""
        TxtUsername.Text = ""
        TxtPassword.Text = ""
        If Not File.Exists(myFile) Then
            Exit Sub
        End If
        Using sr As StreamReader = File.OpenText(myFile)
            n = 0
            myTmp = sr.ReadLine()
            Do Until myTmp Is Nothing
                If n = 0 Then
                    ' Only "0" selects Access. Any other first line selects SQL Server.
                    If myTmp = "0" Then
                        LabelDbtype.Text = "MS Access"
                        TabControl.SelectedTab = TabPage1
                    Else
                        LabelDbtype.Text = "MS SQL Server"
                        TabControl.SelectedTab = TabPage2
                    End If
                End If
                If n = 1 Then
                    TxtAccData.Text = myTmp
                End If
                If n = 2 Then
                    TxtServerName.Text = myTmp
                End If
                If n = 3 Then
                    TxtDBName.Text = myTmp
                End If
                If n = 4 Then
                    TxtUsername.Text = myTmp
                End If
                If n = 5 Then
                    TxtPassword.Text = myTmp
                End If
                If n = 6 Then
                    If myTmp = "0" Then
                        CheckBoxAuto.Checked = False
                    Else
                        CheckBoxAuto.Checked = True
                    End If
                End If
                myTmp = sr.ReadLine()
                n = n + 1
            Loop
            sr.Close()
        End Using

    End Sub

    Private Sub Frm_datalogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab ("+") to move
        ' back. F9 closes the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_datalogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Return character as handled. KeyDown has already turned Enter into a Tab, so
        ' the control does not process the character any further.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

End Class
