' Implements a search dialog over the Loancardhead table. The radio buttons choose which column to
' filter, and their handlers swap the visible inputs to match. SeekData builds an OleDb query from
' that choice plus a card-status code, and binds the result to the grid. Double-clicking a row
' puts its Contractno into the shared myFormParameterStrA and closes the form. Load empties that
' variable first, so closing any other way leaves it empty for the caller to detect.
Imports DevExpress
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid

Public Class Frm_seekloancard

    Private Sub Frm_seekloancard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' Reset before anything else so a value left over from an earlier use of this dialog is
        ' never read back as a selection.
        myFormParameterStrA = ""
        ClearText()
        ' When the shared mySeekauto flag is "Y", the default search (name mode, first card
        ' status) runs at once, so the grid opens already filled.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: Enter and Down move focus forward, Up moves it back (Shift+Tab), F4
    ''' clears the criteria, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekloancard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

    End Sub
    Private Sub Frm_seekloancard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' After KeyDown has already turned Enter into a Tab, marking the Enter character handled
        ' stops it from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim mysql As String = ""
        Dim oCmd As New OleDb.OleDbCommand ' ประกาศตัวแปร Command 

        If RadioButton1.Checked = True Then
            mysql = "Select * From Loancardhead Where Arname Like ? "
            mysql = mysql & " And  Cardstatus=? "
            mysql = mysql & " Order By Contractno"
            oCmd.Parameters.AddWithValue("@Arname", "%" & Me.TxtSeek.Text & "%")
            ' Only the first character of the status combo text is compared, e.g. a combo text of
            ' "A..." searches Cardstatus = 'A'.
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton2.Checked = True Then
            mysql = "Select * From Loancardhead Where Contractno Like ? "
            mysql = mysql & " And  Cardstatus=? "
            mysql = mysql & " Order By Contractno"
            oCmd.Parameters.AddWithValue("@Contractno", "%" & Me.TxtSeek.Text & "%")
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton3.Checked = True Then
            mysql = "Select * From Loancardhead Where Stgroup Like ? "
            mysql = mysql & " And  Cardstatus=? "
            mysql = mysql & " Order By Contractno"
            ' Only the first character of the group combo is used, and wrapping it in % matches
            ' any Stgroup that contains that character anywhere.
            oCmd.Parameters.AddWithValue("@Stgroup", "%" & Mid(Me.ComboStgroup.Text, 1, 1) & "%")
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton4.Checked = True Then
            ' The date range is concatenated into the SQL through SeekDate rather than bound, so
            ' this branch adds only the Cardstatus parameter.
            mysql = "Select * From Loancardhead Where Days Between " & SeekDate(Me.TxtBeginday.DateTime) & " "
            mysql = mysql & " And " & SeekDate(Me.TxtEndday.DateTime) & " "
            mysql = mysql & " And  Cardstatus=? "
            mysql = mysql & " Order By Contractno"
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton5.Checked = True Then
            mysql = "Select * From Loancardhead Where Zonedes Like ? "
            mysql = mysql & " And  Cardstatus=? "
            mysql = mysql & " Order By Contractno"
            oCmd.Parameters.AddWithValue("@Zonedes", "%" & Me.TxtSeek.Text & "%")
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton6.Checked = True Then
            mysql = "Select * From Loancardhead Where IDCard Like ? "
            mysql = mysql & " And  Cardstatus=? "
            ' Unlike the other modes, ID-card searches are sorted by IDCard.
            mysql = mysql & " Order By IDCard"
            oCmd.Parameters.AddWithValue("@IDCard", "%" & Me.TxtSeek.Text & "%")
            oCmd.Parameters.AddWithValue("@Cardstatus", Mid(Me.ComboCardstatus.Text, 1, 1))
        End If

        Try
            With myConn
                ' myConn is shared, so it is closed first if still open and its connection string
                ' is reassigned before reopening.
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            oCmd.CommandText = mysql
            oCmd.Connection = myConn
            ' ประกาศตัวแปร adapter โดยการเรียกเอา connection
            Dim oAdapter As New OleDb.OleDbDataAdapter(oCmd)
            ' ประกาศตัวแปร DataSet เอาไว้สำหรับเก็บข้อมูล
            Dim ods As New DataSet
            ' Fill loads the rows into a table named Loancardhead, and the grid binds to that
            ' named table.
            oAdapter.Fill(ods, "Loancardhead")
            Me.GridControl.DataSource = ods.Tables("Loancardhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Setting RadioButton1 raises its CheckedChanged only if it was not already checked, so the
    ''' name-mode layout is also applied here directly. SelectedIndex = 0 requires both combos to
    ''' contain at least one item.
    ''' </summary>
    Private Sub ClearText()
        Me.RadioButton1.Checked = True
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label2.Text = "ชื่อผู้ทำสัญญา"
        Me.Label3.Visible = False
        Me.TxtSeek.Text = ""
        Me.ComboCardstatus.SelectedIndex = 0
        Me.ComboStgroup.SelectedIndex = 0
        Me.ComboStgroup.Visible = False
        Me.TxtSeek.Focus()

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If reading the focused row throws, the empty catch keeps the form open and leaves
            ' myFormParameterStrA unchanged.
            myFormParameterStrA = CStr(Me.GridView.GetFocusedRowCellValue("Contractno"))
            Me.Close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Name mode shows the free-text box and hides the date pickers and the group combo.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label2.Text = "ชื่อผู้ทำสัญญา"
        Me.Label3.Visible = False
        Me.ComboStgroup.Visible = False
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        ' Contract-number mode resets both dates to today so a later switch to the date range
        ' starts from the current date.
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.Label2.Text = "เลขสัญญา"
        Me.Label3.Visible = False
        Me.ComboStgroup.Visible = False
    End Sub
    ''' <summary>
    ''' Group mode hides the text box and shows ComboStgroup, reset to its first entry. SeekData
    ''' reads this combo instead of TxtSeek for this mode.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.TxtSeek.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.Label2.Text = "กลุ่มสินค้า"
        Me.Label3.Visible = False
        Me.ComboStgroup.SelectedIndex = 0
        Me.ComboStgroup.Visible = True
    End Sub
    ''' <summary>
    ''' Date-range mode shows both pickers, set to today, and shows Label3 between them.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Me.TxtSeek.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.Label2.Text = "ตั้งแต่วันที่"
        Me.Label3.Text = "ถึงวันที่"
        Me.Label3.Visible = True
        Me.ComboStgroup.Visible = False
    End Sub
    ''' <summary>
    ''' Collection-zone mode filters Zonedes with the text box.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.Label2.Text = "เขตการเก็บเงิน"
        Me.Label3.Visible = False
        Me.ComboStgroup.Visible = False
    End Sub
    ''' <summary>
    ''' ID-card mode searches the IDCard column with the text box and, like name mode, leaves the
    ''' date pickers as they are.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.Label2.Text = "รหัสลูกหนี้"
        Me.Label3.Visible = False
        Me.ComboStgroup.Visible = False
    End Sub

End Class
