' About window that prefixes the version label with myVersion, tries to play Sound.wav from the
' startup folder, stops it on close, and closes when the picture is clicked.
Imports System.Media

Public Class Frm_about
    Dim Player As New SoundPlayer
    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.Click
        Me.Close()
    End Sub

    Private Sub Frm_about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.LabelVer.Text = myVersion & " " & Me.LabelVer.Text
            Player.SoundLocation = Application.StartupPath & "\Sound.wav"
            Player.LoadAsync()
            ' LoadAsync returns before loading may finish, so this check can be False and the
            ' sound is then skipped.
            If Player.IsLoadCompleted = True Then
                Player.Play()
            End If
        Catch

        End Try
    End Sub

    Private Sub Frm_about_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Player.Stop()
    End Sub
End Class
