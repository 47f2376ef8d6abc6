' A lookup form for the Appoint table: the user picks one of four search modes, enters text or a
' date range, and the matching rows are shown in a grid. SeekData builds the query for the checked
' radio button, opens the shared connection myConn, fills a DataSet and binds it to the grid. The
' form hands its result back through the shared variable myFormParameterStrA. That variable is
' blanked on load and gets the Docno of a double-clicked row just before the form closes.
' ClearText and the CheckedChanged handlers switch between the free-text box and the two date
' pickers.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.Data.OleDb
Public Class Frm_seekappoint

    Private Sub Frm_seekquotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' Blanked first so that a caller sees an empty result if the form is closed without
        ' choosing a row.
        myFormParameterStrA = ""
        Call ClearText()
        ' When the shared flag mySeekauto is "Y", results appear at once with the default
        ' description search and empty text; "%%" matches every row with a non-null description.
        If mySeekauto = "Y" Then Call SeekData()
    End Sub

    Private Sub Frm_seekappoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back, so the keyboard walks the
        ' fields; F4 clears, F7 searches and F9 closes.
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Call Me.Close()
        End If
    End Sub

    Private Sub Frm_seekappoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Suppresses the Enter character, since KeyDown has already turned that key into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim Da As OleDbDataAdapter
        Dim Ds As DataSet
        Dim L_str As String = ""
        Dim L_str1 As String
        Dim L_param As String = Nothing
        Dim ex As Exception
        If Me.RadioButton1.Checked = True Then
            L_str1 = "Select * From Appoint Where Appointdes Like ? "
            L_str1 = L_str1 & " Order By Docno"
            ' Text modes match anywhere in the field, so typing "AB" binds "%AB%". The value goes
            ' through the positional "?" parameter rather than into the SQL text.
            L_param = "%" & Me.TxtSeek.Text & "%"
        End If

        If Me.RadioButton2.Checked = True Then
            L_str1 = "Select * From Appoint Where Arname Like ? "
            L_str1 = L_str1 & " Order By Docno"
            L_param = "%" & Me.TxtSeek.Text & "%"
        End If

        If Me.RadioButton3.Checked = True Then
            ' The date mode puts the SeekDate text into the SQL itself, so L_param stays Nothing
            ' and no parameter is added. BETWEEN includes both end days.
            L_str1 = "Select * From Appoint Where Days Between " & SeekDate(Me.TxtBeginday.DateTime) & " "
            L_str1 = L_str1 & " And " & SeekDate(Me.TxtEndday.DateTime) & " "
            L_str1 = L_str1 & " Order By Docno"
        End If

        If Me.RadioButton4.Checked = True Then
            L_str1 = "Select * From Appoint Where Docno Like ? "
            L_str1 = L_str1 & " Order By Docno"
            L_param = "%" & Me.TxtSeek.Text & "%"
        End If

        Try
            With myConn
                ' The connection is closed before ConnectionString is reassigned, because that
                ' property can only be set while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            Da = New OleDb.OleDbDataAdapter(L_str1, myConn)
            If L_param IsNot Nothing Then Da.SelectCommand.Parameters.AddWithValue("?", L_param)
            Ds = New DataSet
            Call Da.Fill(Ds, "Appoint")
            Me.GridControl.DataSource = Ds.Tables("Appoint")
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On failure the grid keeps its previous data and the connection is still closed.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label3.Visible = False
        Me.Label2.Visible = False
        Me.TxtSeek.Text = ""
        ' Checking an already checked button raises no CheckedChanged event, so the visibility
        ' settings above are applied directly here.
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Call Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If reading or converting the focused Docno fails, the form stays open and
            ' myFormParameterStrA keeps its previous value.
            myFormParameterStrA = Me.GridView.GetFocusedRowCellValue("Docno").ToString
            Me.Close()
            Exit Sub
        Catch
            Exit Sub
        End Try

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.TxtSeek.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        ' Both pickers reset to today each time this mode is selected, so the default range covers
        ' a single day.
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.Label3.Visible = True
        Me.Label2.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label3.Visible = False
        Me.Label2.Visible = False
    End Sub
End Class
