#Region " Imports "

Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

#End Region

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the main ribbon form: it fills the shared company, tax, numbering and user settings
    ''' with fixed values, opens a page in the embedded browser, arms the login timer and picks a
    ''' ribbon colour scheme. It then runs a counter file kept in the common application data
    ''' folder. SetFilepath must run first, because CreateFile and ReadFile both prefix myFilepath
    ''' to the file name. CreateFile writes a fresh file only when none exists, and ReadFile then
    ''' bumps a two-digit run counter stored in that file. Any file error, or a count past 30,
    ''' leaves the shared flag myActivate at "Y".
    ''' </summary>
    Private Sub Frm_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myCompanyName = "Prisarix & Solution Ltd."
        myCompanySName = "NS"
        myCompanyAddr1 = "เลขที่ 1 ซอย 1  ถนน ตัวอย่าง ตำบล ตัวอย่าง"
        myCompanyAddr2 = "อำเภอ ตัวอย่าง จังหวัดตัวอย่าง 00000"
        myCompanyTel = "000-000000"
        myCompanyFax = "000-000001"
        myCompanyMail = "info@vendor.example"
        myCompanyWeb = "http://www.vendor.example"
        myCompanyTax = "0 00 0 00000 0"
        myCompanyReg = "ตย.0000"
        myTaxrate = 7
        myRunDoc = "Y"
        myRunDigit = "5"
        myClearText = "Y"
        myFormcolor = "1"
        mySeekauto = "Y"
        myLogclear = 15
        myFinetype = "1"
        myDatebegin = #1/1/2008#
        myUserCode = "001"
        myUserName = "Admin"
        myReportPath = Application.StartupPath & "\Reports"
        UserStatus.Text = ""

        WebBrowser.Navigate("http://www.vendor.example")

        TimerLogin.Interval = 2000
        TimerLogin.Enabled = True
        TimerClose.Enabled = False

        UserStatus.Text = ""
        ' myActivate is reset to "N" here so that only the file steps below can turn it to "Y" for
        ' this start.
        myActivate = "N"
        SetFilepath()
        CreateFile(myXFile)
        ReadFile(myXFile)
        TimerLogin.Interval = 2000
        TimerLogin.Enabled = True
        TimerClose.Enabled = False

        ' The value set above is "1", so the Black scheme is chosen unless myFormcolor is changed
        ' before this point; a value other than 1, 2 or 3 leaves the control's current scheme in
        ' place.
        If myFormcolor = "1" Then MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Black
        If myFormcolor = "2" Then MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Silver
        If myFormcolor = "3" Then MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Blue

        MainRibbonControl.SelectFirstVisibleRibbonTab()
        MainRibbonControl.Focus()
    End Sub
    ''' <summary>
    ''' Clearing myFilepath and then assigning it means the path never builds on an earlier value,
    ''' and it always ends in a backslash so a bare file name can be appended.
    ''' </summary>
    Private Sub SetFilepath()
        myFilepath = ""
        myFilepath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\"
    End Sub
    ''' <summary>
    ''' Leaves an existing file untouched, so the counter in it is never reset by this method.
    ''' </summary>
    Private Sub CreateFile(ByVal xFile As String)
        Try
            Dim xn, xp, xa, xb, xs, xm, xh, xi, xd, xl, xt, xz As String
            Dim i As Integer
            Dim xPath As String = myFilepath & xFile
            If File.Exists(xPath) Then Return
            xn = ""
            ' xa and xb are the first and last two digits of the four-digit year.
            xa = Mid(CStr(Now.Year), 1, 2)
            xb = Mid(CStr(Now.Year), 3, 2)
            If Now.Day < 10 Then
                xd = "0" & Now.Day
            Else
                xd = CStr(Now.Day)
            End If
            If Now.Month < 10 Then
                xm = "0" & Now.Month
            Else
                xm = CStr(Now.Month)
            End If
            If Now.Hour < 10 Then
                xl = "0" & Now.Hour
            Else
                xl = CStr(Now.Hour)
            End If
            If Now.Minute < 10 Then
                xi = "0" & Now.Minute
            Else
                xi = CStr(Now.Minute)
            End If
            ' The 12 digits are hour, year end, day, year start, minute and month, each two
            ' digits; for example 14:05 on 3 Feb 2021 gives "142103200502".
            xz = Trim(xl & xb & xd & xa & xi & xm)
            ' Joining the four three-character slices gives back all 12 characters in the same
            ' order, so xp equals xz.
            xp = Mid(xz, 1, 3) & Mid(xz, 4, 3) & Mid(xz, 7, 3) & Mid(xz, 10, 3)
            ' The prefix is 26 characters, so the "00" counter sits at positions 27–28 and the 12
            ' digits at 29–40, which are the offsets ReadFile uses.
            xh = "ProgrambyPrisarix1999since00" & xp & "-noactivate01202105208107"
            ' Each character is stored with its code raised by 13, and ReadFile lowers each code
            ' by 13 to undo this.
            For i = 1 To xh.Length
                xs = Mid(xh, i, 1)
                xt = CStr(AscW(xs) + 13)
                xn = xn & Chr(CInt(xt))
            Next
            Using lFile As StreamWriter = File.CreateText(xPath)
                lFile.WriteLine(xn)
                ' The 16 blocks of fixed lines follow the first line; ReadFile reads only the
                ' first line.
                For i = 0 To 15
                    lFile.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    lFile.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    lFile.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    lFile.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    lFile.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    lFile.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    lFile.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    lFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    lFile.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    lFile.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    lFile.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    lFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    lFile.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    lFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                lFile.Close()
            End Using
        Catch
            myActivate = "Y"
        End Try
    End Sub
    Private Sub ReadFile(ByVal xFile As String)
        Try
            Dim xn, xt, xa, xb, xp, xs, xi, xm, xh, xc, xw As String
            Dim j, i As Integer
            Dim xk As String = ""
            Dim xd As String
            Dim k As Integer = 0
            Dim xPath As String = myFilepath & xFile
            Dim xl As String
            Dim xx, xy As String
            Dim xz As String = ""
            j = 0

            ' With no file present, myActivate becomes "Y" and nothing is written.
            If Not File.Exists(xPath) Then
                myActivate = "Y"
                Exit Sub
            End If
            Using lFile As StreamReader = File.OpenText(xPath)
                xt = lFile.ReadLine()
                ' The loop ends after its first pass, so xn holds only the first line of the file.
                Do While Not xt Is Nothing
                    If k = 0 Then
                        xn = xt
                    End If
                    k = k + 1
                    xt = lFile.ReadLine()
                    Exit Do
                Loop
                lFile.Close()
            End Using

            For i = 1 To xn.Length
                xk = Mid(xn, i, 1)
                ' Each code drops by 13, reversing the shift applied when the line was written.
                xy = CStr(AscW(xk) - 13)
                xz = xz & ChrW(CInt(xy))

                ' These slices are taken again on every pass, so only the values from the fully
                ' decoded string count. With the example above, mySN becomes "142-103-200-502".
                xm = Mid(xz, 27, 2)
                xp = Mid(xz, 29, 3)
                xa = Mid(xz, 32, 3)
                xb = Mid(xz, 35, 3)
                xl = Mid(xz, 38, 3)
                xs = Mid(xz, 42, 2)
                xd = Mid(xz, 64, 2)
                xi = Mid(xz, 18, 4)
                mySN = xp & "-" & xa & "-" & xb & "-" & xl
            Next
            ' When positions 42–43 read "ok", the counter is neither raised nor rewritten; the
            ' file from CreateFile holds "no" there.
            If xs = "ok" Then Exit Sub
            ' Example: a stored "05" gives j = 6. A stored "30" gives 31, which is above 30, so
            ' myActivate is set to "Y" and the count is pinned at 99. Every later run reads 99 and
            ' pins it again.
            j = CInt(xm) + 1
            If j > 30 Then
                myActivate = "Y"
                j = 99
            End If
            ' Padding keeps the counter at two characters, so the 12 digits stay at positions
            ' 29–40.
            If j < 10 Then
                xm = "0" & j
            Else
                xm = CStr(j)
            End If
            xh = xp & xa & xb & xl
            ' The same layout as in CreateFile is kept, so the next read finds the counter and
            ' digits at the same offsets; only the text after the digits differs.
            xx = "ProgrambyPrisarix1999since" & xm & xh & "-noactivate22062520160907"
            For i = 1 To xx.Length
                xc = Mid(xx, i, 1)
                xy = CStr(AscW(xc) + 13)
                xw = xw & Chr(CInt(xy))
            Next

            ' File.CreateText replaces the whole file, so the new first line and the 16 filler
            ' blocks are written again each run.
            Using wFile As StreamWriter = File.CreateText(xPath)
                wFile.WriteLine(xw)
                For i = 0 To 15
                    wFile.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    wFile.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    wFile.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    wFile.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    wFile.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    wFile.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    wFile.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    wFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    wFile.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    wFile.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    wFile.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    wFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    wFile.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    wFile.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                wFile.Close()
            End Using
        Catch
            myActivate = "Y"
        End Try
    End Sub

End Class
