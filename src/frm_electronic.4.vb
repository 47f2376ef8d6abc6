' Looks up location and contract records and copies the matching fields into this form's text
' boxes. Each lookup closes and reopens the shared myConn with myStrConn, runs a parameterized
' query, reads at most one row, and closes the connection on both the success and the error path,
' showing failures in a message box. The card search button opens either a loan-card or an AR-card
' search dialog, chosen by the first character of ComboArcardtype. After the dialog closes, it
' passes myFormParameterStrA to ShowArcard.
Partial Public Class Frm_electronic
    Inherits System.Windows.Forms.Form

    Private Sub ShowLocationcode(ByVal SeekCode As String)
        Dim cmdLocationcode As New OleDb.OleDbCommand
        Dim myQuery As String
        Dim dtrLocationcode As OleDb.OleDbDataReader
        Try
            ' An empty code returns before any connection work, so the text boxes keep whatever
            ' they already held.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection is closed first because an OleDb connection's ConnectionString
                ' cannot be reassigned while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myQuery = "Select * From Locationcode Where Locationcode=?"
            With cmdLocationcode
                .CommandType = CommandType.Text
                .CommandText = myQuery
                ' OleDb binds parameters by position to the ? placeholders, so only the order of
                ' AddWithValue calls matters, not the name.
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                .Connection = myConn
                dtrLocationcode = .ExecuteReader
            End With
            'Read Data
            dtrLocationcode.Read()
            ' Read is called only once, so if several rows match, only the first fills the boxes;
            ' with no match, nothing changes.
            If dtrLocationcode.HasRows Then
                TxtElectronic_locationcode.Text = dtrLocationcode("Locationcode")
                TxtElectronic_locationdes.Text = dtrLocationcode("Locationdes")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSeekArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcard.Click
        ' Mid(text, 1, 1) takes the first character, so "2..." opens the loan-card search and any
        ' other text, including empty, opens the AR-card search.
        If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
            Dim newItem As New Frm_seekloancard
            newItem.Location = New Point(159, 101)
            newItem.ShowDialog(Me)
            ' ShowDialog blocks until the search form closes, so myFormParameterStrA is read only
            ' after the user has picked or cancelled.
            ShowArcard(myFormParameterStrA)
        Else
            Dim newItem As New Frm_seekarcard
            newItem.Location = New Point(159, 101)
            newItem.ShowDialog(Me)
            ShowArcard(myFormParameterStrA)
        End If
        TxtRefproduct.Focus()
    End Sub
    Private Sub ShowArcard(ByVal SeekCode As String)
        Dim cmdCard As New OleDb.OleDbCommand
        Dim myQuery As String
        Dim dtrCard As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The same first-character test as the button picks the table, so the query matches
            ' the dialog that was used.
            If Mid(ComboArcardtype.Text, 1, 1) = "2" Then
                myQuery = "Select * From Loancardhead Where Contractno=?"
                With cmdCard
                    .CommandType = CommandType.Text
                    .CommandText = myQuery
                    .Parameters.AddWithValue("@Contractno", SeekCode)
                    .Connection = myConn
                    dtrCard = .ExecuteReader
                End With
            Else
                myQuery = "Select * From Arcardhead Where Contractno=?"
                With cmdCard
                    .CommandType = CommandType.Text
                    .CommandText = myQuery
                    .Parameters.AddWithValue("@Contractno", SeekCode)
                    .Connection = myConn
                    dtrCard = .ExecuteReader
                End With
            End If
            'Read Data
            dtrCard.Read()
            If dtrCard.HasRows Then
                TxtRefproduct.Text = dtrCard("Contractno")
                ' Selecting index 0 needs at least one stock item; otherwise the exception is
                ' reported by the catch below.
                ComboElectronic_stock.SelectedIndex = 0
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
