' The kiosk's jobs, through the page on the running site. Hospital 01 is the kiosk registered for
' 127.0.0.1; hospital 02 is reached with a verificationcode, and no test issues tokens there.
Public Class KioskPageTests
    Implements IClassFixture(Of KioskSite)

    Private ReadOnly _site As KioskSite
    ''' <summary>
    ''' The code for the plain text U00102 under key type A, together with Slno=1, opens the page
    ''' for hospital 02.
    ''' </summary>
    Private ReadOnly _clinicQuery As String = "?verificationcode=" & KioskSite.VerificationCode("U00102") & "&Slno=1"

    Public Sub New(ByVal site As KioskSite)
        _site = site
    End Sub

    <Fact>
    Public Sub PageOpensWithItsThreeTokenBoxesTheirNumbersAndTheMessages()
        Dim kiosk As KioskPage = _site.Open("")
        ' Counts the class attributes of the token boxes.
        Assert.Equal(3, Regex.Matches(kiosk.Html, "class=""KioskBtnDiv""? ?""").Count)
        Assert.Equal(3, Regex.Matches(kiosk.Html, "<b>Click Here ?</b>").Count)
        Assert.All({"NR", "RV", "BR"}, Sub(kind) Assert.True(kiosk.NextToken(kind) > 0))
        Assert.Contains("Please keep your token slip until your number is called.", kiosk.Html)
    End Sub

    <Theory>
    <InlineData("NR")>
    <InlineData("RV")>
    <InlineData("BR")>
    Public Sub CreateButtonIssuesTheNextTokenOfItsKindOnly(ByVal kind As String)
        Dim kiosk As KioskPage = _site.Open("")
        ' All three numbers are taken before the click, so the loop can check that the other kinds
        ' did not move.
        Dim before = {"NR", "RV", "BR"}.ToDictionary(Function(k) k, Function(k) kiosk.NextToken(k))
        kiosk.PostBack("btn" & kind & "Create")
        ' The escaped slashes keep the date as dd/MM/yyyy under any culture, and the slip gets the
        ' number that was shown before the click.
        Assert.Contains($"ShowPrintPreview('{before(kind)}', '{kind}', '{Date.Today:dd\/MM\/yyyy}');", kiosk.Html)
        For Each k As String In before.Keys
            Assert.Equal(before(k) + If(k = kind, 1, 0), kiosk.NextToken(k))
        Next
        ' A new session reads from the database, so the issued token was stored and not only shown
        ' in this session.
        Assert.Equal(before(kind) + 1, _site.Open("").NextToken(kind))
    End Sub

    <Fact>
    Public Sub VerificationCodePutsThePageOnItsHospitalWithItsCaptionsAndStartTokens()
        Dim clinic As KioskPage = _site.Open(_clinicQuery)
        Assert.Equal(3, Regex.Matches(clinic.Html, "<b>Touch Here</b>").Count)
        Assert.Equal({100, 500, 900}, {clinic.NextToken("NR"), clinic.NextToken("RV"), clinic.NextToken("BR")})
    End Sub

    ' Setting 1 counts per hospital; 2, which the page carries in hdnTokengenType, counts across all hospitals.
    <Fact>
    Public Sub TokensAreCountedPerHospitalOrAcrossAllHospitals()
        Dim main As KioskPage = _site.Open("")
        ' An NR token at hospital 01 makes the NR counts of the two hospitals differ.
        main.PostBack("btnNRCreate")
        Dim clinic As KioskPage = _site.Open(_clinicQuery)
        Assert.Equal(100, clinic.NextToken("NR"))
        ' Posting the refresh button with setting 2 makes the clinic page count across all
        ' hospitals; because hospital 02 has no tokens, its next NR then equals hospital 01's.
        clinic.Fields("hdnTokengenType") = "2"
        clinic.PostBack("btnrefreshs")
        Assert.Equal(main.NextToken("NR"), clinic.NextToken("NR"))
    End Sub

    <Fact>
    Public Sub InTheBrowserTouchingABoxPrintsItsSlipWhileTheTickerMoves()
        Using browser As ChromeDriver = StartBrowser()
            browser.Navigate().GoToUrl(_site.Url)
            ' Both lambdas look up the DOM again on each call, so they read the page as it is
            ' after the click.
            Dim numbers = Function() browser.FindElements(By.ClassName("cssTNumber")).Select(Function(e) CInt(e.Text)).ToArray()
            Dim tickerAt = Function() browser.FindElement(By.Id("divData")).Location.X
            Dim before As Integer() = numbers()
            Dim tickerBefore As Integer = tickerAt()
            ' If the ticker's x position stays the same after half a second, the ticker has not
            ' moved.
            Threading.Thread.Sleep(500)
            Assert.NotEqual(tickerBefore, tickerAt())
            ' The second box is the RV box, which is why the slip is expected to say Revisit.
            browser.FindElements(By.ClassName("KioskBtnDiv"))(1).Click()
            Dim slipShown As New Support.UI.WebDriverWait(browser, TimeSpan.FromSeconds(10))
            ' The click's postback replaces the page while the wait polls, so stale element
            ' references are retried.
            slipShown.IgnoreExceptionTypes(GetType(StaleElementReferenceException))
            slipShown.Until(Function(page) page.FindElement(By.Id("CallingPageDiv")).Displayed)
            Assert.Equal({before(0), before(1) + 1, before(2)}, numbers())
            browser.SwitchTo().Frame(browser.FindElement(By.Id("CallingPageDiv")))
            Assert.Equal(before(1).ToString(), browser.FindElement(By.Id("TokenNo")).Text)
            Assert.Equal("Revisit", browser.FindElement(By.Id("TokenKind")).Text)
            Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), browser.FindElement(By.Id("TokenDate")).Text)
        End Using
    End Sub

    ' A kiosk that is neither registered nor given a code is shown the server's error.
    <Fact>
    Public Sub InTheBrowserAServerErrorIsShownToTheUser()
        Using browser As ChromeDriver = StartBrowser()
            browser.Navigate().GoToUrl(_site.Url & "?Slno=9")
            ' The error reaches the user as a browser alert.
            Assert.StartsWith("Error", browser.SwitchTo().Alert().Text)
        End Using
    End Sub

    Private Shared Function StartBrowser() As ChromeDriver
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--disable-component-update", "--disable-sync", "--no-first-run")
        Dim browser As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        ' Every FindElement call waits up to ten seconds for its element, which covers the page
        ' loads and postbacks.
        browser.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(10)
        Return browser
    End Function
End Class
