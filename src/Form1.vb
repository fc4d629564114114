' Takes a long URL typed into the form, normalises and checks it, then sends it to each
' URL-shortening service whose checkbox is ticked, collecting the returned short links in a hidden
' list. The services are called one after another, synchronously and in a fixed order. Most return
' a plain-text or JSON body that is trimmed or cut apart with string operations; bit.ly goes
' through the shorten overloads, which build a query from the login fields and parse an XML reply.
' Once every selected service has answered, the links are joined one per line into a new Frm
' window. A second button sends the URL to the longurl expansion service and shows the expanded
' address in a message box.
Imports bitly.bitly
Imports System.Xml
Imports System.Net
Imports System.Text
Imports System.IO
Public Class Form1
#Region ""

    Private CKey, Cntrlkey As Boolean
#End Region

#Region ""

    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vkey As Long) As Integer

#End Region
    ''' <summary>
    ''' The login and API key are joined into every bit.ly query that shorten builds.
    ''' </summary>
    Private our_login As String = "YOUR_BITLY_LOGIN"
    Private our_apiKey As String = "YOUR_BITLY_API_KEY"
    ''' <summary>
    ''' XML is requested because shorten parses the reply with XDocument.Parse; any other reply
    ''' format would throw there.
    ''' </summary>
    Private Const bly_format As String = "format=xml"
    Private Const bly_path As String = "http://api.bit.ly/v3/"

    ''' <summary>
    ''' Every selected service runs inside one Try, so an exception from any of them skips the
    ''' services after it, and no result window is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fileReader As System.IO.StreamReader
        ' Created only in code and never displayed; it holds the results in the order the services
        ' are called.
        Dim urlList As New ListBox
        Dim tinyurl As String

        ' Allert if user nothing to input
        If txturl.Text = Nothing Then
            ' In VB, comparing a string to Nothing is also true for an empty string, so a blank
            ' box is caught here.
            MessageBox.Show("Enter URL", "URL is empty", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txturl.Focus()
            Exit Sub
        End If

        ' Check user input avalid url
        If txturl.Text.StartsWith("www") Then
            txturl.Text = "http://" + txturl.Text
        End If

        ' Allert if no checkbox checked.
        If chk_bitly.Checked = False And chk_clicky.Checked = False And chk_goo.Checked = False _
            And chk_is.Checked = False And chk_mcaf.Checked = False And chk_ow.Checked = False _
            And chk_tiny.Checked = False And chk_tinycc.Checked = False Then

            ' The condition uses And, so every checkbox is read; the warning appears only when
            ' none is ticked.
            MessageBox.Show("Select shortner sites..", "No Site Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not (txturl.Text.StartsWith("http://") Or txturl.Text.StartsWith("https://")) Then
            MessageBox.Show(Chr(34) + txturl.Text + Chr(34) + " Not avalid URL", "Not avalid URL", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txturl.Focus()
            Exit Sub
        Else

            ' Clear list
            urlList.Items.Clear()

            ' Exception Handling 
            Try

                If chk_tiny.Checked = True Then
                    'tinyurl.com short .. start
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://tinyurl.com/api-create.php?url=" + Uri.EscapeDataString(Trim(txturl.Text))
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    resultText = Trim(resultText)
                    urlList.Items.Add(resultText)
                    'tinyurl.com short .. end
                End If

                If chk_bitly.Checked = True Then
                    ' Uses the string overload of shorten, which returns only the URL field of the
                    ' parsed bit.ly result.
                    urlList.Items.Add(shorten(txturl.Text)) ' bitly.com short
                End If

                If chk_goo.Checked = True Then
                    'google.com short .. start
                    Dim googleUrl As String
                    googleUrl = "https://www.googleapis.com/urlshortener/v1/url?fields=id"
                    Dim utf8 As New UTF8Encoding
                    Dim goo_request As HttpWebRequest = DirectCast(WebRequest.Create(googleUrl), HttpWebRequest)
                    ' The body is JSON with a single-quoted value, and the order of escaping
                    ' matters: a'b becomes a\'b. Escaping quotes first would turn a'b into a\'b
                    ' and then a\\'b, and the doubled backslash would let the quote end the
                    ' string.
                    Dim byteArray As Byte() = utf8.GetBytes("{'longUrl': '" + txturl.Text.Replace("\", "\\").Replace("'", "\'") + "'}")
                    goo_request.ContentType = "application/json"
                    ' This is the UTF-8 byte count, which exceeds the character count when the URL
                    ' holds non-ASCII characters. It must be set before GetRequestStream is
                    ' called.
                    goo_request.ContentLength = byteArray.Length
                    goo_request.KeepAlive = True
                    goo_request.Method = "POST"
                    Dim gooDataStream As Stream = goo_request.GetRequestStream()
                    gooDataStream.Write(byteArray, 0, byteArray.Length)
                    Dim goo_response As HttpWebResponse = DirectCast(goo_request.GetResponse(), HttpWebResponse)
                    Dim gooStreamReader As New System.IO.StreamReader(goo_response.GetResponseStream())
                    Dim gooResultText As String = gooStreamReader.ReadToEnd()
                    goo_response.Close()
                    tinyurl = Replace(Replace(Replace(Replace(Replace(gooResultText, Chr(34), ""), "}", ""), "{", ""), ":", "", 1, 1), "id", "", 1, 1).Trim()
                    urlList.Items.Add(tinyurl)
                    'google.com short .. End
                End If

                If chk_clicky.Checked = True Then
                    'clicky.me short .. start
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://clicky.me/app/api?username=syrito&password=YOUR_CLICKY_PASSWORD&url=" + Uri.EscapeDataString(Trim(txturl.Text))
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    tinyurl = resultText.Trim()
                    urlList.Items.Add(tinyurl)
                    'clicky.me short .. end
                End If

                If chk_ow.Checked = True Then
                    'ow.ly .. start
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://ow.ly/api/1.1/url/shorten?apiKey=YOUR_OWLY_API_KEY&longUrl=" + Uri.EscapeDataString(Trim(txturl.Text))
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    ' Splits on the key name, so parts(1) is the text after the first "shortUrl".
                    ' If the key is absent, parts has one element, and parts(1) throws into the
                    ' Catch below.
                    Dim parts() As String = Split(resultText, "shortUrl")
                    tinyurl = parts(1).Replace(Chr(34), "").Replace("\", "").Replace("}", "")
                    tinyurl = Replace(tinyurl, ":", "", 1, 1)
                    tinyurl = tinyurl.Trim()
                    urlList.Items.Add(tinyurl)
                    'ow.ly short .. end
                End If

                If chk_tinycc.Checked = True Then
                    'tinycc url
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://tiny.cc/?c=rest_api&m=shorten&version=2.0.3&&longUrl=" + Uri.EscapeDataString(Trim(txturl.Text)) + "&login=syrito&apiKey=YOUR_TINYCC_API_KEY"
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    Dim parts() As String = Split(resultText, "short_url")
                    ' Cutting at the first comma keeps only the value that follows "short_url".
                    ' Without it, the later fields of the reply would stay attached to the link.
                    Dim fields() As String = Split(parts(1), ",")
                    tinyurl = fields(0).Replace(Chr(34), "").Replace("\", "").Replace("}", "")
                    tinyurl = Replace(tinyurl, ":", "", 1, 1)
                    tinyurl = tinyurl.Trim()
                    urlList.Items.Add(tinyurl)
                End If

                If chk_is.Checked = True Then
                    'is.gd short..start
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://is.gd/create.php?format=simple&url=" + Uri.EscapeDataString(Trim(txturl.Text))
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    tinyurl = resultText.Trim()
                    urlList.Items.Add(tinyurl)
                    'is.gd short..end
                End If

                If chk_mcaf.Checked = True Then

                    'mcaf.ee short.start
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    tinyurl = "http://mcaf.ee/api/shorten?input_url=" + Uri.EscapeDataString(Trim(txturl.Text)) + "&format=text"
                    wwwUrl = System.Net.WebRequest.Create(tinyurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    tinyurl = resultText.Trim()
                    urlList.Items.Add(tinyurl)
                    'mcaf.ee short.end
                End If


                ' The window is built only after every selected service has returned without an
                ' exception.
                Dim resultForm As New Frm
                resultForm.Show()
                ' The window is placed 267 pixels in from the right and 200 up from the bottom of
                ' the working area. On a 1920 by 1040 working area that is (1653, 840).
                resultForm.Location = New Point(My.Computer.Screen.WorkingArea.Width - 267, My.Computer.Screen.WorkingArea.Height - 200)
                Dim i As Integer
                For i = 0 To urlList.Items.Count - 1 Step 1
                    ' Items whose text is empty are skipped, because comparing to Nothing also
                    ' matches "". The first kept link fills the box, and each later one is added
                    ' after a newline, so no blank first line appears.
                    If Not urlList.Items(i).ToString = Nothing Then
                        If resultForm.txt_url.Text = "" Then
                            resultForm.txt_url.Text = urlList.Items(i)

                        Else
                            resultForm.txt_url.Text = resultForm.txt_url.Text + vbNewLine & urlList.Items(i)
                        End If
                    End If
                Next i
                resultForm.Text = txturl.Text

                ' Exception Handling End
            Catch ex As Exception
                ' Collects every web, parsing or index error from any service; links gathered
                ' before the failure are discarded.
                MessageBox.Show(ex.Message, "Unknow Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a GET query from the fixed path, the credentials and the format, then appends each
    ''' optional parameter only when it is non-empty. Only Long_URL is percent-escaped; Domain,
    ''' x_login and x_apiKey are appended verbatim and must already be safe inside a query string.
    ''' </summary>
    Public Function shorten(ByVal ToShorten As bly_shorten_parameters) As bly_shorten_results

        Dim ret As New bly_shorten_results()

        Dim client As System.Net.WebClient = New WebClient()
        Dim shorten_url As String
        shorten_url = bly_path + "shorten?login=" + our_login + "&apiKey=" + our_apiKey + "&" + bly_format

        If ToShorten.Long_URL <> String.Empty Then
            shorten_url += "&longUrl=" + Uri.EscapeDataString(ToShorten.Long_URL)
        End If

        If ToShorten.Domain <> String.Empty Then
            shorten_url += "&domain=" + ToShorten.Domain
        End If

        If ToShorten.x_login <> String.Empty Then
            shorten_url += "&x_login=" + ToShorten.x_login
        End If

        If ToShorten.x_apiKey <> String.Empty Then
            shorten_url += "&x_apiKey=" + ToShorten.x_apiKey
        End If

        ' DownloadString blocks until the reply arrives, and network errors propagate to the
        ' caller's Catch.
        Dim x_result As String = client.DownloadString(shorten_url)
        Dim xml_result As XDocument = XDocument.Parse(x_result)

        ' The data fields are read only when status_code is "200". Otherwise only the status code
        ' and text are filled, and URL keeps whatever the new result object holds. A missing
        ' element raises a null reference exception rather than returning a status.
        If xml_result.Root.Element("status_code").Value = "200" Then
            ret.URL = xml_result.Root.Element("data").Element("url").Value
            ret.Hash = xml_result.Root.Element("data").Element("hash").Value
            ret.Global_Hash = xml_result.Root.Element("data").Element("global_hash").Value
            ret.Long_URL = xml_result.Root.Element("data").Element("long_url").Value
            ret.New_Hash = xml_result.Root.Element("data").Element("new_hash").Value

            ret.Status.Status_Code = xml_result.Root.Element("status_code").Value
            ret.Status.Status_txt = xml_result.Root.Element("status_txt").Value
        Else
            ret.Status.Status_Code = xml_result.Root.Element("status_code").Value
            ret.Status.Status_txt = xml_result.Root.Element("status_txt").Value
        End If
        Return ret

    End Function

    ''' <summary>
    ''' Wraps the URL in a parameters object with only Long_URL set, so none of the optional query
    ''' parameters are added.
    ''' </summary>
    Public Function shorten(ByVal ToShorten As String) As String

        Dim query As New bly_shorten_parameters()
        query.Long_URL = ToShorten

        Return shorten(query).URL


    End Function

    ''' <summary>
    ''' Repeats the empty check and www prefixing of Button1_Click. A URL without an http or https
    ''' scheme is then ignored without any message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txturl.Text = Nothing Then
            MessageBox.Show("Enter URL", "URL is empty", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txturl.Focus()
            Exit Sub
        End If

        If txturl.Text.StartsWith("www") Then
            txturl.Text = "http://" + txturl.Text
        End If

        If txturl.Text.StartsWith("http://") Or txturl.Text.StartsWith("https://") Then
            Try
                ' Expansion runs only when the mcaf.ee checkbox is ticked; the other checkboxes
                ' have no effect here.
                If chk_mcaf.Checked = True Then
                    'mcaf.ee expand..start
                    Dim fileReader As System.IO.StreamReader
                    Dim expandurl As String
                    Dim wwwUrl As System.Net.WebRequest
                    Dim response As System.Net.WebResponse
                    ' Create the web request  
                    expandurl = "http://api.longurl.org/v2/expand?url=" + Uri.EscapeDataString(Trim(txturl.Text)) + "&format=json"

                    wwwUrl = System.Net.WebRequest.Create(expandurl)
                    ' Get a response 
                    response = wwwUrl.GetResponse()
                    fileReader = New System.IO.StreamReader(response.GetResponseStream())
                    ' Read the stream 
                    Dim resultText As String = fileReader.ReadToEnd
                    response.Close()
                    Dim parts() As String = Split(resultText, "long-url")
                    expandurl = (parts(1).Replace(Chr(34), "").Replace("\", "").Replace("}", "")).Replace("{", "")
                    expandurl = Replace(expandurl, ":", "", 1, 1)
                    expandurl = Trim(expandurl)
                    MessageBox.Show(expandurl, "URL", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    'mcaf.ee .. end

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Unknow Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Shows the default instance of Form2; repeated clicks show that same instance rather than
        ' creating a new one.
        Form2.Show()
    End Sub
End Class
