''' <summary>
''' A search dialog that lists Electronic records matching typed text in a column chosen by radio
''' button, optionally narrowed by a stock flag picked from a combo box, and shows them in a grid.
''' Searches start from the button, F7, a stock change, or on load when the shared flag mySeekauto
''' is "Y". Double-clicking a row stores its Electronic_SN in the shared myFormParameterStrA and
''' closes the form. The opener reads that value after the form closes. It stays empty if the user
''' leaves without picking a row.
''' </summary>
Public Class Frm_seekelectronic
    Private Sub Frm_seekelectronic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' The shared result is reset on every open, so an earlier pick is not returned again when
        ' the user closes without choosing.
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Private Sub Frm_seekelectronic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab
        ' keystrokes to the focused control.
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

    Private Sub Frm_seekelectronic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so its character is swallowed here and
        ' not passed to the focused control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim Myadapter As OleDb.OleDbDataAdapter
        Dim Dset As DataSet
        Dim mySql As String
        ' Index 0 keeps the pattern "N%", so only stock values starting with N match. Any other
        ' entry uses the first character of its text, so "Yes" gives "Y%".
        Dim mystock As String = "N"
        If ComboElectronic_stock.SelectedIndex <> 0 Then
            mystock = Mid(ComboElectronic_stock.Text, 1, 1)
        End If

        ' Each option searches a different column, but the stock filter and the ordering by serial
        ' number stay the same.
        If RadioButton1.Checked = True Then
            mySql = "Select * From Electronic Where Electronic_SN Like ? "
            mySql &= " And Electronic_stock Like ? "
            mySql &= " Order By Electronic_SN"
        End If

        If RadioButton2.Checked = True Then
            mySql = "Select * From Electronic Where Electronic_part Like ? "
            mySql &= " And Electronic_stock Like ? "
            mySql &= " Order By Electronic_SN"
        End If

        If RadioButton3.Checked = True Then
            mySql = "Select * From Electronic Where Electronic_brand Like ? "
            mySql &= " And Electronic_stock Like ? "
            mySql &= " Order By Electronic_SN"
        End If

        If RadioButton4.Checked = True Then
            mySql = "Select * From Electronic Where Refproduct Like ? "
            mySql &= " And Electronic_stock Like ? "
            mySql &= " Order By Electronic_SN"
        End If
        ' The shared myConn is closed if it is open and then reopened with myStrConn, so each
        ' search starts on a fresh connection.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Myadapter = New OleDb.OleDbDataAdapter(mySql, myConn)
            ' OleDb binds the ? markers by position, not by name, so the text value must be added
            ' before the stock value. The text is wrapped in % for a contains match. Empty text
            ' gives "%%", which matches every non-null value.
            Myadapter.SelectCommand.Parameters.AddWithValue("@seek", "%" & TxtSeek.Text & "%")
            Myadapter.SelectCommand.Parameters.AddWithValue("@stock", mystock & "%")
            Dset = New DataSet
            Myadapter.Fill(Dset, "Electronic")
            GridControl.DataSource = Dset.Tables("Electronic")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is closed on failure too, so the next search starts from a closed
            ' state.
            myConn.Close()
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
        RemoveHandler ComboElectronic_stock.SelectedIndexChanged, AddressOf ComboElectronic_stock_SelectedIndexChanged
        ComboElectronic_stock.SelectedIndex = 0
        AddHandler ComboElectronic_stock.SelectedIndexChanged, AddressOf ComboElectronic_stock_SelectedIndexChanged
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If reading the focused cell throws, the empty Catch keeps the form open and leaves
            ' the result unchanged.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Electronic_SN").ToString
            Me.Close()
        Catch
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' All four options keep the search box visible, so switching columns never hides the text
        ' entry.
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub ComboElectronic_stock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboElectronic_stock.SelectedIndexChanged
        ' A stock change runs the search at once, without waiting for the button.
        SeekData()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
