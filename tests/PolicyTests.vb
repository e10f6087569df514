''' <summary>
''' Checks that the page reads and writes the stored policies: policy 1 shows its stored values, a
''' save on policy 2 keeps the changed fields, an empty name or a cancel leaves policy 2 as it was,
''' and the section check boxes enable their fields after a postback. Only policy 2 is written to,
''' and each write is checked by opening the page again, so policy 1 stays as the generate tests
''' read it.
''' </summary>
Public Class PolicyTests
    Inherits BrowserTests

    Public Sub New(browser As Browser)
        MyBase.New(browser)
    End Sub

    <Fact>
    Public Sub OpenShowsTheStoredPolicy()
        browser.Open("?PasswordGeneratorID=1")
        Assert.Equal("Standard", browser.Field("GeneratorLabel").Text)
        Assert.Equal("Mixed characters for user accounts", browser.Value("GeneratorDescription"))
        Assert.Equal({"8", "12", "!@#$%^&*", "()[]{}", "ullllnnnnssss", "2", "6"},
                     {browser.Value("MinLength"), browser.Value("MaxLength"), browser.Value("SpecialChars"), browser.Value("BracketChars"), browser.Value("Pattern"), browser.Value("NumberOfWords"), browser.Value("MaxWordLength")})
        Assert.Equal({True, True, False, False, False, True, True},
                     {browser.Ticked("IncludeAlphaSpecial"), browser.Ticked("IncludeHigherAlphaRatio"), browser.Ticked("IncludeAmbiguousChars"), browser.Ticked("IncludeBrackets"),
                      browser.Ticked("IncludeWordPhrases"), browser.Ticked("PrefixAppend_0"), browser.Ticked("SeparateWords_0")})
    End Sub

    <Fact>
    Public Sub SaveStoresTheChangedFields()
        browser.Open("?PasswordGeneratorID=2")
        ' The name holds markup characters, and the label must show them back exactly as typed.
        browser.Type("GeneratorName", "Renamed & <saved>")
        browser.ShowTab("Alphanumerics & Special Characters")
        ' The alphanumeric section is turned on by a postback only when it is off, so the fields
        ' typed into next are enabled.
        If Not browser.Ticked("IncludeAlphaSpecial") Then browser.PostBack("IncludeAlphaSpecial")
        browser.Type("MaxLength", "9")
        browser.Type("BracketChars", "<>[]")
        browser.Tick("IncludeAmbiguousChars", False)
        browser.ShowTab("Word Phrases")
        browser.Field("SeparateWords_2").Click()
        browser.ShowTab("Generate Passwords")
        browser.Type("NoPasswords", "3")
        browser.PostBack("SaveButton")

        browser.Open("?PasswordGeneratorID=2")
        Assert.Equal("Renamed & <saved>", browser.Field("GeneratorLabel").Text)
        Assert.Equal({"9", "<>[]"}, {browser.Value("MaxLength"), browser.Value("BracketChars")})
        Assert.Equal({True, False, True}, {browser.Ticked("IncludeAlphaSpecial"), browser.Ticked("IncludeAmbiguousChars"), browser.Ticked("SeparateWords_2")})
    End Sub

    <Fact>
    Public Sub AnEmptyNameIsRefusedAndStoresNothing()
        browser.Open("?PasswordGeneratorID=2")
        Dim stored = browser.Value("GeneratorName")
        browser.Type("GeneratorDescription", "Not stored")
        browser.Type("GeneratorName", "")
        browser.ShowTab("Generate Passwords")
        browser.Type("NoPasswords", "3")
        ' A plain click lets the browser's own validation run, and that raises an alert instead of
        ' posting the form.
        browser.Field("SaveButton").Click()
        Dim alert = browser.Driver.SwitchTo().Alert()
        Assert.Contains("Password Generator Name is a required field", alert.Text)
        alert.Accept()
        ' The form is then posted without the browser's checks, so the server must refuse the
        ' empty name on its own.
        browser.PostBack("SaveButton", checkless:=True)

        browser.Open("?PasswordGeneratorID=2")
        Assert.Equal(stored, browser.Value("GeneratorName"))
        ' The description typed earlier must not be stored either, so a refused save stores no
        ' field at all.
        Assert.NotEqual("Not stored", browser.Value("GeneratorDescription"))
    End Sub

    <Fact>
    Public Sub CancelStoresNothing()
        browser.Open("?PasswordGeneratorID=2")
        Dim stored = browser.Value("GeneratorName")
        browser.Type("GeneratorName", "Cancelled")
        browser.PostBack("CancelButton")
        ' Cancel must bring back the stored name after its postback, and opening the page again
        ' shows that nothing was saved.
        Assert.Equal(stored, browser.Value("GeneratorName"))
        browser.Open("?PasswordGeneratorID=2")
        Assert.Equal(stored, browser.Value("GeneratorName"))
    End Sub

    <Fact>
    Public Sub SectionCheckBoxesEnableTheFieldsTheyGovern()
        browser.Open("?PasswordGeneratorID=1")
        ' Policy 1 opens with the alphanumeric section on and pattern and word phrases off, so of
        ' these three fields only SpecialChars is enabled.
        Assert.Equal({True, False, False}, {browser.Field("SpecialChars").Enabled, browser.Field("Pattern").Enabled, browser.Field("NumberOfWords").Enabled})
        browser.ShowTab("Alphanumerics & Special Characters")
        browser.PostBack("GeneratePattern")
        browser.ShowTab("Word Phrases")
        browser.PostBack("IncludeWordPhrases")
        browser.ShowTab("Alphanumerics & Special Characters")
        Assert.Equal({True, True, True}, {browser.Field("SpecialChars").Enabled, browser.Field("Pattern").Enabled, browser.Field("SeparateWords_1").Enabled})
        ' Turning the alphanumeric section off disables its fields, the pattern included, while
        ' the word phrase fields stay enabled.
        browser.PostBack("IncludeAlphaSpecial")
        Assert.Equal({False, False, False, True}, {browser.Field("SpecialChars").Enabled, browser.Field("MinLength").Enabled,
                                                   browser.Field("Pattern").Enabled, browser.Field("MaxWordLength").Enabled})
    End Sub
End Class
