Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports Xunit

' Requests the page as ./start serves it: through nginx and fastcgi-mono-server4, compiled by ASP.NET.
Public Class BlockedIPAddressPageTests

    Private Const PageUrl As String = "http://127.0.0.1:8080/blockedipaddress.aspx"
    Private Const Shown As String = "is on a Blocked IP Address list"

    ' Its socket is bound to the given address, which the site then sees as the visitor's.
    Private Shared Function ClientFrom(address As String) As HttpClient
        ' The callback binds the IPv4 socket to the given address before connecting, so the server
        ' sees that address as the source. Port 0 lets the OS choose a free local port.
        Return New HttpClient(New SocketsHttpHandler With {
            .ConnectCallback = Function(context, token)
                                   Dim socket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                                   socket.Bind(New IPEndPoint(IPAddress.Parse(address), 0))
                                   socket.Connect(context.DnsEndPoint)
                                   ' Passing True makes the stream own the socket, so disposing
                                   ' the stream also closes the socket.
                                   Return New ValueTask(Of Stream)(New NetworkStream(socket, True))
                               End Function})
    End Function

    Private Shared Function Post(fields As Dictionary(Of String, String)) As HttpResponseMessage
        ' Each call uses a new client and blocks on Result, so no cookies or connections are
        ' shared between posts.
        Return New HttpClient().PostAsync(PageUrl, New FormUrlEncodedContent(fields)).Result
    End Function

    ' Only ReturnCSSStyling's block styles PageBackground in the head.
    Private Shared Function HeadHasSiteStyling(page As String) As Boolean
        ' If the page has no </head>, IndexOf returns -1 and Substring throws rather than
        ' returning False.
        Return page.Substring(0, page.IndexOf("</head>")).Contains(".PageBackground")
    End Function

    <Theory>
    <InlineData("127.0.0.1")>
    <InlineData("127.0.0.2")>
    Public Sub ShowsEachVisitorItsOwnAddressWithTheSiteStyling(address As String)
        Dim response = ClientFrom(address).GetAsync(PageUrl).Result
        Dim page = response.Content.ReadAsStringAsync().Result

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Contains("<strong>'" & address & "'</strong> " & Shown, page)
        Assert.True(HeadHasSiteStyling(page))
        Assert.DoesNotContain("<telerik:", page)
    End Sub

    <Fact>
    Public Sub PostbackKeepsTheSiteStylingThroughViewStateOnly()
        Dim first = New HttpClient().GetStringAsync(PageUrl).Result
        ' Takes the __VIEWSTATE hidden field from the first GET so it can be posted back.
        Dim viewState = Regex.Match(first, "id=""__VIEWSTATE"" value=""([^""]*)""").Groups(1).Value

        Dim withViewState = Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", ""}, {"__VIEWSTATE", viewState}})
        Dim withoutViewState = Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", ""}}).Content.ReadAsStringAsync().Result

        Assert.True(HeadHasSiteStyling(withViewState.Content.ReadAsStringAsync().Result))
        Assert.Contains(Shown, withoutViewState)
        ' The post without view state still shows the message but has no styling in the head.
        ' Together with the post above, this shows the styling is carried only by view state.
        Assert.False(HeadHasSiteStyling(withoutViewState))
    End Sub

    <Fact>
    Public Sub RefusesMarkupInAPostedField()
        Dim response = Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", ""}, {"comment", "<script>alert(1)</script>"}})

        ' The posted script markup must make the request fail with 500 before the message is
        ' rendered.
        Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode)
        Assert.DoesNotContain(Shown, response.Content.ReadAsStringAsync().Result)
    End Sub

End Class
