Imports OpenQA.Selenium.Chrome

''' <summary>Headless Debian Chromium on the page that the start command serves.</summary>
Public Class Browser
    Implements IDisposable

    ''' <summary>
    ''' When PAGE_ADDRESS is set it replaces the default address, and Open appends its query to that
    ''' address, so the variable must not carry a query string of its own.
    ''' </summary>
    Public Shared ReadOnly Address As String =
        If(Environment.GetEnvironmentVariable("PAGE_ADDRESS"), "http://127.0.0.1:8080/admin/passwordgenerator/edit.aspx")

    Public ReadOnly Driver As IWebDriver

    Public Sub New()
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        ' With the implicit wait, each element lookup retries for up to five seconds, so fields
        ' that appear only after a postback are found without explicit waits, and a missing field
        ' costs five seconds before the lookup fails.
        Driver.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(5)
    End Sub

    Public Sub Open(Optional query As String = "?PasswordGeneratorID=1")
        Driver.Navigate().GoToUrl(Address & query)
    End Sub

    Public Function Field(id As String) As IWebElement
        Return Driver.FindElement(By.Id(id))
    End Function

    ''' <summary>
    ''' Clicks a control that posts back, or with checkless posts the form as from that control without
    ''' the browser's checks, and waits until the page has been replaced.
    ''' </summary>
    Public Sub PostBack(id As String, Optional checkless As Boolean = False)
        ' The old html element goes stale once the new page replaces it, so polling it every 100
        ' ms until StaleElementReferenceException shows that the postback has landed; after 30
        ' seconds the method returns anyway without raising an error.
        Dim oldPage = Driver.FindElement(By.TagName("html"))
        If checkless Then
            ' A form submit() call fires no onsubmit handlers and runs no client validation, so
            ' the server receives the post as if this control had raised it.
            DirectCast(Driver, IJavaScriptExecutor).ExecuteScript("theForm.__EVENTTARGET.value = arguments[0]; theForm.submit();", id)
        Else
            ' A click made through script also works on a control sitting on a tab that is not
            ' shown, where a Selenium click on a hidden element would fail.
            DirectCast(Driver, IJavaScriptExecutor).ExecuteScript("arguments[0].click();", Field(id))
        End If
        Dim deadline = DateTime.Now.AddSeconds(30)
        Do While DateTime.Now < deadline
            Try
                Dim unused = oldPage.Enabled
            Catch ex As StaleElementReferenceException
                Exit Do
            End Try
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Public Function Value(id As String) As String
        Return Field(id).GetAttribute("value")
    End Function

    Public Function Ticked(id As String) As Boolean
        Return Field(id).Selected
    End Function

    Public Sub Tick(id As String, wanted As Boolean)
        ' It clicks only when the state differs, so repeating the call leaves the box as wanted.
        If Ticked(id) <> wanted Then Field(id).Click()
    End Sub

    Public Sub Type(id As String, text As String)
        Field(id).Clear()
        Field(id).SendKeys(text)
    End Sub

    Public Sub ShowTab(text As String)
        Driver.FindElement(By.LinkText(text)).Click()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Driver.Quit()
    End Sub
End Class

''' <summary>Tests that share one browser.</summary>
Public MustInherit Class BrowserTests
    Implements IClassFixture(Of Browser)

    ''' <summary>
    ''' The class fixture gives every test in a class the same Browser, so each test opens the page
    ''' itself instead of relying on where the last test left it.
    ''' </summary>
    Protected ReadOnly browser As Browser

    Protected Sub New(browser As Browser)
        Me.browser = browser
    End Sub
End Class
