' Talks HTTP to the site that "./site start" serves on 127.0.0.1:8080.
Public Class SiteTests
    ''' <summary>
    ''' Shared by every test, so relative paths such as "Error.aspx" resolve against this base
    ''' address.
    ''' </summary>
    Private Shared ReadOnly Client As New HttpClient With {
        .BaseAddress = New Uri("http://127.0.0.1:8080/"), .Timeout = TimeSpan.FromMinutes(2)}

    ''' <summary>
    ''' Group 1 captures the label's text up to the next tag, searched only after the element whose
    ''' id ends in MainAjaxPanel; [\s\S] lets the match cross line breaks.
    ''' </summary>
    Private Const ExceptionLabel As String = "id=""\w*MainAjaxPanel"">[\s\S]*ExceptionLabel"">([^<]+)</span>[\s\S]*</div>"
    ''' <summary>
    ''' Pages renders as a span because it has no URL, and its child list appears only because the
    ''' panel bar renders children of expanded items.
    ''' </summary>
    Private Const SiteMap As String = "<li><span>Pages</span><ul>\s*<li><a href=""/Error.aspx"">Error</a></li>"

    ''' <summary>
    ''' Returns group 1, or an empty string when the pattern has no group.
    ''' </summary>
    Private Shared Function Find(html As String, pattern As String) As String
        Dim found As Match = Regex.Match(html, pattern)
        Assert.True(found.Success, pattern)
        Return found.Groups(1).Value
    End Function

    Private Shared Async Function Read(response As HttpResponseMessage) As Task(Of String)
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return Await response.Content.ReadAsStringAsync()
    End Function

    ''' <summary>
    ''' Copies view state and event validation from the page so the server accepts the postback; the
    ''' .x and .y fields mark the image button as clicked.
    ''' </summary>
    Private Shared Async Function PostNextButton(html As String) As Task(Of String)
        Dim button As String = Find(html, "name=""([^""]*NextButton)""")
        Dim fields As New Dictionary(Of String, String) From {
            {"__VIEWSTATE", Find(html, "id=""__VIEWSTATE"" value=""([^""]*)""")},
            {"__EVENTVALIDATION", Find(html, "id=""__EVENTVALIDATION"" value=""([^""]*)""")},
            {button & ".x", "1"}, {button & ".y", "1"}}
        Return Await Read(Await Client.PostAsync("Error.aspx", New FormUrlEncodedContent(fields)))
    End Function

    <Fact>
    Public Async Function ErrorPageShowsTheTimeAfterThreeSeconds() As Task
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim html As String = Await Read(Await Client.GetAsync("Error.aspx"))
        ' Timed from before the request, so the whole response counts.
        Assert.True(watch.Elapsed >= TimeSpan.FromSeconds(3))
        Assert.Matches("<form [^>]*id=""\w*MasterForm""", html)
        Find(html, ExceptionLabel)
    End Function

    <Fact>
    Public Async Function NextButtonPostsBackAndLoadsTheTimeAgain() As Task
        Dim html As String = Await Read(Await Client.GetAsync("Error.aspx"))
        Assert.NotEqual(Find(html, ExceptionLabel), Find(Await PostNextButton(html), ExceptionLabel))
    End Function

    <Fact>
    Public Async Function PanelBarShowsTheSiteMapWithParentsOpen() As Task
        Dim html As String = Await Read(Await Client.GetAsync("Error.aspx"))
        Assert.Matches(SiteMap, html)
        ' The panel bar rebinds on every request, so the postback must render the same tree.
        Assert.Matches(SiteMap, Await PostNextButton(html))
    End Function
End Class
