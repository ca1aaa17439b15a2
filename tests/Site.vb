''' <summary>The site as site.sh starts it, at http://127.0.0.1:$PORT/.</summary>
Module Site

    Public ReadOnly BaseUri As New Uri("http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080") & "/")

    Public ReadOnly PageUri As New Uri(BaseUri, "help/searchhelp.aspx")

    Public ReadOnly Client As New HttpClient()

End Module
