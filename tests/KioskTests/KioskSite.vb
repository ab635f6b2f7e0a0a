' Starts the site as the README does (start.sh, on 127.0.0.1:8090) on a new database, for the tests of one class.
Public Class KioskSite
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../../.."))
    Public ReadOnly Url As String = "http://127.0.0.1:8090/TV/TVQueryManagementSys.aspx"
    Private ReadOnly _site As Process

    Public Sub New()
        File.Delete(Path.Combine(Root, "src/App_Data/Kiosk.db"))
        Dim start As New ProcessStartInfo("bash", Path.Combine(Root, "start.sh")) With {.RedirectStandardOutput = True}
        start.Environment("PORT") = "8090"
        _site = Process.Start(start)
        Do
            Dim line As String = _site.StandardOutput.ReadLine()
            If line Is Nothing Then Throw New InvalidOperationException("start.sh stopped before the site was up")
            If line.StartsWith("Open ") Then Exit Do
        Loop
        _site.StandardOutput.ReadToEndAsync()
        Using client As New HttpClient
            For attempt As Integer = 1 To 120
                Try
                    If client.GetAsync(Url).Result.IsSuccessStatusCode Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Throw New TimeoutException("the site did not answer at " & Url)
    End Sub

    ' A kiosk's session with the page, driven over HTTP as a browser does.
    Public Function Open(ByVal query As String) As KioskPage
        Return New KioskPage(Url, query)
    End Function

    ' A verificationcode for the user and hospital, made with openssl as the README says, under the key of web.config.
    Public Shared Function VerificationCode(ByVal plainText As String) As String
        Dim settings = XDocument.Load(Path.Combine(Root, "src/web.config")).Descendants("add")
        Dim setting = Function(key As String) settings.First(Function(s) s.@key = key).@value
        Dim openssl As New ProcessStartInfo("bash", {"-c", $"printf '{plainText}' | openssl enc -aes-128-cbc -K {setting("DecriptKeyA")} -iv {setting("DecriptIVA")} | od -An -tx1 | tr -d ' \n'"}) With {.RedirectStandardOutput = True}
        Return Process.Start(openssl).StandardOutput.ReadToEnd()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _site.Kill(True)
    End Sub
End Class

' The page as a browser holds it: its cookies, its last HTML and the form fields that it posts back.
Public Class KioskPage
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    Private ReadOnly _url As String
    Public Html As String
    Public ReadOnly Fields As New Dictionary(Of String, String)

    Public Sub New(ByVal url As String, ByVal query As String)
        _url = url
        Read(_client.GetAsync(url & query).Result)
    End Sub

    ' Posts the form back as a click on the control does (__doPostBack), with the hidden fields that the page holds.
    Public Sub PostBack(ByVal eventTarget As String)
        Fields("__EVENTTARGET") = eventTarget
        Read(_client.PostAsync(_url, New FormUrlEncodedContent(Fields)).Result)
    End Sub

    ' The next token number that the page shows for the kind (NR, RV or BR).
    Public Function NextToken(ByVal kind As String) As Integer
        Return CInt(Regex.Match(Html, $"id=""div{kind}Count""[^>]*>Next Token <span class='cssTNumber'>(\d+)<").Groups(1).Value)
    End Function

    Private Sub Read(ByVal response As HttpResponseMessage)
        Html = response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
        Fields.Clear()
        For Each input As Match In Regex.Matches(Html, "<input [^>]*type=""hidden""[^>]*>")
            Dim name As Match = Regex.Match(input.Value, " name=""([^""]*)""")
            If name.Success Then Fields(name.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, " value=""([^""]*)""").Groups(1).Value)
        Next
    End Sub
End Class
