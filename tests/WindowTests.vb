''' <summary>
''' Checks the program's windows. The built assembly must keep running for eight seconds when
''' started under mono. The main window must show its title, logo, URL box, eight checked site boxes
''' and three buttons. About must open and close on OK. The popup must copy its list to the
''' clipboard and change its opacity as the mouse enters or leaves it or its controls. Each test
''' makes its own form and drives it through the Ui helpers.
''' </summary>
Public Class WindowTests

    <Fact>
    Sub ProgramStartsAndStaysOpen()
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """") With {.UseShellExecute = False})
            ' WaitForExit(8000) returns False when the process is still running after eight
            ' seconds, which is the passing case, so the process is then killed.
            Assert.False(program.WaitForExit(8000), "the program ended at start")
            program.Kill()
        End Using
    End Sub

    <Fact>
    Sub MainWindowShowsLogoUrlBoxSitesAndButtons()
        Using main As New Form1
            main.Show()
            Assert.Equal("Micro Shortener", main.Text)
            Assert.NotNull(main.PictureBox1.Image)
            Assert.True(main.txturl.Visible)
            Dim sites As CheckBox() = {main.chk_tiny, main.chk_bitly, main.chk_goo, main.chk_clicky, main.chk_ow, main.chk_tinycc, main.chk_is, main.chk_mcaf}
            Assert.All(sites, Sub(site) Assert.True(site.Checked))
            Assert.Equal({"Short URL", "Expand URL", "About"}, {main.Button1.Text, main.Button2.Text, main.KryptonButton1.Text})
        End Using
    End Sub

    <Fact>
    Sub AboutOpensAndOkClosesIt()
        Using main As New Form1
            main.Show()
            main.KryptonButton1.PerformClick()
            Dim about As Form2 = OpenForm(Of Form2)()
            Assert.Equal("Product Name : Micro Shortener", about.LabelProductName.Text)
            Assert.NotNull(about.LogoPictureBox.Image)
            about.OKButton.PerformClick()
            Assert.Null(OpenForm(Of Form2)())
        End Using
    End Sub

    <Fact>
    Sub PopupCopiesItsListToTheClipboardAndCloses()
        Dim popup As New Frm
        popup.Show()
        popup.txt_url.Text = "http://is.gd/1" & vbNewLine & "http://ow.ly/1"
        popup.Button1.PerformClick()
        Assert.Equal("http://is.gd/1" & vbNewLine & "http://ow.ly/1", Clipboard.GetText())
        ' The copy button closes and disposes the popup, so the popup is made without Using.
        Assert.True(popup.IsDisposed)
    End Sub

    <Fact>
    Sub PopupOpacityFollowsTheMouse()
        Using popup As New Frm
            popup.Show()
            ' The popup opens at 0.2 opacity, goes to 1 on enter and drops to 0.3 on leave rather
            ' than back to 0.2.
            Assert.Equal(0.2, popup.Opacity, 2)
            Mouse(popup, "OnMouseEnter")
            Assert.Equal(1, popup.Opacity, 2)
            Mouse(popup, "OnMouseLeave")
            Assert.Equal(0.3, popup.Opacity, 2)
            Mouse(popup.txt_url, "OnMouseEnter")
            Assert.Equal(1, popup.Opacity, 2)
            ' Leaving a child control changes the popup's own opacity too.
            Mouse(popup.Button1, "OnMouseLeave")
            Assert.Equal(0.3, popup.Opacity, 2)
        End Using
    End Sub
End Class
