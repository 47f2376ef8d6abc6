Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
''' <summary>
''' Lookup dialog for the Other_brand table that passes a chosen Other_brandcode back through the
''' shared variable myFormParameterStrA. Load empties the variable and searches automatically when
''' mySeekauto is "Y"; otherwise BtnSeek or F7 runs SeekData. SeekData queries over the shared
''' connection myConn with a LIKE pattern built from TxtSeek and binds the rows to the grid. A
''' double-click on a row returns its code and closes the form.
''' </summary>
Public Class Frm_seekotherbrand
    Private Sub Frm_seekotherbrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' The variable stays empty until a row is double-clicked, so an empty value after the form
        ' closes means no row was picked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub
    Private Sub Frm_seekotherbrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    Private Sub Frm_seekotherbrand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter's character is marked handled because KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then e.Handled = True
    End Sub 'Key Enter ใน Textbox Grid
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim oDataAdapter As OleDbDataAdapter
        Dim oDataSet As DataSet
        Dim oSqlStr As String = ""
        ' RadioButton1 searches the brand text and RadioButton2 the brand code, with rows sorted
        ' by code.
        If RadioButton1.Checked = True Then
            oSqlStr = "Select * From Other_brand Where Other_brand Like ? Order By Other_brandcode "
        End If
        If RadioButton2.Checked = True Then
            oSqlStr = "Select * From Other_brand Where Other_brandcode Like ? Order By Other_brandcode "
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            oDataAdapter = New OleDbDataAdapter(oSqlStr, myConn)
            ' Both sides get a %, so "ab" matches any value containing ab, and a blank box matches
            ' every row whose column is not null.
            oDataAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
            oDataSet = New DataSet
            oDataAdapter.Fill(oDataSet, "Other_brand")
            GridControl.DataSource = oDataSet.Tables("Other_brand")
            myConn.Close()
        Catch ex As Exception
            ' Errors are shown with the exception text, and the shared connection is closed.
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
            ' The code column is read from the focused row; if that throws, the form stays open.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Other_brandcode").ToString
            Me.Close()
        Catch
        End Try
    End Sub
End Class
