''' <summary>
''' Checks the page's frame in the browser: the heading and the four tab labels in order, that
''' clicking a tab shows only that tab's fields, and that after a postback both the tab in view and
''' markup characters typed into a field survive.
''' </summary>
Public Class PageTests
    Inherits BrowserTests

    Public Sub New(browser As Browser)
        MyBase.New(browser)
    End Sub

    <Fact>
    Public Sub OpensWithHeadingAndFourTabs()
        browser.Open()
        Assert.Contains("Edit Password Generator Policy", browser.Driver.FindElement(By.ClassName("title")).Text)
        Dim tabs = browser.Field("RadTabStrip1").FindElements(By.TagName("a")).Select(Function(link) link.Text)
        Assert.Equal({"Passwords Generator Details", "Generate Passwords", "Alphanumerics & Special Characters", "Word Phrases"}, tabs)
    End Sub

    <Fact>
    Public Sub ClickingATabShowsOnlyItsFields()
        browser.Open()
        Dim fieldOfTab As New Dictionary(Of String, String) From {
            {"Generate Passwords", "NoPasswords"}, {"Alphanumerics & Special Characters", "MinLength"},
            {"Word Phrases", "NumberOfWords"}, {"Passwords Generator Details", "GeneratorName"}}
        For Each tabText In fieldOfTab.Keys
            browser.ShowTab(tabText)
            For Each other In fieldOfTab
                ' The field of the tab just shown must be displayed, and the field of every other
                ' tab must be hidden.
                Assert.Equal(other.Key = tabText, browser.Field(other.Value).Displayed)
            Next
        Next
    End Sub

    <Fact>
    Public Sub TabInViewAndMarkupCharactersSurviveAPostback()
        browser.Open()
        browser.ShowTab("Alphanumerics & Special Characters")
        browser.Type("SpecialChars", "<>&#")
        ' The postback comes from a check box on this tab, so MinLength being displayed afterwards
        ' shows that the selected tab was posted and restored.
        browser.PostBack("IncludeAlphaSpecial")
        Assert.True(browser.Field("MinLength").Displayed)
        Assert.Equal("<>&#", browser.Value("SpecialChars"))
    End Sub
End Class
