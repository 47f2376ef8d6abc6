' Opens the Stimulsoft report designer on one of three contract report templates, chosen by radio
' button and filled with every Arcardhead row ordered by Contractno. Both the design button and F6
' lead to DesignReport, which reopens the shared connection myConn, fills a DataSet, and hands it
' to the loaded template. F9 and the close button close the form.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_printdesigncontract
    ''' <summary>
    ''' DesignReport exits at once when this is False. The code shown never clears it.
    ''' </summary>
    Dim mCandesign As Boolean = True

    Private Sub Frm_printdesigncontract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '=== Set Tooltip ===
        ToolTip.SetToolTip(BtnDesign, "พิมพ์")
        ToolTip.SetToolTip(BtnClose, "ออก")
    End Sub

    Private Sub Frm_printdesigncontract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with Tab, and Up sends Shift+Tab to move backward.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        End If
    End Sub

    Private Sub Frm_printdesigncontract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so the character is not processed again after KeyDown has already
        ' moved focus.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        '=== ปิดหน้าจอนี้ ===
        Me.Close()
    End Sub

    Private Sub BtnDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesign.Click
        'Call ฟังก์ชันการออกแบบ
        DesignReport()
    End Sub

    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub

        Dim rptFile As String
        Dim SQL As String
        Dim mDataMember As String

        '===================  Report ===================
        Dim rpt As New StiReport


        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' ADO.NET does not allow ConnectionString to change while the connection is open,
                ' so it is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' The three branches differ only in the template file name. The query and data member
            ' are the same in each.
            If RadioButton1.Checked = True Then
                rptFile = myReportPath + "\" + "Rep_contract1" + ".mrt"
                SQL = "Select * From Arcardhead  "
                SQL &= " Order By Contractno"
                mDataMember = "Arcardhead"

            End If

            If RadioButton2.Checked = True Then
                rptFile = myReportPath + "\" + "Rep_contract2" + ".mrt"
                SQL = "Select * From Arcardhead  "
                SQL &= "  Order By Contractno"
                mDataMember = "Arcardhead"

            End If

            If RadioButton3.Checked = True Then
                rptFile = myReportPath + "\" + "Rep_contract3" + ".mrt"
                SQL = "Select * From Arcardhead   "
                SQL &= " Order By Contractno"
                mDataMember = "Arcardhead"

            End If

            Dim mAdapter As New OleDbDataAdapter(SQL, myConn)
            Dim mDataSet As New DataSet
            ' Fill gives the new table the name in mDataMember, and the report template's data
            ' source is found under that name.
            mAdapter.Fill(mDataSet, mDataMember)


            rpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            rpt.Load(rptFile)
            ' The data is registered after Load so it attaches to the template that was just read.
            rpt.RegData(mDataSet)
            rpt.Design()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            ' Runs even when a step fails, so the shared connection is never left open.
            myConn.Close()
        End Try
    End Sub

End Class
