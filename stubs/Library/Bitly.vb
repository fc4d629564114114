' Stand-in for the bitly.bitly types, which no registry serves: the query and the reply of the
' bit.ly v3 shorten call, with the members that Form1 uses.
Namespace bitly.bitly

    Public Class bly_shorten_parameters
        Public Long_URL As String
        Public Domain As String
        Public x_login As String
        Public x_apiKey As String
    End Class

    Public Class bly_shorten_results
        Public URL As String
        Public Hash As String
        Public Global_Hash As String
        Public Long_URL As String
        Public New_Hash As String
        Public Status As New bly_status()
    End Class

    Public Class bly_status
        Public Status_Code As String
        Public Status_txt As String
    End Class
End Namespace
