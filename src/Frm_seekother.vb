' Searches the Other table and hands the chosen OtherID back to the caller. SeekData builds a LIKE
' query on the column picked by the radio buttons, filters it by a stock prefix taken from the
' combo, reopens the shared myConn and binds the result to the grid. On load the inputs are
' cleared, and a search runs at once when mySeekauto is "Y". Double-clicking a row writes its
' OtherID into the shared myFormParameterStrA and closes the form, so the caller reads that value
' after the form shuts.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class Frm_seekother

    Private Sub Frm_seekother_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' Reset here so that closing without picking a row leaves an empty value rather than an
        ' earlier selection.
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Private Sub Frm_seekother_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back;
        ' F4 clears, F7 searches and F9 closes.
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
    Private Sub Frm_seekother_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the key press is marked handled and the
        ' focused control does not also receive the Enter character.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        ' "N" applies when the first combo item is selected; any other item contributes the first
        ' character of its text, e.g. text starting with "Y" gives the stock pattern "Y%".
        Dim mystock As String = "N"
        Dim mysql As String = Nothing

        If ComboOther_stock.SelectedIndex <> 0 Then
            mystock = Mid(ComboOther_stock.Text, 1, 1)
        End If

        '------ ค้นหาจากรหัสหลักทรัพย์
        If RadioButton1.Checked Then
            mysql = "Select * From Other Where OtherID Like ? "
            mysql &= " And Other_stock Like ? "
            mysql &= " Order By OtherID"
        End If
        If RadioButton2.Checked Then
            mysql = "Select * From Other Where Other_part Like ? "
            mysql &= " And Other_stock Like ? "
            mysql &= " Order By OtherID"
        End If
        If RadioButton3.Checked Then
            mysql = "Select * From Other Where Other_brand Like ? "
            mysql &= " And Other_stock Like ? "
            mysql &= " Order By OtherID"
            '----- ค้นจากเลขที่สัญญา
        End If
        If RadioButton4.Checked Then
            mysql = "Select * From Other Where Refproduct Like ? "
            mysql &= " And Other_stock Like ? "
            mysql &= " Order By OtherID"
        End If

        'ถ้า Connection ไม่พร้อมให้พร้อมก่อน โดยการ Close ก่อน
        '________________________________________________  Connect Database
        Try
            With myConn
                ' The shared connection is closed and reopened with myStrConn, so it starts from a
                ' known state whatever an earlier caller left it in.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            '________________________________________________  Connect Database

            da = New OleDb.OleDbDataAdapter(mysql, myConn)
            ' OleDb placeholders are positional and the names are ignored, so these parameters
            ' must be added in the same order as the ? marks. The % on both sides matches the text
            ' anywhere, and an empty box gives "%%", which matches every non-null value.
            da.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            da.SelectCommand.Parameters.AddWithValue("@Stock", mystock & "%")
            ds = New DataSet
            da.Fill(ds, "Other")
            GridControl.DataSource = ds.Tables("Other")

            myConn.Close()
        Catch ex As Exception
            ' After an error the grid keeps whatever it showed before.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close() 'ยกเลิกการเชื่อมต่อฐานข้อมูล
            GoTo Ending
        End Try
Ending:
    End Sub
    '------------------------------ การใช้ปุ่มฟังก์ชั่น
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Visible = True
        TxtSeek.Text = ""
        ' Changing the index raises SelectedIndexChanged, which runs SeekData, so the handler is
        ' detached while the index is reset and no search runs here.
        RemoveHandler ComboOther_stock.SelectedIndexChanged, AddressOf ComboOther_stock_SelectedIndexChanged
        ComboOther_stock.SelectedIndex = 0
        AddHandler ComboOther_stock.SelectedIndexChanged, AddressOf ComboOther_stock_SelectedIndexChanged
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' If no row is focused or OtherID is null, the exception is swallowed and the form
            ' stays open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("OtherID").ToString
            Me.Close()
        Catch
        End Try
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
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
    Private Sub ComboOther_stock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOther_stock.SelectedIndexChanged
        ' Picking another stock filter reruns the search at once with the current text and column.
        SeekData()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
