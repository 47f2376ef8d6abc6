' A search dialog over the Arhistory table. The user picks a field with one of four radio buttons,
' then types text or, for the level field, picks from ComboArlevel. SeekData builds a
' parameterised LIKE query, fills it through the shared myConn and binds the result to the grid.
' Double-clicking a row puts its IDCard into myModule.myFormParameterStrA and closes the form, so
' the caller reads that value afterwards. Load empties it first, so an empty string means no row
' was chosen.
Imports System.Data.OleDb

Public Class Frm_seekarhistory

    Private Sub Frm_seekarhistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ตั้งค่า Tooltip
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")

        'เคลียร์ค่าส่งกลับ
        myModule.myFormParameterStrA = ""

        'เคลียร์ข้อความ
        Call ClearText()

        'ตรวจสอบว่าต้องค้นหาข้อมูลทันที
        If mySeekauto = "Y" Then
            ' ClearText has just checked RadioButton1 and emptied TxtSeek, so this search runs on
            ' Arname with the pattern "%%", which matches every row with a non-null Arname.
            Call SeekData()
        End If
    End Sub

    Private Sub Frm_seekarhistory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'ตรวจสอบการกด
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both move focus forward by sending Tab, and Up sends Shift+Tab to
            ' move back.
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


    Private Sub Frm_seekarhistory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
   
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        'ค้นหาข้อมูล
        Call SeekData()
    End Sub


    Private Sub SeekData()
        '-------------- ค้นหาข้อมูล ------------

        '---กำหนดรายละเอียดเพิ่มเติม----
        Dim strArlevelCode As String = ""
        ' Index 0 leaves the code empty, so the level pattern becomes "%" and matches any non-null
        ' Arlevel. Any other choice keeps only the first character of the text, so text "A..."
        ' gives the pattern "A%".
        If ComboArlevel.SelectedIndex <> 0 Then
            strArlevelCode = Mid(ComboArlevel.Text, 1, 1)
        End If
        '---------------------------------
        Dim myFind As String
        Dim myFindValue As String = ""
        If Me.RadioButton1.Checked = True Then
            ' OleDb binds the ? placeholder by position, so the name "@Find" given later does not
            ' matter. The value is wrapped in % for a substring match, so "12" finds "0012345".
            myFind = "Select * From Arhistory Where Arname Like ? "
            myFindValue = "%" & Me.TxtSeek.Text & "%"
            myFind = myFind & " Order By IDCard"
        End If
        If Me.RadioButton2.Checked = True Then
            myFind = "Select * From Arhistory Where IDCard Like ? "
            myFindValue = "%" & Me.TxtSeek.Text & "%"
            myFind = myFind & " Order By IDCard"
        End If
        If Me.RadioButton3.Checked = True Then
            myFind = "Select * From Arhistory Where Arnickname Like ? "
            myFindValue = "%" & Me.TxtSeek.Text & "%"
            myFind = myFind & " Order By IDCard"
        End If
        If Me.RadioButton4.Checked = True Then
            myFind = "Select * From Arhistory Where Arlevel Like ? "
            myFindValue = strArlevelCode & "%"
            myFind = myFind & " Order By IDCard"
        End If
       
        Try
            'เปิดการเชื่อมต่อ
            With myConn
                ' The shared connection is closed first because a ConnectionString cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim da As New OleDbDataAdapter(myFind, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Find", myFindValue)
            Dim ds As New DataSet
            ' A new DataSet is built on every search, so the grid shows only the latest results.
            da.Fill(ds, "Arhistory")
            Me.GridControl.DataSource = ds.Tables("Arhistory")

            'ปิดการเชื่อมต่อ
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
          MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Closes the shared connection on failure as well, so the next search starts from a
            ' closed state.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        'เคลียร์ข้อความ
        Call ClearText()
    End Sub

    Private Sub ClearText()
        'เคลียร์ข้อความ
        Me.TxtSeek.Visible = True
        Me.TxtSeek.Text = ""
        ' Changing the index raises SelectedIndexChanged, which runs SeekData, so the handler is
        ' detached while the index is reset and no search runs here.
        RemoveHandler ComboArlevel.SelectedIndexChanged, AddressOf ComboArlevel_SelectedIndexChanged
        Me.ComboArlevel.SelectedIndex = 0
        AddHandler ComboArlevel.SelectedIndexChanged, AddressOf ComboArlevel_SelectedIndexChanged
        Me.ComboArlevel.Visible = False
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        'ให้ส่ง lนค่า Grid ออกไปใช้งานที่อื่น

        Try
            ' If no row is focused and the call returns Nothing, ToString throws. The Catch then
            ' leaves the form open and the return value unchanged.
            myModule.myFormParameterStrA = Me.GridView.GetFocusedRowCellValue("IDCard").ToString
            Me.Close()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.ComboArlevel.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.ComboArlevel.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.TxtSeek.Visible = True
        Me.ComboArlevel.Visible = False
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' Selecting this mode does not search by itself. A search runs when the combo selection
        ' changes or through F7 or BtnSeek.
        Me.TxtSeek.Visible = False
        Me.ComboArlevel.Visible = True
    End Sub

    Private Sub ComboArlevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboArlevel.SelectedIndexChanged
        ' This handler is detached during ClearText, so only changes the user makes start a
        ' search.
        Call SeekData()
    End Sub

 
End Class
