' Searches the Arcardhead table and lets the user pick a contract from the results. Six radio
' buttons choose the search field (name, contract number, group, date range, zone or ID card), and
' each one's CheckedChanged handler shows the matching inputs. SeekData builds a query filtered by
' that field and the status combo, then binds the rows to the grid. Double-clicking a row writes
' its Contractno to the shared myFormParameterStrA and closes the form, so the caller reads the
' choice from there. Keys: Enter and Down move focus forward, Up moves back, F4 clears, F7
' searches and F9 closes.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports DevExpress.Utils
Public Class Frm_seekarcard


    ''' <summary>
    ''' The returned contract number is blanked first, so a caller gets an empty string unless a row
    ''' is double-clicked. When mySeekauto is "Y", the search runs at once with the default name
    ''' mode and the first status entry.
    ''' </summary>
    Private Sub Frm_seekarcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Private Sub Frm_seekarcard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Enter and Down send Tab to move focus to the next control, and Up sends Shift+Tab to
        ' move it back.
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

    ''' <summary>
    ''' Marks the Enter character as handled, so it is not passed on to the control after KeyDown
    ''' has already turned it into a Tab.
    ''' </summary>
    Private Sub Frm_seekarcard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim StrSql As String = ""
        Dim myDbCmd As New OleDbCommand
        Dim objMyAdapter As OleDbDataAdapter
        Dim Arcardhead As DataSet

        ' This first open only proves the connection string works. If it fails, the user is warned
        ' and the search stops before any query is built.
        Try
            With myConn
                If .State = 1 Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

        ' OleDb binds ? placeholders by position and ignores the parameter names. Parameters must
        ' therefore be added in the same order as the ? marks: the search field first, then
        ' Cardstatus.
        If RadioButton1.Checked = True Then
            StrSql = "Select * From Arcardhead Where Arname Like ? "
            StrSql &= " And  Cardstatus=? "
            StrSql &= " Order By Contractno"
            ' Wrapping the text in % gives a contains match, so typing abc sends %abc%. An empty
            ' box sends %%, which matches every non-null name.
            myDbCmd.Parameters.AddWithValue("@Arname", "%" & TxtSeek.Text & "%")
            ' Only the first character of the status combo text is sent, so each combo item must
            ' begin with its status code.
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton2.Checked = True Then
            StrSql = "Select * From Arcardhead Where Contractno Like ? "
            StrSql &= " And  Cardstatus=? "
            StrSql &= " Order By Contractno"
            myDbCmd.Parameters.AddWithValue("@Contractno", "%" & TxtSeek.Text & "%")
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton3.Checked = True Then
            StrSql = "Select * From Arcardhead Where Stgroup Like ? "
            StrSql &= " And  Cardstatus=? "
            StrSql &= " Order By Contractno"
            ' Group mode ignores TxtSeek and uses the first character of the selected group item,
            ' still wrapped in %.
            myDbCmd.Parameters.AddWithValue("@Stgroup", "%" & Mid(ComboStgroup.Text, 1, 1) & "%")
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If
        If RadioButton4.Checked = True Then
            ' The two dates are put into the SQL text through SeekDate rather than bound as
            ' parameters, so Cardstatus is the only ? in this branch. Between includes both end
            ' dates.
            StrSql = "Select * From Arcardhead Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            StrSql &= " And " & SeekDate(TxtEndday.DateTime) & " "
            StrSql &= " And  Cardstatus=? "
            StrSql &= " Order By Contractno"
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If

        If RadioButton5.Checked = True Then
            StrSql = "Select * From Arcardhead Where Zonedes Like ? "
            StrSql &= " And  Cardstatus=? "
            StrSql &= " Order By Contractno"
            myDbCmd.Parameters.AddWithValue("@Zonedes", "%" & TxtSeek.Text & "%")
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If

        If RadioButton6.Checked = True Then
            StrSql = "Select * From Arcardhead Where IDCard Like ? "
            StrSql &= " And  Cardstatus=? "
            ' ID card mode sorts by IDCard, while every other mode sorts by Contractno.
            StrSql &= " Order By IDCard"
            myDbCmd.Parameters.AddWithValue("@IDCard", "%" & TxtSeek.Text & "%")
            myDbCmd.Parameters.AddWithValue("@Cardstatus", Mid(ComboCardstatus.Text, 1, 1))
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With
            myDbCmd.CommandText = StrSql
            myDbCmd.Connection = myConn
            objMyAdapter = New OleDbDataAdapter(myDbCmd)
            Arcardhead = New DataSet
            ' Fill loads the rows into a DataSet table named Arcardhead. Binding the grid to that
            ' table replaces any earlier results.
            objMyAdapter.Fill(Arcardhead, "Arcardhead")
            GridControl.DataSource = Arcardhead.Tables("Arcardhead")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        End Try

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into name-search mode, as RadioButton1_CheckedChanged does, and selects
    ''' the first entry of both combos. Both combos need at least one item, or setting SelectedIndex
    ''' to 0 throws.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Text = "ชื่อผู้ทำสัญญา"
        Label3.Visible = False
        TxtSeek.Text = ""
        ComboCardstatus.SelectedIndex = 0
        ComboStgroup.SelectedIndex = 0
        ComboStgroup.Visible = False
        TxtSeek.Focus()


    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' Any exception here is swallowed, and the form then stays open without storing a
            ' value.
            myFormParameterStrA = CType(GridView.GetFocusedRowCellValue("Contractno"), String)
            Me.Close()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' None of the mode handlers tests Checked, so each one also runs when its button is being
    ''' unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Text = "ชื่อผู้ทำสัญญา"
        Label3.Visible = False
        ComboStgroup.Visible = False

    End Sub

    ''' <summary>
    ''' Modes 2 to 5 also reset both date pickers to the current time; modes 1 and 6 leave the
    ''' pickers as they are.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Text = "เลขสัญญา"
        Label3.Visible = False
        ComboStgroup.Visible = False

    End Sub

    ''' <summary>
    ''' Group mode hides the text box and shows the group combo, reset to its first item.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Text = "กลุ่มสินค้า"
        Label3.Visible = False
        ComboStgroup.SelectedIndex = 0
        ComboStgroup.Visible = True

    End Sub

    ''' <summary>
    ''' Only date mode shows both pickers, and it uses Label3 as the caption for the end date.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Text = "ตั้งแต่วันที่"
        Label3.Text = "ถึงวันที่"
        Label3.Visible = True
        ComboStgroup.Visible = False

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        Label2.Text = "เขตการเก็บเงิน"
        Label3.Visible = False
        ComboStgroup.Visible = False

    End Sub

    ''' <summary>
    ''' ID card mode shows the same text box as name search; only the caption changes.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Text = "รหัสลูกหนี้"
        Label3.Visible = False
        ComboStgroup.Visible = False

    End Sub


End Class
