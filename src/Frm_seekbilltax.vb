' Searches the Billtaxhead table for rows with Billstatus '1', either by a date range or by a
' partial text match on the Arname, Contractno, Docno, IDCard or Artel column, and shows the
' results in a grid. The radio buttons choose the mode, and their CheckedChanged handlers swap the
' date pickers and the text box in and out of view. SeekData builds the SQL for the checked button
' and fills the grid. Double-clicking a row stores its Docno in the shared myFormParameterStrA and
' closes the form, so the caller reads that value once the form is gone.
Option Explicit On
Imports System.Data.OleDb
Public Class Frm_seekbilltax
   Private Sub Frm_seekbilltax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
      ' Cleared on every load so that closing without double-clicking a row leaves an empty string
      ' rather than an earlier pick.
      myFormParameterStrA = ""
      Call ClearText()
      ' An automatic search here uses the date mode with today as both bounds, because ClearText
      ' has just set RadioButton1 and both pickers.
      If mySeekauto = "Y" Then
         Call SeekData()
      End If
   End Sub
   Private Sub Frm_seekbilltax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      ' Enter and Down move focus forward with Tab, and Up moves it back with Shift+Tab. F4, F7
      ' and F9 mirror clear, search and exit.
      If e.KeyCode = Keys.Enter Then
         SendKeys.SendWait("{Tab}")
      ElseIf e.KeyCode = Keys.Down Then
         SendKeys.SendWait("{Tab}")
      ElseIf e.KeyCode = Keys.Up Then
         SendKeys.SendWait("+{Tab}")
      ElseIf e.KeyCode = Keys.F4 Then
         Call ClearText()
      ElseIf e.KeyCode = Keys.F7 Then
         Call SeekData()
      ElseIf e.KeyCode = Keys.F9 Then
         Me.Close()
      End If
   End Sub

   Private Sub Frm_seekbilltax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
      ' Marks Enter as handled so the key press is not processed again after KeyDown has already
      ' turned it into a Tab.
      If e.KeyChar = Chr(13) Then
         e.Handled = True
      End If
   End Sub

   Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
      Call SeekData()
   End Sub
   Private Sub SeekData()
      Dim mySql As String = ""
      Dim myAdapter As OleDbDataAdapter
      Dim myDataSet As DataSet
      Dim myCommand As New OleDbCommand
      '--------------------------------------------------------------
      Try
         ' This first open only checks that a connection can be made. On failure the message is
         ' shown and the search stops before any SQL is built.
         With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
         End With
      Catch ex As Exception
         MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         myConn.Close()
         Exit Sub
      End Try
      '---------------------------------------------------
      If RadioButton1.Checked = True Then
         ' The date mode puts the values returned by SeekDate directly into the SQL text. Between
         ' includes both ends, so picking the same day for both bounds selects that one day.
         mySql = "Select * From Billtaxhead Where Days Between " & SeekDate(TxtBeginday.DateTime) & " "
         mySql = mySql & " And " & SeekDate(TxtEndday.DateTime) & " And Billstatus='1'"
         mySql = mySql & " Order By Days"
      End If
      '---------------------------------------------------
      If RadioButton2.Checked = True Then
         ' The ? is a positional OLE DB parameter, filled in after the adapter is created.
         mySql = "Select * From Billtaxhead Where Arname Like ? And Billstatus='1'"
         mySql = mySql & " Order By Docno"
      End If
      '--------------------------------------------------------------------
      If RadioButton3.Checked = True Then
         mySql = "Select * From Billtaxhead Where  Contractno Like ? And Billstatus='1'"
         mySql = mySql & " Order By Docno"
      End If
      '--------------------------------------------------------------------
      If RadioButton4.Checked = True Then
         mySql = "Select * From Billtaxhead Where Docno Like ? And Billstatus='1'"
         mySql = mySql & " Order By Docno"
      End If
      '---------------------------------------------------------
      If RadioButton5.Checked = True Then
         mySql = "Select * From Billtaxhead Where IDCard Like ? And Billstatus='1'"
         mySql = mySql & " Order By Docno"
      End If
      '---------------------------------------------------------
      If RadioButton6.Checked = True Then
         mySql = "Select * From Billtaxhead Where Artel Like ? And Billstatus='1'"
         mySql = mySql & " Order By Docno"
      End If
      ' The connection is closed and reopened here so the adapter always starts from a fresh open
      ' connection.
      Try
         With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
         End With
         myAdapter = New OleDbDataAdapter(mySql, myConn)
         ' Each text mode's SQL holds exactly one ? and the date mode holds none, so the parameter
         ' is added only outside the date mode. Typing 123 binds %123%, which matches any value
         ' containing 123.
         If RadioButton1.Checked = False Then
            myAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
         End If
         myDataSet = New DataSet()
         ' The table is filled under the name Billtaxhead, which the next line uses to read it
         ' back for the grid.
         myAdapter.Fill(myDataSet, "Billtaxhead")
         GridControl.DataSource = myDataSet.Tables("Billtaxhead")
         myConn.Close()
      Catch ex As Exception
         MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         myConn.Close()
      End Try
   End Sub

   Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
      Call ClearText()
   End Sub
   Private Sub ClearText()
      ' Checking RadioButton1 raises its CheckedChanged only if it was not already checked, so the
      ' visibility and dates are also set here directly.
      RadioButton1.Checked = True
      TxtSeek.Visible = False
      TxtBeginday.Visible = True
      TxtEndday.Visible = True
      TxtBeginday.DateTime = Date.Now
      TxtEndday.DateTime = Date.Now
      Label2.Visible = True
      Label3.Visible = True
      TxtSeek.Text = ""
      TxtSeek.Focus()
   End Sub

   Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
      Me.Close()
   End Sub

   Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
      ' Any exception while reading the focused row's Docno is ignored, and the form then stays
      ' open with the parameter unchanged.
      Try
         '--------------------------------------
         myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Docno"))
         '-------------------------------------------
         Me.Close()
      Catch ex As Exception
      End Try
   End Sub
   ''' <summary>
   ''' Choosing the date mode resets both bounds to today and restores the label captions that
   ''' describe the range.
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
   ''' The text modes hide the date controls. Buttons 4 to 6 also reset the dates, but this does not
   ''' affect the search, because the dates are read only in the date mode, which resets them
   ''' itself.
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
