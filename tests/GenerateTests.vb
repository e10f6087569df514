Imports System.Text.RegularExpressions

Public Class GenerateTests
    Inherits BrowserTests

    ''' <summary>Every character class and the higher ratio off, so that a test turns on only what it checks.</summary>
    Private Const NothingTicked = "LowerCaseChars=false;UpperCaseChars=false;NumberChars=false;IncludeSpecialChars=false;IncludeBrackets=false;IncludeHigherAlphaRatio=false;"

    Public Sub New(browser As Browser)
        MyBase.New(browser)
    End Sub

    ''' <summary>
    ''' Opens policy 1, applies "id=value;..." in order (the section check boxes post back, so they come
    ''' first), generates 20 passwords, spelled with spell, and returns the lines of the box.
    ''' </summary>
    Private Function Generate(settings As String, Optional spell As Boolean = False, Optional count As String = "20") As String()
        browser.Open()
        ' Empty entries are dropped, so an empty settings string or a trailing ';' applies
        ' nothing.
        For Each setting In settings.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts = setting.Split({"="c}, 2)
            ' These three check boxes post back when toggled, so each is clicked through PostBack
            ' only when its state differs from the wanted one; ToLower turns True into 'true' so
            ' it compares with the setting's value.
            If {"IncludeAlphaSpecial", "IncludeWordPhrases", "GeneratePattern"}.Contains(parts(0)) Then
                If browser.Ticked(parts(0)).ToString().ToLower() <> parts(1) Then browser.PostBack(parts(0))
            Else
                ' Every other field is set through script, which reaches fields on hidden tabs and
                ' raises no events or postbacks; a check box or radio button is ticked only when
                ' the value is exactly 'true'.
                DirectCast(browser.Driver, IJavaScriptExecutor).ExecuteScript(
                    "var field = document.getElementById(arguments[0]);" &
                    "if (field.type == 'checkbox' || field.type == 'radio') field.checked = arguments[1] == 'true'; else field.value = arguments[1];",
                    parts(0), parts(1))
            End If
        Next
        browser.ShowTab("Generate Passwords")
        browser.Type("NoPasswords", count)
        browser.PostBack(If(spell, "SpellButton", "GenerateButton"))
        ' Empty lines are dropped, so an empty box gives an empty array.
        Return browser.Value("RandomPasswords").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Sub AllMatch(pattern As String, passwords As String())
        Assert.Equal(20, passwords.Length)
        Assert.All(passwords, Sub(password) Assert.Matches(pattern, password))
    End Sub

    <Fact>
    Public Sub GenerateFillsTheBoxWithThePolicysPasswords()
        browser.Open()
        browser.ShowTab("Generate Passwords")
        browser.Type("NoPasswords", "20")
        browser.PostBack("GenerateButton")
        Assert.True(browser.Field("RandomPasswords").Displayed)
        ' Policy 1 stores lengths 8 to 12 and the specials !@#$%^&*, and the expected classes
        ' leave out l, o, I, O, 0 and 1; this split keeps empty entries, so a stray trailing
        ' newline would make more than 20 lines and fail the count.
        AllMatch("^[a-km-np-zA-HJ-Z2-9!@#$%^&*]{8,12}$", browser.Value("RandomPasswords").Split({vbLf}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub GenerateAndSpellFollowsEachPasswordWithItsSpelling()
        Dim digitNames = {"zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine"}
        Dim lines = Generate("GeneratePattern=true;Pattern=luns;SpecialChars=#", spell:=True)
        ' Pattern luns gives a lowercase letter, an uppercase letter, a digit and the only special
        ' allowed, #; after a tab, each line holds one word per character, with a word in each
        ' letter's case, the digit's name and then hash.
        AllMatch("^[a-z][A-Z][0-9]#\t[a-z]+ [A-Z]+ [a-z]+ hash$", lines)
        For Each line In lines
            Dim words = line.Split(vbTab)(1).Split(" "c)
            Assert.Equal(line(0), words(0)(0))
            Assert.Equal(line(1), words(1)(0))
            ' The digit's name is found by its offset from '0': for example, '7' gives index 7,
            ' which is 'seven'.
            Assert.Equal(digitNames(AscW(line(2)) - AscW("0"c)), words(2))
        Next
    End Sub

    <Fact>
    Public Sub SelectAllSelectsTheWholeBox()
        Generate("")
        browser.Field("SelectAllButton").Click()
        Dim selection = DirectCast(browser.Driver, IJavaScriptExecutor).ExecuteScript(
            "var box = document.getElementById('RandomPasswords');" &
            "return [document.activeElement == box, box.selectionStart == 0, box.selectionEnd == box.value.length, box.value.length > 0];")
        Assert.Equal({True, True, True, True}, DirectCast(selection, IEnumerable(Of Object)).Cast(Of Boolean)())
    End Sub

    <Fact>
    Public Sub LengthStaysWithinMinAndMax()
        AllMatch("^.{5,7}$", Generate("MinLength=5;MaxLength=7"))
        ' With the minimum above the maximum, exactly 7 characters are expected, so the minimum
        ' must win.
        AllMatch("^.{7}$", Generate("MinLength=7;MaxLength=5"))
    End Sub

    <Fact>
    Public Sub EachCharacterClassIsDrawnOnlyWhenTicked()
        AllMatch("^[a-km-np-z]{8,12}$", Generate(NothingTicked & "LowerCaseChars=true"))
        AllMatch("^[A-HJ-Z]{8,12}$", Generate(NothingTicked & "UpperCaseChars=true"))
        AllMatch("^[2-9]{8,12}$", Generate(NothingTicked & "NumberChars=true"))
        AllMatch("^[+=]{8,12}$", Generate(NothingTicked & "IncludeSpecialChars=true;SpecialChars=+="))
        AllMatch("^[<>]{8,12}$", Generate(NothingTicked & "IncludeBrackets=true;BracketChars=<>"))
    End Sub

    <Fact>
    Public Sub AmbiguousCharactersOnlyWhenIncludedAndExclusionsNever()
        ' Only numbers are ticked and 2 to 9 are excluded, so all that remains are 0 and 1, which
        ' IncludeAmbiguousChars brings in.
        AllMatch("^[01]{8,12}$", Generate(NothingTicked & "NumberChars=true;IncludeAmbiguousChars=true;PG_ExcludeChars=23456789"))
        ' Every lowercase letter except l, o and z is excluded here, and l and o are already left
        ' out as ambiguous, so only z remains.
        AllMatch("^z{8,12}$", Generate(NothingTicked & "LowerCaseChars=true;PG_ExcludeChars=abcdefghijkmnpqrstuvwxy"))
    End Sub

    <Fact>
    Public Sub HigherRatioKeepsAlphanumericsAhead()
        ' Eight special characters against the one letter z: without the ratio, specials would mostly win.
        Dim passwords = Generate(NothingTicked & "LowerCaseChars=true;PG_ExcludeChars=abcdefghijkmnpqrstuvwxy;" &
                                 "IncludeSpecialChars=true;SpecialChars=!@#$%^&*;IncludeHigherAlphaRatio=true;MinLength=2;MaxLength=9")
        ' More than half of each password must be z: a password of length 9, for example, needs at
        ' least 5, since 5 times 2 is 10, which is more than 9.
        Assert.All(passwords, Sub(password) Assert.True(password.Count(Function(c) c = "z"c) * 2 > password.Length, password))
    End Sub

    <Fact>
    Public Sub PatternDecidesEachCharacterWithoutAmbiguousOrExcludedOnes()
        AllMatch("^Z[a-km-np-z][2-9][!@#$%^&*]$", Generate("GeneratePattern=true;Pattern=ulns;PG_ExcludeChars=ABCDEFGHJKLMNOPQRSTUVWXY"))
    End Sub

    <Fact>
    Public Sub WordsAreSeparatedAndPlacedAsChosen()
        ' Word phrases are on, only numbers are ticked, and there are two words of at most five
        ' letters each.
        Const Digits = "IncludeWordPhrases=true;" & NothingTicked & "NumberChars=true;NumberOfWords=2;MaxWordLength=5;"
        ' Judging by the expected patterns, index 0 puts the words first joined by '-', index 1
        ' puts them last joined by a space, and index 2 sets them between digits with nothing
        ' between them, so the two words together give 2 to 10 letters.
        AllMatch("^[a-z]{1,5}-[a-z]{1,5}[2-9]{8,12}$", Generate(Digits & "PrefixAppend_0=true;SeparateWords_0=true"))
        AllMatch("^[2-9]{8,12}[a-z]{1,5} [a-z]{1,5}$", Generate(Digits & "PrefixAppend_1=true;SeparateWords_1=true"))
        AllMatch("^[2-9]+[a-z]{2,10}[2-9]+$", Generate(Digits & "PrefixAppend_2=true;SeparateWords_2=true"))
        ' With the alphanumeric section off, the password is only the two words.
        AllMatch("^[a-z]{1,5}-[a-z]{1,5}$", Generate("IncludeAlphaSpecial=false;" & Digits & "SeparateWords_0=true"))
        ' A maximum word length of 0 leaves no words, so only the digits remain.
        AllMatch("^[2-9]{8,12}$", Generate(Digits & "MaxWordLength=0"))
    End Sub

    <Fact>
    Public Sub AnEmptyNumberOfPasswordsGivesNone()
        ' An empty count gives an empty box, and the label check shows the page still holds policy
        ' 1 after the postback.
        Assert.Empty(Generate("", count:=""))
        Assert.Equal("Standard", browser.Field("GeneratorLabel").Text)
    End Sub
End Class
