' Short URL and Expand URL through Form1, with the services' stand-in running as http_proxy.
Public Class ShortenTests

    <Fact>
    Sub ShortUrlListsOneShortUrlPerSiteThatExpandsBack()
        Using main As New Form1
            main.Show()
            main.txturl.Text = "www.example.com/shorten?a=1&b=2#top"
            ' A Short URL click that succeeds shows no message box.
            Assert.Null(ClickAndReadBox(main.Button1))
            Dim popup As Frm = OpenForm(Of Frm)()
            Assert.Equal("http://www.example.com/shorten?a=1&b=2#top", popup.Text)
            ' There is one popup line for each checked site, in this order.
            Assert.Equal({"tinyurl.com", "bit.ly", "goo.gl", "clicky.me", "ow.ly", "tiny.cc", "is.gd", "mcaf.ee"},
                         popup.txt_url.Lines.Select(Function(url) New Uri(url).Host))
            ' Each short URL, and the long URL itself, must expand back to the long URL in a box
            ' captioned "URL".
            For Each url As String In popup.txt_url.Lines.Append(popup.Text)
                main.txturl.Text = url
                Assert.Equal({"URL", popup.Text}, ClickAndReadBox(main.Button2))
            Next
            popup.Close()
        End Using
    End Sub

    <Fact>
    Sub ShortenWithParametersReadsEveryFieldOnlyOnStatus200()
        Using main As New Form1
            Dim made As bly_shorten_results = main.shorten(New bly_shorten_parameters With {.Long_URL = "http://www.example.com/j", .Domain = "j.mp"})
            Assert.Equal({"200", "OK"}, {made.Status.Status_Code, made.Status.Status_txt})
            Assert.Equal("http://j.mp/" & made.Hash, made.URL)
            Assert.Equal({"http://www.example.com/j", "1"}, {made.Long_URL, made.New_Hash})
            Assert.NotNull(made.Global_Hash)
            ' The example.com domain is refused with status 500 and INVALID_DOMAIN, and URL and
            ' Hash then stay Nothing.
            Dim refused As bly_shorten_results = main.shorten(New bly_shorten_parameters With {.Long_URL = "http://www.example.com/j", .Domain = "example.com"})
            Assert.Equal({"500", "INVALID_DOMAIN"}, {refused.Status.Status_Code, refused.Status.Status_txt})
            Assert.Equal({Nothing, Nothing}, {refused.URL, refused.Hash})
        End Using
    End Sub

    <Fact>
    Sub ExpandUrlAsksNothingWhileMcafeeIsUnchecked()
        Using main As New Form1
            main.Show()
            main.chk_mcaf.Checked = False
            main.txturl.Text = "http://is.gd/1"
            ' With chk_mcaf unchecked, Expand URL shows no message box at all.
            Assert.Null(ClickAndReadBox(main.Button2))
        End Using
    End Sub

    <Fact>
    Sub BadInputShowsItsMessageAndNoPopup()
        Using main As New Form1
            main.Show()
            Assert.Equal({"URL is empty", "Enter URL"}, ClickAndReadBox(main.Button1))
            Assert.Equal({"URL is empty", "Enter URL"}, ClickAndReadBox(main.Button2))
            main.txturl.Text = "ftp://example.com"
            ' Messages are matched as the program spells them.
            Assert.Equal({"Not avalid URL", """ftp://example.com"" Not avalid URL"}, ClickAndReadBox(main.Button1))
            main.txturl.Text = "http://"
            Assert.Equal("Unknow Error!", ClickAndReadBox(main.Button1)(0))
            For Each site As CheckBox In main.GroupBox1.Controls.OfType(Of CheckBox)().Append(main.chk_bitly)
                site.Checked = False
            Next
            Assert.Equal({"No Site Selected", "Select shortner sites.."}, ClickAndReadBox(main.Button1))
            ' No refusal opens the popup.
            Assert.Null(OpenForm(Of Frm)())
        End Using
    End Sub
End Class
