' Searches the Property table and lets the user pick one row, whose PropertyID is stored in the
' shared myFormParameterStrA. Loading clears that value and resets the filters, then runs a search
' at once when mySeekauto is "Y". SeekData builds a parameterized query from the checked radio
' button and the stock combo and fills the grid; it runs from the button, F7, or a change of the
' stock combo. Double-clicking a row stores its ID and closes the form, and any other way of
' closing leaves the value empty.
Imports System.Data.OleDb
Public Class Frm_seekproperty
    Private Sub Frm_seekproperty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' The value is reset first, so closing without picking a row leaves it empty rather than
        ' holding a result from an earlier use.
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Private Sub Frm_seekproperty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both move focus forward as Tab would, and Up sends Shift+Tab to move
            ' back.
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then 'ปุ่มลง
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then 'ปุ่มขึ้น
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    Private Sub Frm_seekproperty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The KeyDown handler has already turned Enter into a Tab, so the raw carriage return
            ' is marked handled and goes no further.
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim sql As String
        Dim DataAdapter As OleDbDataAdapter
        Dim StrSelect As String = "N"
        Dim DataSet As DataSet
        ' At index 0 the stock pattern stays "N%". Any other choice uses the first character of
        ' the combo text, so text starting with "Y" gives "Y%".
        If ComboProperty_stock.SelectedIndex <> 0 Then
            StrSelect = Mid(ComboProperty_stock.Text, 1, 1)
        End If
        ' Each radio button picks the column that the search text is matched against. All four
        ' queries share the stock filter and the ordering by PropertyID.
        If RadioButton1.Checked = True Then
            sql = "Select * From Property Where PropertyID Like ? "
            sql = sql + " And Property_stock Like ? "
            sql = sql + " Order By PropertyID"
        End If
        If RadioButton2.Checked = True Then
            sql = "Select * From Property Where Property_code Like ? "
            sql = sql + " And Property_stock Like ? "
            sql = sql + " Order By PropertyID"
        End If
        If RadioButton3.Checked = True Then
            sql = "Select * From Property Where Property_part Like ? "
            sql = sql + " And Property_stock Like ? "
            sql = sql + " Order By PropertyID"
        End If
        If RadioButton4.Checked = True Then
            sql = "Select * From Property Where Refproduct Like ? "
            sql = sql + " And Property_stock Like ? "
            sql = sql + " Order By PropertyID"
        End If
        Try
            With myConn

                ' The shared connection is closed first, so it can take the current connection
                ' string and reopen cleanly even if an earlier call left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With
            DataAdapter = New OleDbDataAdapter(sql, myConn)
            ' OleDb parameters are bound by position, not by name, so these two adds must stay in
            ' the same order as the two ? marks. Typing "AB" gives "%AB%", which matches any value
            ' containing AB.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            DataAdapter.SelectCommand.Parameters.AddWithValue("@Stock", StrSelect & "%")
            DataSet = New DataSet
            DataAdapter.Fill(DataSet, "Property")
            ' Each search fills a new DataSet, so the grid shows only the latest results.
            GridControl.DataSource = DataSet.Tables("Property")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + ex.Message.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is also closed after an error, so a failed fill does not leave it
            ' open for the next search.
            Call myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        ' Changing the index raises SelectedIndexChanged, which runs SeekData, so the handler is
        ' detached while the index is reset and no search runs here.
        RemoveHandler ComboProperty_stock.SelectedIndexChanged, AddressOf ComboProperty_stock_SelectedIndexChanged
        ComboProperty_stock.SelectedIndex = 0
        AddHandler ComboProperty_stock.SelectedIndexChanged, AddressOf ComboProperty_stock_SelectedIndexChanged
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If reading the focused cell throws, the empty handler keeps the form open and the
            ' result unchanged.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("PropertyID").ToString
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TxtSeek.Visible = True
    End Sub

    Private Sub ComboProperty_stock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboProperty_stock.SelectedIndexChanged
        ' Choosing a different stock filter reruns the search immediately; ClearText detaches this
        ' handler to avoid that.
        SeekData()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
