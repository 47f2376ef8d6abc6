Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Management
''' <summary>
''' Login and activation form. Load fills the user list from Personcode and shows the serial, CPU
''' and memory details. Chkpass then checks the password and, when myActivate is "Y", an activation
''' key. On success it loads company settings into shared globals and closes, leaving
''' myFormParameterStrA as "code - name". Every failure leaves it empty.
''' </summary>
Public Class Frm_login

    ''' <summary>
    ''' Counts failed attempts, starting at 1. Each failure adds one, and the form closes once the
    ''' count passes 3, so the third failure closes it (1→2→3→4).
    ''' </summary>
    Private mCount As Integer = 1
    ''' <summary>
    ''' Expected activation key, set by GetActivatekey from the serial as a decimal string. It stays
    ''' empty if that derivation throws.
    ''' </summary>
    Private mActivatekey As String = ""
    ''' <summary>
    ''' Keyboard navigation: Enter and Down move focus forward, Up moves it back with Shift+Tab, and
    ''' F9 closes the form without logging in.
    ''' </summary>
    Private Sub Frm_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
            Exit Sub
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Enter was already turned into Tab in KeyDown, so its character is marked handled here and
    ''' not processed a second time.
    ''' </summary>
    Private Sub Frm_login_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mycoms As New OleDbCommand
        Dim sqlstrmc As String
        Dim myreaderc As OleDbDataReader

        ToolTip.SetToolTip(Me.Btnlogin, "ตกลง")
        ' Cleared first so that closing the form by any path other than a successful login leaves
        ' it empty.
        myFormParameterStrA = ""
        LabelShowSN.Text = ""
        LabelShowID.Text = ""
        TxtKey.Text = ""
        ' This wrapping uses an empty ID, and on the normal path GetCPU replaces it later. It only
        ' survives if an exception stops Load before GetCPU runs.
        If myVersion = "SS" Then
            LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
        End If
        If myVersion = "SN" Then
            LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
        End If

        ' The serial must be in the label before GetActivatekey runs, because the key is cut from
        ' this label text.
        LabelShowSN.Text = Trim(mySN)
        GetActivatekey()
        ' The serial, machine ID and key box are shown only when activation is required. Otherwise
        ' the login needs just a user and password.
        If myActivate = "Y" Then
            LabelSN.Visible = True
            LabelID.Visible = True
            LabelShowSN.Visible = True
            LabelShowID.Visible = True
            LabelKey.Visible = True
            TxtKey.Visible = True
        Else
            LabelSN.Visible = False
            LabelID.Visible = False
            LabelShowSN.Visible = False
            LabelShowID.Visible = False
            LabelKey.Visible = False
            TxtKey.Visible = False
        End If

        Try
            ' The shared connection is closed if it is still open from elsewhere, then reopened
            ' with the global connection string. Every method in this form does the same.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlstrmc = "Select * From Personcode Where Prguser='Y' Order By Personcode"
            With mycoms
                .CommandType = CommandType.Text
                .CommandText = sqlstrmc
                .Connection = myConn
                myreaderc = .ExecuteReader()
            End With
            If myreaderc.HasRows Then
                Do While myreaderc.Read
                    ' Entries have the form "code : name". Chkpass later recovers the code by
                    ' cutting the text just before the colon.
                    ComboUserName.Items.Add(myreaderc("Personcode") & " : " & myreaderc("Personname"))
                Loop
                ' Selects the first user in Personcode order. With no rows the combo stays empty,
                ' and Chkpass then asks for a user.
                ComboUserName.SelectedIndex = 0
            End If
            myConn.Close()
            GetCPU()
            GetMemory()
            ' At this point LabelShowID holds "speed - MB" from GetCPU and GetMemory. The final
            ' text becomes "[ SID : speed - MB ]" for both version codes.
            If myVersion = "SS" Then
                LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
            End If

            If myVersion = "SN" Then
                LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"
            End If


        Catch
            ' Any database or WMI failure during load is dropped silently after closing the
            ' connection.
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Builds the expected key from fixed character positions of the serial. Six pieces of two
    ''' characters each make a 12-character string, which is read as three 4-digit numbers; their
    ''' sum plus 9 is the key.
    ''' </summary>
    Private Sub GetActivatekey()
        Try
            Dim merr As Integer = 0
            Dim s1 As String
            Dim S2 As String
            Dim S3 As String
            Dim S4 As String
            Dim S5 As String
            Dim S6 As String
            ' Example with serial "1234567890123456": S1 = "67", S2 = "45", S3 = "90", S4 = "35",
            ' S5 = "12" and S6 = "13", giving K1 = "674590351213".
            S1 = Mid(LabelShowSN.Text, 6, 2)
            S2 = Mid(LabelShowSN.Text, 14, 2)
            S3 = Mid(LabelShowSN.Text, 9, 2)
            S4 = Mid(LabelShowSN.Text, 3, 1) & Mid(LabelShowSN.Text, 5, 1)
            S5 = Mid(LabelShowSN.Text, 1, 2)
            S6 = Mid(LabelShowSN.Text, 11, 1) & Mid(LabelShowSN.Text, 13, 1)
            Dim K1 As String = Trim(S1 & S2 & S3 & S4 & S5 & S6)
            ' Continuing the example: 6745 + 9035 + 1213 + 9 = 17002. A serial that is empty, too
            ' short or not numeric here makes CInt throw, which goes to the warning below.
            merr = CInt(Mid(K1, 1, 4)) + CInt(Mid(K1, 5, 4)) + CInt(Mid(K1, 9, 4)) + 9
            ' The integer is stored as text. TxtKey is later compared as an exact string, so a key
            ' typed with spaces or leading zeros does not match.
            mActivatekey = merr
        Catch
            MessageBox.Show("ไม่สามารถจัดการข้อมูลได้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub Btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlogin.Click
        Chkpass()
    End Sub
    ''' <summary>
    ''' Runs from both the login button and leaving the key box. Pressing Enter in the key box turns
    ''' into Tab, which leaves the box and so runs this check.
    ''' </summary>
    Private Sub Chkpass()
        ' The emptiness test uses the trimmed password, but the later comparison uses the raw
        ' text, so surrounding spaces still count.
        If Trim(TxtPassword.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผ่าน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        Dim mycom As New OleDbCommand()
        Dim xcodeuser As String = ""
        Dim xnameuser As String = ""
        Dim mpasswd As String = ""
        Try
            Dim mlen As Integer = ComboUserName.Text.Length
            If mlen = 0 Then
                MessageBox.Show("กรุณาเลือกรหัสผู้ใช้งานโปรแกรม โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Scans the whole text and keeps the last colon found. Taking i − 2 characters drops
            ' the space before it: "P001 : Staff" has its colon at 6, giving "P001". With no colon
            ' the code stays empty and no row matches.
            For i As Integer = 1 To mlen
                If Mid(ComboUserName.Text, i, 1) = ":" Then
                    xcodeuser = Trim(Mid(ComboUserName.Text, 1, i - 2))
                End If
            Next i
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim sqlstrc As String = "Select * From Personcode Where Personcode=?"
            With mycom
                .CommandType = CommandType.Text
                .CommandText = sqlstrc
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", xcodeuser)
                Dim myreader As OleDbDataReader = .ExecuteReader()
                ' If no row matches, mpasswd stays empty. Because the password is known to be
                ' non-empty, the comparison below fails and counts as a wrong password.
                myreader.Read()
                If myreader.HasRows Then
                    xcodeuser = myreader("Personcode")
                    xnameuser = myreader("Personname")
                    mpasswd = myreader("Passwords")
                End If
            End With
            myConn.Close()

            ' A fixed built-in user name and password skip the stored password. If that password
            ' does not match, control falls through to the normal database check below.
            If Trim(ComboUserName.Text) = "Prisarix" Then
                If TxtPassword.Text = "<ADMIN_PASSWORD>" Then
                    myUserCode = "NS"
                    myUserName = "Prisarix"
                    myFormParameterStrA = ""
                    If myActivate = "Y" Then '//activate
                        ' หาก ไม่ได้ป้อน Activate ให้ แจ้งเตือุนให้ทราบ
                        If Trim(TxtKey.Text).Length = 0 Then
                            mCount = mCount + 1
                            myFormParameterStrA = ""
                            MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            If mCount > 3 Then Me.Close()
                            Exit Sub
                        Else
                            If TxtKey.Text = mActivatekey Then ' อักษร ที่ กำหนดให้เข้า
                                ' A correct key first writes the activation file, then loads
                                ' company settings, and only then sets the success text and
                                ' closes.
                                ModifyFile(myXFile)
                                SetCompany()
                                myFormParameterStrA = myUserCode & " - " & myUserName
                                Me.Close()
                            Else
                                mCount = mCount + 1
                                myFormParameterStrA = ""
                                MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                If mCount > 3 Then Me.Close()
                            End If
                            ' Leaves here on both outcomes so the normal password check below is
                            ' not also applied to the built-in account.
                            Exit Sub
                        End If
                    Else ' noactivate
                        SetCompany()
                        myFormParameterStrA = myUserCode & " - " & myUserName
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' Exact, case-sensitive comparison with the password stored in Personcode.
            If mpasswd = TxtPassword.Text Then
                myUserCode = xcodeuser
                myUserName = xnameuser
                myFormParameterStrA = ""
                If myActivate = "Y" Then '//activate

                    ' หาก ไม่ได้ป้อน Activate ให้ แจ้งเตือุนให้ทราบ
                    If Trim(TxtKey.Text).Length = 0 Then
                        mCount = mCount + 1
                        myFormParameterStrA = ""
                        MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        If mCount > 3 Then Me.Close()
                        Exit Sub
                    End If

                    ' With no serial the computed key cannot exist, so a fixed key is accepted
                    ' instead, and ModifyFile writes a file from fixed digits.
                    If Trim(LabelShowSN.Text).Length = 0 Then
                        If TxtKey.Text = "1999" Then
                            ModifyFile(myXFile)
                            SetCompany()
                            myFormParameterStrA = myUserCode & " - " & myUserName
                            Me.Close()
                        Else
                            mCount = mCount + 1
                            myFormParameterStrA = ""
                            MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            If mCount > 3 Then Me.Close()
                        End If
                    Else
                        If TxtKey.Text = mActivatekey Then
                            ModifyFile(myXFile)
                            SetCompany()
                            myFormParameterStrA = myUserCode & " - " & myUserName
                            Me.Close()
                        Else
                            mCount = mCount + 1
                            myFormParameterStrA = ""
                            MessageBox.Show("รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            If mCount > 3 Then Me.Close()
                        End If
                    End If

                Else ' noactivate
                    SetCompany()
                    myFormParameterStrA = myUserCode & " - " & myUserName
                    Me.Close()

                End If
            Else
                ' A wrong password counts toward the same three-attempt limit as a wrong
                ' activation key.
                mCount = mCount + 1
                MessageBox.Show("รหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myFormParameterStrA = ""
                If mCount > 3 Then Me.Close()
            End If

        Catch
            MessageBox.Show("ไม่สามารถจัดการข้อมูลได้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed on error. The form stays open and myFormParameterStrA keeps
            ' whatever value it had at that point.
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the first Company row into shared globals, applies the ribbon colour scheme on the
    ''' main form and optionally prunes old log rows. It runs only after a successful login, before
    ''' the form closes.
    ''' </summary>
    Private Sub SetCompany()
        Dim mycom As New OleDbCommand
        Dim sqlstrc As String = "Select * From Company "
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myreader As OleDbDataReader
            With mycom
                .CommandType = CommandType.Text
                .CommandText = sqlstrc
                .Connection = myConn
                myreader = .ExecuteReader()
            End With
            ' Only the first row is used. If the table is empty, every global keeps its earlier
            ' value.
            myreader.Read()
            If myreader.HasRows Then
                myCompanyName = myreader("Companyname")
                myCompanySName = myreader("CompanySname")
                myCompanyAddr1 = myreader("Companyaddr1")
                myCompanyAddr2 = myreader("Companyaddr2")
                myCompanyTel = myreader("Companytel")
                myCompanyFax = myreader("Companyfax")
                myCompanyTax = myreader("Companytax")
                myCompanyReg = myreader("Companyreg")
                myCompanyMail = myreader("Companymail")
                myCompanyWeb = myreader("Companyweb")

                mySetTax = myreader("Settax")
                myTaxrate = CDec(myreader("Taxrate"))
                myRunDoc = myreader("Runningdoc")
                myRunDigit = myreader("Runningdigit")
                myClearText = myreader("ClearText")
                myFormcolor = myreader("Formcolor")
                mySeekauto = myreader("Seekauto")
                myLogclear = CInt(myreader("Logclear"))
                myDayadj = CInt(myreader("Dayadj"))
                myFinetype = myreader("Finetype")
            End If
            ' The reader is closed before the connection is reused for the delete below.
            myreader.Close()
            ' Colour codes "1", "2" and "3" pick Black, Silver and Blue. Any other value leaves
            ' the main ribbon unchanged.
            If myFormcolor = "1" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
            End If
            If myFormcolor = "2" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver
            End If
            If myFormcolor = "3" Then
                Frm_main.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
            End If
            ' Logclear is the number of days of log to keep. With 30, the offset becomes −29 and
            ' ldate is today minus 29 days. Rows from myDatebegin through ldate are deleted, which
            ' keeps the 29 most recent days including today. The global is left holding the
            ' negative offset.
            If myLogclear > 0 Then
                myLogclear = 1 - myLogclear
                Dim bdate As Date = myDatebegin
                Dim ldate As Date = DateAdd(DateInterval.Day, myLogclear, Now.Date)
                sqlstrc = "Delete From Programlog Where Days Between " & SeekDate(bdate) & " And " & SeekDate(ldate) & " "
                With mycom
                    .CommandType = CommandType.Text
                    .CommandText = sqlstrc
                    .Connection = myConn
                    .ExecuteNonQuery()
                End With
            End If
            myConn.Close()

        Catch e As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & e.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads MaxClockSpeed through WMI. With several processor entries the last one wins. The label
    ''' text is replaced, so GetMemory must run after this.
    ''' </summary>
    Private Sub GetCPU()
        Dim mSpeed As Decimal
        Dim mySearcher As New ManagementObjectSearcher("select * from win32_processor")
        For Each x As ManagementObject In mySearcher.Get
            mSpeed = x("MaxClockSpeed")
        Next
        LabelShowID.Text = mSpeed
    End Sub
    Private Sub GetMemory()
        Dim mySearcher As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
        Dim mMemery As Integer
        For Each x As ManagementObject In mySearcher.Get()
            ' TotalVisibleMemorySize is in kilobytes, so dividing by 1024 gives megabytes. For
            ' example, 8388608 becomes 8192. The result is rounded to an integer on assignment.
            mMemery = Convert.ToInt32(x("TotalVisibleMemorySize")) / 1024
        Next
        LabelShowID.Text = LabelShowID.Text & " - " & mMemery
    End Sub
    ''' <summary>
    ''' Overwrites myFilepath &amp; xFile with an activation file. The first line is a fixed text
    ''' with 12 serial characters inserted, with every character code raised by 13. It is followed
    ''' by 16 repetitions of a fixed 14-line block. Any error is swallowed, so a failed write does
    ''' not stop the login.
    ''' </summary>
    Private Sub ModifyFile(ByVal xFile As String)
        Try
            Dim mS As String = ""
            Dim s1 As String
            Dim s2 As String
            Dim s5 As String
            Dim xK As Integer = 0
            Dim filename As String = myFilepath & xFile
            If Trim(LabelShowSN.Text).Length = 0 Then
                s5 = "111222333444"
            Else
                ' Takes the characters at positions 1–3, 5–7, 9–11 and 13–15, skipping every
                ' fourth one, to make a 12-character block.
                s5 = Mid(LabelShowSN.Text, 1, 3) & Mid(LabelShowSN.Text, 5, 3) & Mid(LabelShowSN.Text, 9, 3) & Mid(LabelShowSN.Text, 13, 3)
            End If
            s1 = "ProgrambyPrisarix1999since99" & s5 & "-okactivate22062520160907"
            For i As Integer = 1 To s1.Length
                s2 = Mid(s1, i, 1)
                ' Each character moves up 13 code points; for example "1" (49) becomes ">" (62).
                ' Chr maps the result through the system code page, so codes above 127 depend on
                ' that code page.
                xK = AscW(s2) + 13
                mS = mS & Chr(xK)
            Next i
            Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filename)
                objWriter.WriteLine(mS)
                For i As Integer = 0 To 15
                    objWriter.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWriter.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    objWriter.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWriter.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWriter.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    objWriter.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    objWriter.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    objWriter.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    objWriter.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    objWriter.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    objWriter.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    objWriter.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    objWriter.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    objWriter.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                objWriter.Close()
            End Using
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the key box runs the same check as the login button, including counting a failure
    ''' toward the three-attempt limit.
    ''' </summary>
    Private Sub TxtKey_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtKey.Leave
        Chkpass()
    End Sub
End Class
