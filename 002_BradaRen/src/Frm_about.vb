Public Class Frm_about
    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.Click
        Me.Close()
    End Sub
#Region " Play music "
    Dim Player As New System.Media.SoundPlayer
#End Region

    Private Sub Frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure here, such as a missing sound file, is ignored so the window still opens.
        Try
            ' Prepends the version to the designer text, so the label shows the version followed
            ' by the build text.
            LabelVer.Text = myVersion & " " & LabelVer.Text
            LabelRoommax.Text = CStr(myRoommax)
            Player.SoundLocation = Application.StartupPath & "\Sound.wav"
            ' Loads the .wav sound file into memory 
            Player.LoadAsync()
            ' Determines whether the sound file is loaded or not and then plays it.
            If Player.IsLoadCompleted = True Then
                Player.Play()
            End If

        Catch
        End Try
    End Sub

    Private Sub Frm_about_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Player.Stop()
    End Sub

End Class
