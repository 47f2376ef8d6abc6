' A lookup form that searches the Cardtype table by description or by code and hands the chosen
' code back through the shared myFormParameterStrA. Load clears that value and, when mySeekauto is
' "Y", searches at once. Double-clicking a grid row stores that row's Cardtype and closes the
' form. F4, F7 and F9 clear, search and close.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Public Class Frm_seekcardtype
    Private Sub Frm_seekcardtype_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' Cleared here so a caller that reads it after the form closes without a double-click gets
        ' an empty string, not an earlier pick.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub
    Private Sub Frm_seekcardtype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back, so the keyboard steps through
        ' fields like Tab.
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
    End Sub 'Key Enter ในโปรแกรม
    Private Sub Frm_seekcardtype_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Return character handled once KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then e.Handled = True
    End Sub 'Key Enter ใน Textbox Grid
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim oDataAdapter As OleDbDataAdapter
        Dim oDataSet As DataSet
        Dim oSqlStr As String = ""
        ' If neither radio button is checked, the SQL stays empty and Fill throws into the Catch
        ' message.
        If RadioButton1.Checked = True Then
            oSqlStr = "Select * From Cardtype Where Carddes Like ? Order By Cardtype "
        End If
        If RadioButton2.Checked = True Then
            oSqlStr = "Select * From Cardtype  Where Cardtype  Like ? Order By Cardtype "
        End If
        Try
            With myConn
                ' The shared connection is closed first so Open always runs against myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            oDataAdapter = New OleDbDataAdapter(oSqlStr, myConn)
            ' The % on both sides matches the text anywhere, so "AB" finds "XABY", and an empty
            ' box returns every row.
            oDataAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
            oDataSet = New DataSet
            oDataAdapter.Fill(oDataSet, "Cardtype")
            GridControl.DataSource = oDataSet.Tables("Cardtype")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtSeek.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If no row is focused or the cell is null, ToString throws; the empty Catch keeps the
            ' form open and the value unchanged.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Cardtype").ToString
            Me.Close()
        Catch
        End Try
    End Sub
End Class
