''' <summary>
''' Requests the search help page from the running site through the shared Client and checks the
''' HTML it returns. One test matches fragments of the body, head and form. Another sends markup in
''' the query string and expects the request validation error page instead. A third requests every
''' stylesheet, script and image URL the page renders.
''' </summary>
Public Class PageTests

    <Fact>
    Public Async Function Page_renders_its_control_tree() As Task
        Dim response = Await Client.GetAsync(PageUri)
        Dim html = Await response.Content.ReadAsStringAsync()

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Matches("<img id=""Image2"" src=""[^""]*images/black-information-16.png""[^>]*/>&nbsp;Search Help</div>", html)
        Assert.Contains("Searches are not case sensitive.", html)
        Assert.Contains("<strong>Searched Fields</strong>", html)
        Assert.Contains("<li>All 10 Generic Fields</li>", html)
        Assert.Matches("<a id=""Button2"" class=""stLink2"" onclick=""CloseWnd\(\);return false;""[^>]*>Close</a>", html)
        ' Keeps only the HTML before the first </head>, so the next four checks prove that the
        ' stylesheet and the scripts sit in the head. If there is no </head>, IndexOf gives -1 and
        ' Substring throws.
        Dim head = html.Substring(0, html.IndexOf("</head>"))
        Assert.Matches("<link href=""[^""]*App_Themes/stylesheet-8000.css"" rel=""stylesheet""", head)
        Assert.Contains("<script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>", head)
        Assert.Contains("<script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>", head)
        Assert.Contains("function ResizeWindow()", head)
        Assert.Matches("<form method=""post"" action=""searchhelp.aspx"" id=""form1"">\s*<div class=""aspNetHidden"">\s*<input type=""hidden"" name=""__VIEWSTATE"" id=""__VIEWSTATE"" value=""[^""]+""", html)
    End Function

    <Fact>
    Public Async Function Markup_in_the_query_string_is_refused() As Task
        Dim response = Await Client.GetAsync(New Uri(PageUri, "?q=<script>"))
        Dim html = Await response.Content.ReadAsStringAsync()

        Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode)
        ' The error page names the refused field and echoes its value HTML-encoded, and none of
        ' the page's own text may appear.
        Assert.Contains("A potentially dangerous Request.QueryString value was detected from the client (q=&quot;&lt;script&gt;&quot;)", html)
        Assert.DoesNotContain("Search Help", html)
    End Function

    <Fact>
    Public Async Function Resources_answer_at_the_urls_the_page_renders() As Task
        Dim html = Await Client.GetStringAsync(PageUri)
        Dim urls = Regex.Matches(html, "<(?:link href|script type=""text/javascript"" src|img id=""Image2"" src)=""([^""]+)""").Select(Function(m) m.Groups(1).Value).ToList()

        ' Four matches the stylesheet, the two scripts and Image2 checked in the first test, so
        ' any further tag of these shapes breaks the count.
        Assert.Equal(4, urls.Count)
        For Each url In urls
            ' Relative URLs resolve against the help/ folder, and root-relative ones resolve
            ' against the site root.
            Dim response = Await Client.GetAsync(New Uri(PageUri, url))
            Assert.True(response.StatusCode = HttpStatusCode.OK, url & " answered " & CInt(response.StatusCode))
        Next
    End Function

End Class
