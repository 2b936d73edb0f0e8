Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>Uses the running site as a browser would: one session cookie, redirects followed.</summary>
Public Class Browser

    Public Const Root As String = "http://127.0.0.1:8080"
    Public Const DefaultUser As String = "UserCode=U1&UserName=NURSE&UserRealName=mary%20jones&Designation=HEAD%20NURSE&HoCode=H1&DoCode=D1"

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})

    ''' <summary>The path that the last request ended on.</summary>
    Public Property LastPath As String

    Public Function [Get](ByVal path As String) As String
        Return Send(New HttpRequestMessage(HttpMethod.Get, Root & path))
    End Function

    ''' <summary>Signs in through the sign-in stand-in, which then redirects to the start page.</summary>
    Public Function SignIn(Optional ByVal query As String = DefaultUser) As String
        Return [Get]("/Login.aspx?" & query)
    End Function

    ''' <summary>Posts the page's own hidden fields back through btnChangeDoctor, with the given fields changed.</summary>
    Public Function PostBack(ByVal page As String, ByVal changes As Dictionary(Of String, String), Optional ByVal async As Boolean = True) As String
        Dim fields As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(page, "<input[^>]*type=""hidden""[^>]*>")
            Dim name As Match = Regex.Match(m.Value, "name=""([^""]*)""")
            If name.Success Then fields(name.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(m.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        fields("__EVENTTARGET") = "ctl00$btnChangeDoctor"
        For Each change In changes
            fields("ctl00$" & change.Key) = change.Value
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, Root & "/Dietary/Default.aspx")
        If async Then
            fields("ctl00$ScriptManager_Master1") = "ctl00$Updatepanel_Master1|ctl00$btnChangeDoctor"
            fields("__ASYNCPOST") = "true"
            request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        End If
        request.Content = New FormUrlEncodedContent(fields)
        Return Send(request)
    End Function

    Private Function Send(ByVal request As HttpRequestMessage) As String
        Using response As HttpResponseMessage = _client.SendAsync(request).Result
            LastPath = response.RequestMessage.RequestUri.AbsolutePath
            Return response.Content.ReadAsStringAsync().Result
        End Using
    End Function

    ''' <summary>The inner text of the element with this id, white space folded.</summary>
    Public Shared Function Text(ByVal html As String, ByVal id As String) As String
        Dim m As Match = Regex.Match(html, "id=""" & id & """[^>]*>([^<]*)<")
        Return WebUtility.HtmlDecode(Regex.Replace(m.Groups(1).Value, "\s+", " ").Trim)
    End Function

    ''' <summary>The site's error log.</summary>
    Public Shared Function ErrorLog() As String
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "src", "web.config"))
            dir = dir.Parent
        Loop
        Dim log As String = Path.Combine(dir.FullName, "src", "App_Data", "ErrorLog.txt")
        Return If(File.Exists(log), File.ReadAllText(log), "")
    End Function

End Class
