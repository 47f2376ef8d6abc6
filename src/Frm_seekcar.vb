' Shows a search dialog over the Car table and hands the machine number of a chosen row back
' through the shared myFormParameterStrA. Opening the form empties that value and resets the
' inputs, and it runs a search at once only when mySeekauto is "Y". Searches run from the button,
' F7 or a change of the stock combo. The radio buttons pick which column is matched. A
' double-click on a grid row stores that row's Car_machineno and closes the form, so closing any
' other way leaves the value empty.
Imports System.Data.OleDb

Public Class Frm_seekcar

    Private Sub Frm_seekcar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")

        ' Cleared first so a caller reading it after the form closes without a double-click gets
        ' an empty string.
        myFormParameterStrA = ""
        ClearText()        '----- Clear Text -----'
        If mySeekauto = "Y" Then        '----- Seek Data -----'
            SeekData()
        End If
    End Sub

    '------------------------------------ Key Enter Down Up F4 F7 F9 ---------------------------------------'
    Private Sub Frm_seekcar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then          '----- Enter -----'
            ' Enter and Down move focus forward like Tab, and Up moves it back with Shift+Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then       '----- Down -----'
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then         '----- Up -----'
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then         '----- F4 -----'
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then     '----- F7 -----'
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then     '----- F9 -----'
            Me.Close()
        End If
    End Sub
    '------------------------------------ Key Enter Down Up F4 F7 F9 ---------------------------------------'

    Private Sub Frm_seekcar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Return character is swallowed so Enter, already turned into a Tab, adds nothing to
        ' the focused control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        ' Index 0 filters stock on "N". Any other entry uses its first character, so an entry
        ' whose text starts with "Y" gives the stock pattern "Y%".
        Dim CmbId As String = "N"
        Dim sqlSeek As String
        Dim objDataAdapter As OleDbDataAdapter
        Dim objDataSet As DataSet
        If ComboCar_stock.SelectedIndex <> 0 Then
            CmbId = Mid(ComboCar_stock.Text, 1, 1)
        End If

        ' The radio buttons differ only in the column matched against the search text. Every query
        ' filters on Car_stock and sorts by Car_machineno.
        If RadioButton1.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Car_machineno Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        If RadioButton2.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Car_part Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        If RadioButton3.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Car_brand Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        If RadioButton4.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Car_regno Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        If RadioButton5.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Car_province Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        If RadioButton6.Checked = True Then
            sqlSeek = "Select * From Car Where "
            sqlSeek = sqlSeek & "Refproduct Like ? "
            sqlSeek = sqlSeek & " And Car_stock Like ? "
            sqlSeek = sqlSeek & " Order By Car_machineno"
        End If
        Try
            With myConn
                ' The shared connection is closed if open and reopened with myStrConn, so each
                ' search starts from a fresh open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            objDataAdapter = New OleDbDataAdapter(sqlSeek, myConn)
            ' OleDb binds ? markers by position, so the search value must be added before the
            ' stock value; the names are ignored. Wrapping the text in % makes a contains match,
            ' and empty text gives "%%", which matches any non-null value.
            objDataAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            objDataAdapter.SelectCommand.Parameters.AddWithValue("@Stock", CmbId & "%")
            objDataSet = New DataSet
            objDataAdapter.Fill(objDataSet, "Car")
            ' The grid is bound to a new table on every search, replacing earlier results.
            GridControl.DataSource = objDataSet.Tables("Car")
            myConn.Close()
        Catch e As Exception
            ' Any failure shows the exception message and the connection is still closed, so the
            ' grid keeps its previous data.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & e.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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
        RemoveHandler ComboCar_stock.SelectedIndexChanged, AddressOf ComboCar_stock_SelectedIndexChanged
        ComboCar_stock.SelectedIndex = 0
        AddHandler ComboCar_stock.SelectedIndexChanged, AddressOf ComboCar_stock_SelectedIndexChanged
        ' Checking the first radio button also makes TxtSeek visible through its handler, and
        ' focus lands there for keyboard use.
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' Any exception while reading the focused row is swallowed, so the form stays open and
            ' the parameter keeps its earlier value.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Car_machineno").ToString
            Me.Close()
        Catch
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio handler only shows the text box. Changing the search column does not run a
        ' new search.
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

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        TxtSeek.Visible = True
    End Sub

    Private Sub ComboCar_stock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCar_stock.SelectedIndexChanged
        ' Choosing a stock entry searches at once with the current column and text.
        SeekData()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        ' Closing here leaves myFormParameterStrA as set on load, so the caller sees no selection.
        Me.Close()
    End Sub
End Class
