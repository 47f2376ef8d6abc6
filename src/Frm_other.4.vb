' Lets the user pick a location and a reference contract on a form, filling text boxes from
' database rows. The search button opens a modal lookup form, chosen by the first character of
' ComboArcardtype. After the lookup closes, the contract number is read from the shared
' myFormParameterStrA and passed to ShowArcard. Both lookup methods reopen the shared myConn with
' myStrConn before querying, and close it afterwards. Leaving the stock type combo resets
' dependent fields.
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the location code and description boxes from the first Locationcode row matching
    ''' SeekCode; if no row matches, both boxes keep their previous text.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim sql As String
        Dim myReader As OleDb.OleDbDataReader

        Try
            ' An empty code ends the method before any connection is touched.
            If SeekCode.Length = 0 Then Exit Sub

            ' Closing first means the connection can be reopened even if another method left it
            ' open.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Locationcode Where Locationcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = sql
                ' OleDb binds parameters by position, so the name "?" only has to match the single
                ' placeholder.
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows Then
                TxtOther_locationcode.Text = myReader.Item("Locationcode")
                TxtOther_locationdes.Text = myReader.Item("Locationdes")
            End If

            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a missing column or a connection error, is shown as a warning
            ' instead of being thrown to the caller.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekArcard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        ' A type starting with "2" opens the loan card search; any other value opens the AR card
        ' search.
        If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
            Dim myForm = New Frm_seekloancard
            myForm.Location = New Point(159, 101)
            myForm.ShowDialog(Me)
            ' The lookup form is expected to have left its chosen contract number in
            ' myFormParameterStrA by the time ShowDialog returns.
            ShowArcard(myFormParameterStrA)
        Else
            Dim myForm = New Frm_seekarcard
            myForm.Location = New Point(159, 101)
            myForm.ShowDialog(Me)
            ShowArcard(myFormParameterStrA)
        End If
        TxtRefproduct.Focus()
    End Sub

    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim sql As String
        Dim myReader As OleDb.OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This uses the same first-character test as the button handler, so the table queried
            ' matches the search form that supplied SeekCode.
            If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
                sql = "Select * From Loancardhead Where Contractno=?"
            Else
                sql = "Select * From Arcardhead Where Contractno=?"
            End If

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows Then
                TxtRefproduct.Text = myReader.Item("Contractno")
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ComboStocktype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboStocktype.Leave
        ' Type "1" clears the serial number and selects the second entry of ComboOther_stock; type
        ' "2" sets the remaining stock to 1.
        If Mid(ComboStocktype.Text, 1, 1) = "1" Then
            TxtOther_SN.Text = ""
            ComboOther_stock.SelectedIndex = 1
        End If

        If Mid(ComboStocktype.Text, 1, 1) = "2" Then
            TxtStockremain.Value = 1
        End If
    End Sub
End Class
