''' <summary>
''' Shows the about box: loading plays a sound file from the application folder if it exists, fills
''' the version label and starts a timer that swaps two images on each tick. Closing the form or
''' pressing OK stops the timer.
''' </summary>
Public Class frmAbout
    Dim x As Integer = 1

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path As String = System.AppDomain.CurrentDomain.BaseDirectory
        ' Adds a trailing backslash so the file name lands inside the folder.
        If Not path.EndsWith("\") Then path += "\"
        path += "pango_001.wav"
        If System.IO.File.Exists(path) Then
            ' Playback errors are ignored so the form still opens.
            Try
                My.Computer.Audio.Play(path, AudioPlayMode.Background)
            Catch exp As Exception

            End Try
        End If

        ' N2 gives two decimal places, so 1.5 shows as v1.50.
        lblVersion.Text = "v" + Form1._VERSION.ToString("N2") + vbCrLf + "4/14/10"
        Me.Width += SystemInformation.FrameBorderSize.Width
        timerAni.Enabled = True
    End Sub

    Private Sub timerAni_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerAni.Tick
        ' x flips between 1 and 0, so frames alternate, starting with pango_a2.
        If x = 1 Then
            picAni.Image = My.Resources.pango_a2
            x = 0
        Else
            picAni.Image = My.Resources.pango_a1
            x = 1
        End If
    End Sub

    Private Sub frmAbout_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        timerAni.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        timerAni.Enabled = False
        Me.Close()
    End Sub
End Class
