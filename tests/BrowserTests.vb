Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports Xunit

''' <summary>
''' The page in a browser: its markup and script, from the page's string resource, start
''' the server's actions. Debian's chromium and chromedriver; nothing is downloaded.
''' </summary>
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' One headless Chromium per test instance; xUnit builds a new instance for each fact, so every
    ''' test gets its own browser, which Dispose ends.
    ''' </summary>
    Private ReadOnly driver As ChromeDriver

    Public Sub New()
        ' Seed runs before the browser starts, so the page is driven against freshly loaded rows.
        Seed()
        ' The chromedriver in /usr/bin is used as it stands, so nothing has to be fetched when the
        ' service starts.
        Dim service As ChromeDriverService = ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver")
        service.SuppressInitialDiagnosticInformation = True
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless=new", "--no-sandbox", "--disable-dev-shm-usage", "--window-size=1400,1000")
        ' Sixty seconds is the limit for each single driver command, not for the whole test.
        driver = New ChromeDriver(service, options, TimeSpan.FromSeconds(60))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Quit closes the browser and ends the chromedriver process started for this instance.
        driver.Quit()
    End Sub

    Private Function Field(ByVal id As String) As String
        ' The DOM property gives the value the page's script last set, which the value attribute
        ' of the markup would not show.
        Return driver.FindElement(By.Id(id)).GetDomProperty("value")
    End Function

    Private Sub WaitUntil(ByVal condition As Func(Of IWebDriver, Boolean))
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(30))
        ' While a postback or the script redraws the page, the condition can hit missing or
        ' replaced elements; those are retried until the 30-second wait runs out.
        wait.IgnoreExceptionTypes(GetType(NoSuchElementException), GetType(StaleElementReferenceException))
        wait.Until(condition)
    End Sub

    <Fact>
    Public Sub EnterSearchesAndChoosingThePackageFillsTheRoomRent()
        driver.Navigate().GoToUrl(BaseUrl & "/IP/IpPackageBilling.aspx")
        ' Enter, not a button click, starts the search; the lower-case number comes back
        ' upper-cased below.
        driver.FindElement(By.Id("txtPatientID")).SendKeys("p1001" & Keys.Enter)
        WaitUntil(Function(d) Field("txtName") = "Anil Kumar")
        Assert.Equal("P1001", Field("txtPatientID"))
        Assert.Equal("IP1", Field("txtIpno"))
        Assert.Equal("P-201", Field("txtBed"))

        ' Clicking the description cell of the first package row is what chooses that package on
        ' the page.
        driver.FindElement(By.CssSelector("#tblPackage > tbody > tr .PkcDesc")).Click()
        ' The room rows arrive after the click, so the checks below wait for their checkboxes.
        WaitUntil(Function(d) d.FindElements(By.CssSelector("#tblRomDetl input.chkRom")).Count > 0)
        Assert.Equal("Knee Replacement", Field("txtPackname"))
        Assert.Equal("PK1", Field("hidPkcode"))
        Assert.True(driver.FindElement(By.Id("BillMainRom")).Displayed)
        Dim rooms As String = driver.FindElement(By.Id("tblRomDetl")).Text
        Assert.Contains("G-101", rooms)
        Assert.Contains("P-201", rooms)
    End Sub
End Class
