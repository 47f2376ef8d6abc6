' Prints appointment reports with Stimulsoft from an OleDb database. Four radio buttons pick the
' report: RadioButton1 filters by date range only, and RadioButton2 to RadioButton4 also filter by
' appointment code, contract number or user code. The seek button opens the lookup dialog for the
' current mode, then ShowData copies the chosen code into TxtCode1 and its description into mDes;
' PrintData later puts both into the report's condition text. Every database method shares the
' global myConn, reopening it from myStrConn and closing it when done. Load runs CleckPermission
' before ClearText, and PrintData and DesignReport return at once when the matching flag is False.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs

Public Class Frm_repappoint

    ''' <summary>
    ''' The three flags start True, so when no Permission row exists for this user and form,
    ''' opening, printing and designing all stay allowed; CleckPermission overwrites them only when
    ''' a row is found.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the description of the code last found by ShowData, such as a contract holder's title
    ''' and name, which PrintData appends after TxtCode1 in the ShowCondition variable.
    ''' </summary>
    Dim mDes As String

  

    ''' <summary>
    ''' Permissions are read before ClearText so the Print and Design toolbar buttons are already
    ''' disabled when the form first appears.
    ''' </summary>
    Private Sub Frm_repappoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back; F5
    ''' and F6 call the same methods as the toolbar, so their permission checks apply to the
    ''' shortcuts too.
    ''' </summary>
    Private Sub Frm_repappoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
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

    Private Sub Frm_repappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking Return as handled stops the Enter character from reaching the focused control
        ' after KeyDown has already moved focus.
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()

    End Sub

    ''' <summary>
    ''' Resets the form to date-only mode with both dates set to today; visibility is set here
    ''' directly because assigning Checked in code does not raise RadioButton1's Click handler.
    ''' </summary>
    Private Sub ClearText()

        TxtCode1.Visible = False
        TxtCode1.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now()
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now()


        RadioButton1.Checked = True

        RadioButton1.Focus()
        ' TxtCode1 was hidden above and a hidden control cannot take focus, so focus stays on
        ' RadioButton1 after this call.
        TxtCode1.Focus()


    End Sub


    ''' <summary>
    ''' Only the dialog for the checked mode opens. After it closes, myFormParameterStrA is handed
    ''' to ShowData, and an empty value there leaves TxtCode1 and mDes unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click

        If RadioButton2.Checked = True Then

            Dim frm As Frm_seekappointcode = New Frm_seekappointcode()
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(Me)
            ShowData(myFormParameterStrA)


        End If

        If RadioButton3.Checked = True Then

            Dim frm As Frm_seekarcard = New Frm_seekarcard()
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(Me)
            ShowData(myFormParameterStrA)

        End If

        If RadioButton4.Checked = True Then
            
            Dim frm As Frm_seekpersoncode = New Frm_seekpersoncode()
            frm.Location = New System.Drawing.Point(159, 101)
            frm.ShowDialog(Me)
            ShowData(myFormParameterStrA)

        End If


    End Sub

    ''' <summary>
    ''' Looks SeekCode up in the table for the current mode and, on a match, writes the stored key
    ''' into TxtCode1 and builds mDes. For example, in contract mode a row with Artitle "Mr." and
    ''' Arname "A" gives mDes "Mr. A", while an empty Arname gives an empty mDes even if Artitle is
    ''' set.
    ''' </summary>
    Private Sub ShowData(ByVal SeekCode As String)

        Dim mCmd As New OleDb.OleDbCommand
        Dim mStr As String
        Dim dr As OleDb.OleDbDataReader

        Try

            ' Returning here happens before mDes is cleared, so an empty code keeps the previous
            ' description.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The shared connection is closed first because Open on an already open connection
                ' throws.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mDes = ""

            'การนัด
            If RadioButton2.Checked = True Then

                mStr = "Select * " & _
                       "From Appointcode " & _
                       "Where Appointcode=? "

                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    ' OleDb binds parameters by the position of each ? placeholder; the "@Code"
                    ' name itself is not used for matching.
                    .Parameters.AddWithValue("@Code", SeekCode)
                    dr = .ExecuteReader
                End With

                ' When no row matches, HasRows is False, so TxtCode1 keeps its previous text and
                ' mDes stays empty.
                dr.Read()

                If dr.HasRows Then
                    TxtCode1.Text = dr("Appointcode")
                    If dr("Appointdes") <> "" Then
                        mDes = dr("Appointdes")

                    Else
                        mDes = ""
                    End If

                End If
                ' The reader is closed before the connection is reused by any later query.
                dr.Close()

            End If

            'เลขสัญญา
            If RadioButton3.Checked = True Then

                mStr = "Select * " & _
                       "From Arcardhead " & _
                       "Where Contractno=?"

                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", SeekCode)
                    dr = .ExecuteReader
                End With

                dr.Read()

                If dr.HasRows Then
                    TxtCode1.Text = dr("Contractno")
                    If dr("Arname") <> "" Then
                        mDes = dr("Artitle") & " " & dr("Arname")

                    Else
                        mDes = ""
                    End If

                End If
                dr.Close()


            End If


            'รหัสพนักงาน 
            If RadioButton4.Checked = True Then

                mStr = "Select * " & _
                       "From Personcode " & _
                       "Where Personcode=?"

                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Code", SeekCode)
                    dr = .ExecuteReader
                End With

                dr.Read()

                If dr.HasRows Then
                    TxtCode1.Text = dr("Personcode")
                    If dr("Personname") <> "" Then
                        mDes = dr("Personname")

                    Else
                        mDes = ""
                    End If

                End If
                dr.Close()

            End If

            ' Each branch has already closed its reader, so the connection can be closed here.
            myConn.Close()

           

        Catch ex As Exception
            ' On any failure the message shows the exception text and the shared connection is
            ' still closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
   
   
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()

    End Sub

    ''' <summary>
    ''' For the checked mode, picks the .mrt layout and SQL, loads and compiles the report, sets the
    ''' Companyname, Printname and ShowCondition variables, then fills table "Appoint" and previews
    ''' it. No report is shown when the query returns no rows.
    ''' </summary>
    Private Sub PrintData()

        ' A missing print permission exits silently, with no message.
        If Not mCanprint Then
            Exit Sub
        End If

        Try
            Dim mCmd As OleDb.OleDbCommand
            Dim mReportfile As String
            Dim mStrSql As String
            Dim mTable As String
            Dim mAdap As OleDb.OleDbDataAdapter
            Dim mDs As DataSet

            Dim report As StiReport = New StiReport()
            mCmd = New OleDb.OleDbCommand
            ' The wait cursor is restored in Finally on every exit path, including the early Exit
            ' Sub.
            Cursor.Current = Cursors.WaitCursor


            'เปิดการเชื่อมต่อก่อนค่ะ
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ประเภทการพิมพ์ใบนัดหมายประจำวัน
            If RadioButton1.Checked = True Then

                mReportfile = myReportPath & "\Rep_appointbyday.mrt"

                mStrSql = " Select * From Appoint "

                ' The date bounds are spliced into the SQL text from SeekDate's output; only the
                ' code filter in the other modes is passed as a parameter.
                mStrSql = mStrSql + " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrSql = mStrSql + " Order By Days"

                mTable = "Appoint"

                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportfile)
                ' The variables below are assigned after Compile, on the compiled report.
                report.Compile()

                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text

            End If

            'ประเภทการพิมพ์ใบนัดหมายตามหัวข้อการนัด
            If RadioButton2.Checked = True Then

                mReportfile = myReportPath & "\Rep_appointbycode.mrt"

                mStrSql = " Select * From Appoint "
                mStrSql = mStrSql + " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' The single ? here is filled at the adapter step below with TxtCode1's text.
                mStrSql = mStrSql + " And Appointcode =? "
                mStrSql = mStrSql + " Order By Days"

                mTable = "Appoint"

                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportfile)
                report.Compile()

                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " การนัดหมาย : " & TxtCode1.Text & "  : " & mDes

            End If


            'ประเภทการพิมพ์ใบนัดหมายตามเลขสัญญา
            If RadioButton3.Checked = True Then

                mReportfile = myReportPath & "\Rep_appointbycontract.mrt"

                mStrSql = " Select * From Appoint "
                mStrSql = mStrSql + " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrSql = mStrSql + " And Contractno =? "
                mStrSql = mStrSql + " Order By Days"

                mTable = "Appoint"

                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportfile)
                report.Compile()

                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " เลขสัญญา : " & TxtCode1.Text & "  : " & mDes

            End If

            'ประเภทการพิมพ์ใบนัดหมายตามรหัสพนักงาน
            If RadioButton4.Checked = True Then

                mReportfile = myReportPath & "\Rep_appointbyuser.mrt"

                mStrSql = " Select *  From Appoint "
                mStrSql = mStrSql + " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mStrSql = mStrSql + " And Usercode =? "
                mStrSql = mStrSql + " Order By Days "

                mTable = "Appoint"

                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportfile)
                report.Compile()

                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = "ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ผู้บันทึก : " & TxtCode1.Text & "  : " & mDes

            End If

           
            'เปิดรายงาน------------------------------------------------
            mAdap = New OleDb.OleDbDataAdapter(mStrSql, myConn)
            ' Modes 2 to 4 each contain exactly one ? placeholder and mode 1 has none, so a value
            ' is added only when RadioButton1 is not checked.
            If Not RadioButton1.Checked Then mAdap.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)
            mDs = New DataSet
            mAdap.Fill(mDs, mTable)

            ' An empty result shows a message and skips RegData and Show, so no blank report is
            ' opened.
            If (mDs.Tables(mTable).Rows.Count = 0) Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            'Load รายงาน
            report.RegData(mDs)
            report.Show()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Closing again in Finally covers the paths where an exception skipped the earlier
            ' Close calls.
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()

    End Sub


    ''' <summary>
    ''' Opens the Stimulsoft designer on the same .mrt file that PrintData uses for the checked
    ''' mode, with all Appoint rows ordered by Days registered as the data source. No date or code
    ''' filter is applied, and designing is refused when the table is empty.
    ''' </summary>
    Private Sub DesignReport()

        ' A missing design permission exits silently, matching PrintData.
        If Not mCandesign Then
            Exit Sub
        End If

        Dim myReport = New StiReport()

        Try

            
            Dim mStrSql As String
            Dim mReportfile As String
            Dim mTable As String
            Dim mAdap As OleDb.OleDbDataAdapter
            Dim mDs As DataSet

            Cursor.Current = Cursors.WaitCursor 'เปลี่ยน MounseIcon

            'เปิดการเชื่อมต่อก่อนค่ะ
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                mReportfile = myReportPath & "\Rep_appointbyday.mrt"
                mStrSql = "Select * From Appoint Order By Days"
            End If

            If RadioButton2.Checked = True Then
                mReportfile = myReportPath & "\Rep_appointbycode.mrt"
                mStrSql = "Select * From Appoint Order By Days"
            End If

            If RadioButton3.Checked = True Then
                mReportfile = myReportPath & "\Rep_appointbycontract.mrt"
                mStrSql = "Select * From Appoint Order By Days"
            End If

            If RadioButton4.Checked = True Then
                mReportfile = myReportPath & "\Rep_appointbyuser.mrt"
                mStrSql = "Select * From Appoint Order By Days"
            End If

            ' All four modes read the same table, so only the report file differs between them.
            mTable = "Appoint"


            mAdap = New OleDb.OleDbDataAdapter(mStrSql, myConn)
            mDs = New DataSet
            mAdap.Fill(mDs, mTable)
            ' With no rows at all, the designer is not opened and the connection is closed before
            ' returning.
            If (mDs.Tables(mTable).Rows.Count = 0) Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            myReport.Compile()
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(mReportfile)
            myReport.RegData(mDs)

            myReport.Design()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's name, copies the Canopen, Canprint
    ''' and Candesign fields into the flags, and disables the Print and Design toolbar buttons when
    ''' those rights are missing. When no row exists, the flags keep their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCmd As New OleDb.OleDbCommand
        ' Me.Name is the form's design-time name, so Permission rows must store exactly that text
        ' in Formname.
        Dim mFormname As String = Me.Name
        Dim mStr As String
        Dim dr As OleDb.OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStr = "Select * From Permission Where Personcode=? "
            mStr = mStr & "And Formname=?"

            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                ' These parameters must be added in the same order as the two ? placeholders:
                ' Personcode first, then Formname.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                dr = .ExecuteReader
            End With

            dr.Read()
            If dr.HasRows Then
                ' The field values are converted implicitly to Boolean when assigned to the flags.
                mCanopen = dr("Canopen")
                mCanprint = dr("Canprint")
                mCandesign = dr("Candesign")

                If Not mCanprint Then ToolStripPrint.Enabled = False
                If Not mCanopen Then myConn.Close()
                If Not mCandesign Then ToolStripDesign.Enabled = False
            End If

            myConn.Close()

        Catch ex As Exception
            ' On failure the flags keep whatever values they held, which are the True defaults on
            ' first load.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Restores the date-only layout; unlike ClearText, it leaves both chosen dates as they are.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Each code mode sets its own caption and clears TxtCode1, so a code found in another mode is
    ''' never sent as this mode's filter.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        Label3.Text = "รหัสหัวข้อการนัด"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout as the appointment-code mode, with the contract-number caption.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Label3.Text = "เลขสัญญา"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout again, with the caption for the user code that PrintData matches against the
    ''' Usercode column.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Label3.Text = "รหัสผู้บันทึก"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub
End Class
