' Builds a report of Arhistory records filtered by one of four criteria picked with radio buttons:
' an IDCard range, an Arname range, an Arlevel range or a birth month. On load, the form first
' reads the current user's Permission row to set the open, print and design flags, then resets the
' inputs to IDCard mode. Each radio button's click handler shows only the inputs its mode uses.
' PrintData and DesignReport read the same radio state to choose the .mrt report file and the
' query. All database work goes through the shared MyConn connection, which each routine reopens
' with myStrConn and closes when done, so none depends on a connection another routine left open.
Imports System.Data
Imports System.Data.OleDb
Public Class Frm_reparhistory

    ''' <summary>
    ''' The permission flags start as True, so if no Permission row matches the user and form, every
    ''' action stays allowed; CleckPermission overwrites them only when it finds a row.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True


    ''' <summary>
    ''' Permission is read before ClearText, so the toolbar buttons are already disabled when the
    ''' user first sees the inputs.
    ''' </summary>
    Private Sub Frm_reparhistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekBegin, "ค้นหารหัส")
        ToolTip.SetToolTip(BtnSeekEnd, "ค้นหารหัส")

        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab; F4, F5, F6 and F9
    ''' do the same as the toolbar items. For these keys to reach the form while a child control has
    ''' focus, the form's KeyPreview must be on.
    ''' </summary>
    Private Sub Frm_reparhistory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Marking the Enter character handled stops the focused control from also processing it after
    ''' KeyDown has already turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_reparhistory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores IDCard mode, the same layout RadioButton1_Click sets, and also checks RadioButton1
    ''' and focuses the start box; keep the two in step when inputs are added.
    ''' </summary>
    Private Sub ClearText()
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่รหัส"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True

        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงรหัส"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True

        ' Setting Checked in code does not raise Click, so the visibility for this mode is set
        ' explicitly above rather than through RadioButton1_Click.
        RadioButton1.Checked = True

        ComboArlevelbegin.Visible = False
        ComboArlevelend.Visible = False
        ComboBirthday.Visible = False
        TxtName1.Visible = False
        TxtName2.Visible = False

        TxtCodebegin.Focus()
    End Sub

    ''' <summary>
    ''' The lookup works only in IDCard mode. After the modal dialog closes, a non-empty
    ''' myFormParameterStrA is copied into the start code, while an empty one leaves the box as it
    ''' was.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked = True Then
            Dim frm As New Frm_seekarhistory
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin.Text = myFormParameterStrA
            End If
            TxtCodebegin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of BtnSeekBegin_Click that fills the end code instead of the start code.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton1.Checked = True Then
            Dim frm As New Frm_seekarhistory
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend.Text = myFormParameterStrA
            End If
            TxtCodeend.Focus()
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Each checked mode runs its own block with the same steps: build the query with ?
    ''' placeholders, fill a DataSet table named Arhistory, and stop with a message if it is empty.
    ''' Otherwise it loads the .mrt file, compiles it, sets the Companyname, Printname and
    ''' ShowCondition report values, registers the data and shows the preview.
    ''' </summary>
    Private Sub PrintData()
        Try
            ' Returns before any cursor or connection work when printing is denied; F5 reaches
            ' this method even though the toolbar item is disabled, so the check here is what
            ' blocks the key.
            If mCanprint = False Then Exit Sub
            Dim report As New Stimulsoft.Report.StiReport
            Dim ocmd As New OleDbCommand
            Dim adapter As OleDbDataAdapter
            Dim dataset As DataSet
            Dim strsql, strTable, strrptName, strShowcondition As String
            Cursor.Current = Cursors.WaitCursor
            ' Closing first lets the reopen work even if MyConn was left open, because setting
            ' ConnectionString on an open OleDbConnection throws.
            With MyConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then '=== รหัส
                strrptName = myReportPath & "\Rep_arhistorybyID.mrt"
                strsql = "Select * From Arhistory "
                ' OleDb binds ? placeholders by position, so values must be added in query order
                ' and the "@p1" names are ignored. Between includes both ends. When IDCard is a
                ' text column, the range is compared as strings: a start of "10" and an end of
                ' "20" also returns "100".
                strsql = strsql & " Where IDCard Between ? And ? "
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
                strShowcondition = "ตั้งแต่รหัส : " & TxtCodebegin.Text & "      ถึงรหัส : " & TxtCodeend.Text & " "
                adapter = New OleDbDataAdapter(strsql, MyConn)
                adapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin.Text)
                adapter.SelectCommand.Parameters.AddWithValue("@p2", TxtCodeend.Text)
                dataset = New DataSet
                adapter.Fill(dataset, strTable)
                ' An empty result closes the connection and returns before any report file is
                ' loaded, so no blank preview opens; Finally then closes MyConn again, which does
                ' nothing on a closed connection.
                If dataset.Tables(strTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(strrptName)
                report.Compile()
                ' The three named values are set after Compile. ShowCondition carries the range
                ' text built above, so the printed report shows the filter that produced it.
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = strShowcondition
                report.RegData(dataset)
                report.Show()
                MyConn.Close()
            End If
            ' Name mode reads TxtName1 and TxtName2, not the code boxes, and compares Arname as
            ' text, so which names fall in the range depends on the database's text ordering.
            If RadioButton2.Checked = True Then '=== ชื่อ
                strrptName = myReportPath & "\Rep_arhistorybyname.mrt"
                strsql = "Select * From Arhistory "
                strsql = strsql & " Where Arname Between ? And ? "
                strsql = strsql & " Order By Arname"
                strTable = "Arhistory"
                strShowcondition = "ตั้งแต่ชื่อ : " & TxtName1.Text & "      ถึงชื่อ : " & TxtName2.Text & " "
                adapter = New OleDbDataAdapter(strsql, MyConn)
                adapter.SelectCommand.Parameters.AddWithValue("@p1", TxtName1.Text)
                adapter.SelectCommand.Parameters.AddWithValue("@p2", TxtName2.Text)
                dataset = New DataSet
                adapter.Fill(dataset, strTable)
                If dataset.Tables(strTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(strrptName)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = strShowcondition
                report.RegData(dataset)
                report.Show()
                MyConn.Close()
            End If
            ' Only the first character of each level combo's text is sent, so an item that begins
            ' with 3 passes "3". Rows are still ordered by IDCard, not by level.
            If RadioButton3.Checked = True Then '=== ระดับ
                strrptName = myReportPath & "\Rep_arhistorybylevel.mrt"
                strsql = "Select * From Arhistory "
                strsql = strsql & " Where Arlevel Between ? And ? "
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
                strShowcondition = "ตั้งแต่ระดับ : " & ComboArlevelbegin.Text & "      ถึงระดับ : " & ComboArlevelend.Text & " "
                adapter = New OleDbDataAdapter(strsql, MyConn)
                adapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArlevelbegin.Text, 1, 1))
                adapter.SelectCommand.Parameters.AddWithValue("@p2", Mid(ComboArlevelend.Text, 1, 1))
                dataset = New DataSet
                adapter.Fill(dataset, strTable)
                If dataset.Tables(strTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(strrptName)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = strShowcondition
                report.RegData(dataset)
                report.Show()
                MyConn.Close()
            End If
            ' Only one value is bound here, and the first two characters of the month combo's text
            ' are sent, so items are expected to start with a two-character month such as 03 or
            ' 12, to match what Month() returns for Arbirthday.
            If RadioButton4.Checked = True Then '=== เดือนเกิด
                strrptName = myReportPath & "\Rep_arhistorybybirthday.mrt"
                strsql = "Select * From Arhistory "
                strsql = strsql & " Where Month(Arbirthday)=?"
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
                strShowcondition = "ประจำปี : " & ComboBirthday.Text & " "
                adapter = New OleDbDataAdapter(strsql, MyConn)
                adapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboBirthday.Text, 1, 2))
                dataset = New DataSet
                adapter.Fill(dataset, strTable)
                If dataset.Tables(strTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MyConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(strrptName)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = strShowcondition
                report.RegData(dataset)
                report.Show()
                MyConn.Close()
            End If
        Catch ex As Exception
            ' Any failure in the query, report loading or compiling ends up here as a warning
            ' message; no report is shown for that run.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every path, including the early Exit Sub returns, so the wait cursor is
            ' always cleared and MyConn closed.
            Cursor.Current = Cursors.Default
            MyConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the report file for the current mode in the Stimulsoft designer, with the whole
    ''' Arhistory table registered so the designer has data to preview. Unlike PrintData, it does
    ''' not compile or set the named report values.
    ''' </summary>
    Private Sub DesignReport()
        ' Returns before the wait cursor and connection are touched when design rights are denied;
        ' this also blocks F6.
        If mCandesign = False Then Exit Sub
        Dim report As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With MyConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim strrptName, strsql, strTable As String
            If RadioButton1.Checked = True Then '=== รหัส
                strrptName = myReportPath & "\Rep_arhistorybyID.mrt"
                strsql = "Select * From Arhistory"
                ' All four modes load the same unfiltered table ordered by IDCard; only the report
                ' file differs between them.
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
            End If
            If RadioButton2.Checked = True Then '=== ชื่อ
                strrptName = myReportPath & "\Rep_arhistorybyname.mrt"
                strsql = "Select * From Arhistory"
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
            End If
            If RadioButton3.Checked = True Then '=== ระดับ
                strrptName = myReportPath & "\Rep_arhistorybylevel.mrt"
                strsql = "Select * From Arhistory"
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
            End If
            If RadioButton4.Checked = True Then '=== เดือนเกิด
                strrptName = myReportPath & "\Rep_arhistorybybirthday.mrt"
                strsql = "Select * From Arhistory"
                strsql = strsql & " Order By IDCard"
                strTable = "Arhistory"
            End If
            ' strsql, strTable and strrptName come from whichever radio block above matched the
            ' checked mode.
            Dim adapter As New OleDbDataAdapter(strsql, MyConn)
            Dim dataset As New DataSet
            adapter.Fill(dataset, strTable)
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(strrptName)
            report.RegData(dataset)
            report.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            MyConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for myUserCode and this form's name; the two values bind to the
    ''' ? placeholders in the order added.
    ''' </summary>
    Private Sub CleckPermission() '************ตรวจสอบสิทธิ์************
        Dim ocmd As New OleDbCommand
        ' Me.Name is the form's design-time name, so renaming the form changes which Permission
        ' rows match.
        Dim formname As String = Me.Name
        Dim strSQL As String
        Dim ord As OleDbDataReader
        Try
            With MyConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Permission Where Personcode=? "
            strSQL = strSQL & "And Formname=?"
            With ocmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = MyConn
                .Parameters.AddWithValue("@p1", myUserCode)
                .Parameters.AddWithValue("@p2", formname)
                ord = .ExecuteReader
            End With
            ' Only the first matching row is read. With no row, the True defaults from the field
            ' declarations remain. Each column is assigned to a Boolean, so a Null value throws
            ' and goes to Catch, keeping any flags set before it.
            ord.Read()
            If ord.HasRows = True Then
                mCanopen = ord.Item("Canopen")
                mCanprint = ord.Item("Canprint")
                mCandesign = ord.Item("Candesign")
                ' Only the toolbar items are disabled here; PrintData and DesignReport check the
                ' flags again, which also stops the F5 and F6 keys.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then
                    MyConn.Close()
                    Exit Sub
                End If
            End If
            MyConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MyConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each mode handler blanks both code boxes and reuses LabelBegin and LabelEnd with new
    ''' captions, then shows only its own inputs; the name boxes and combos keep their earlier
    ''' values.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่รหัส"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True

        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงรหัส"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True

        ComboArlevelbegin.Visible = False
        ComboArlevelend.Visible = False
        ComboBirthday.Visible = False
        TxtName1.Visible = False
        TxtName2.Visible = False

    End Sub
    ''' <summary>
    ''' Name mode hides the code boxes and the lookup buttons and shows TxtName1 and TxtName2 in
    ''' their place; any text typed in the name boxes earlier is kept.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่ชื่อ"
        TxtCodebegin.Text = ""
        TxtName1.Visible = True
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False

        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงชื่อ"
        TxtCodeend.Text = ""
        TxtName2.Visible = True
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArlevelbegin.Visible = False
        ComboArlevelend.Visible = False
        ComboBirthday.Visible = False
    End Sub
    ''' <summary>
    ''' Both level combos reset to their first item, so the default is a one-level range. Setting
    ''' SelectedIndex to 0 throws if a combo has no items.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ตั้งแต่ระดับ"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False

        LabelEnd.Visible = True
        LabelEnd.Text = "ถึงระดับ"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArlevelbegin.Visible = True
        ComboArlevelbegin.SelectedIndex = 0
        ComboArlevelend.Visible = True
        ComboArlevelend.SelectedIndex = 0
        ComboBirthday.Visible = False
        TxtName1.Visible = False
        TxtName2.Visible = False
    End Sub
    ''' <summary>
    ''' Birth-month mode needs a single value, so LabelEnd is hidden and only ComboBirthday is
    ''' shown. It resets to its first item, which requires the combo to have at least one item.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = True
        LabelBegin.Text = "ประจำเดือน"
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False

        LabelEnd.Visible = False
        LabelEnd.Text = "ถึงรหัส"
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArlevelbegin.Visible = False
        ComboArlevelend.Visible = False
        ComboBirthday.SelectedIndex = 0
        ComboBirthday.Visible = True
        TxtName1.Visible = False
        TxtName2.Visible = False
    End Sub

    ''' <summary>
    ''' Same as pressing F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
