' Searches the Billhead table for rows whose Billstatus is '1', either by a date range or by a
' partial text match on one of five columns, and shows the results in a grid. The radio buttons
' pick the search mode and switch which input controls are visible. SeekData builds the SQL for
' the checked mode, reopens the shared myConn with myStrConn, fills a DataSet and binds it to
' GridControl. The chosen row goes back through the shared myFormParameterStrA and
' myFormParameterStrB: Load clears A, so A stays empty unless a grid row is double-clicked before
' the form closes. When mySeekauto is "Y", a search runs as soon as the form loads.
Imports System.Data.OleDb

Public Class Frm_seekbill
    Private Sub Frm_seekbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        myFormParameterStrA = ""
        ClearText()
        ' ClearText has just selected date mode with both dates set to today, so the automatic
        ' search lists the bills dated today.
        If mySeekauto = "Y" Then SeekData()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab to move back;
    ''' F4 resets the inputs, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Frm_seekbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into a Tab in KeyDown, so the matching carriage-return
        ' KeyPress is marked handled and goes no further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim strSQL As String = ""
        Dim myCommand As New OleDb.OleDbCommand

        If RadioButton1.Checked = True Then
            ' Date mode puts both dates into the SQL as literals from SeekDate, so it takes no
            ' parameter; Between includes both end dates.
            strSQL = "Select * From Billhead Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
            strSQL &= " And " & SeekDate(TxtEndday.DateTime) & "  And Billstatus='1' "
            strSQL &= " Order By Days"
        End If
        If RadioButton2.Checked = True Then
            ' The ? is an OleDb positional placeholder that is filled later with the search text
            ' wrapped in % wildcards, so typing 123 matches any Arname containing 123.
            strSQL = "Select * From Billhead Where Arname Like ? And Billstatus='1' "
            strSQL &= " Order By RefNo"
        End If
        If RadioButton3.Checked = True Then
            strSQL = "Select * From Billhead Where  Contractno Like ? And Billstatus='1' "
            strSQL &= " Order By RefNo"
        End If
        If RadioButton4.Checked = True Then
            strSQL = "Select * From Billhead Where RefNo Like ? And Billstatus='1' "
            strSQL &= " Order By RefNo"
        End If
        If RadioButton5.Checked = True Then
            strSQL = "Select * From Billhead Where IDCard Like ? And Billstatus='1' "
            strSQL &= " Order By RefNo"
        End If
        If RadioButton6.Checked = True Then
            strSQL = "Select * From Billhead Where Docno Like ? And Billstatus='1' "
            strSQL &= " Order By RefNo"
        End If

        Try
            ' myConn is shared, so any connection left open is closed before the connection string
            ' is set and it is opened again.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Dim objSelectadapter As New OleDb.OleDbDataAdapter(strSQL, myConn)
            ' Each text mode's SQL has exactly one placeholder, so adding one parameter is enough
            ' for all five of them.
            If Not RadioButton1.Checked Then
                objSelectadapter.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
            End If
            Dim objSelectTable As New DataSet
            objSelectadapter.Fill(objSelectTable, "Billhead")
            GridControl.DataSource = objSelectTable.Tables("Billhead")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Closing here as well means a failed query does not leave the shared connection open.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        ' CheckedChanged fires only when the checked state actually changes, so ClearText repeats
        ' the date-mode visibility settings itself instead of relying on RadioButton1's handler.
        RadioButton1.Checked = True
        TxtSeek.Visible = False
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' RefNo goes into A and Docno into B; Docno is turned into a string by concatenating
            ' it with an empty string.
            myFormParameterStrA = CType(GridView.GetFocusedRowCellValue("RefNo"), String)
            myFormParameterStrB = "" & GridView.GetFocusedRowCellValue("Docno")
            ' Closing right after setting the shared values is what hands the selection back.
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Date mode shows both date pickers and their labels, sets the label captions and resets both
    ''' dates to today.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        Label2.Text = "ตั้งแต่วันที่"
        Label3.Text = "ถึงวันที่"
        Label2.Visible = True
        Label3.Visible = True
    End Sub

    ''' <summary>
    ''' The text modes hide the date pickers and labels and show TxtSeek; modes 4 to 6 also reset
    ''' the hidden dates to today.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Visible = False
        Label3.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        Label2.Visible = False
        Label3.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TxtSeek.Visible = True
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        Label2.Visible = False
        Label3.Visible = False
    End Sub
End Class
