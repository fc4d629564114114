''' <summary>
''' Small dialog where OK closes the form and the link label asks the shell to open a fixed web
''' address in its default handler.
''' </summary>
Public Class Form2

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub



    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The form stays open after the address is handed off.
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
