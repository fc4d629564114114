''' <summary>
''' Pop-up that shows a link in txt_url, plays a sound once shown, and lets the user open the link
''' or copy its text and close. Opacity drops to 0.3 when the pointer leaves and returns to 1 when
''' it enters the form, text box or button.
''' </summary>
Public Class Frm


    Private Sub Frm_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.Opacity = 1
    End Sub

    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Background mode keeps the form responsive, and any failure, such as a missing
            ' note.wav beside the executable, is swallowed.
            My.Computer.Audio.Play(Application.StartupPath & "\note.wav", AudioPlayMode.Background)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Frm_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Me.Opacity = 0.3
    End Sub

    Private Sub txt_url_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txt_url.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

 

    Private Sub txt_url_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_url.MouseEnter
        ' The form raises MouseLeave when the pointer moves onto a child control, so this handler
        ' restores full opacity.
        Me.Opacity = 1
    End Sub

    Private Sub txt_url_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_url.MouseLeave
        Me.Opacity = 0.3
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SetText throws on empty text, so with nothing to copy the form stays open.
        If txt_url.Text = "" Then Exit Sub
        Clipboard.SetText(txt_url.Text)
        Me.Close()
    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        Me.Opacity = 1
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        Me.Opacity = 0.3
    End Sub
End Class
