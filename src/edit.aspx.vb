' Lets a user edit one password generator policy, the row whose PasswordGeneratorID is in the
' query string, and try it out by generating sample passwords from the options currently on the
' form. On the first request LoadPolicy fills the fields from the row. On every load, the section
' check boxes enable or disable their fields and validators. Save writes each field back to the
' column named after its ID, then reloads the page. Generate and Spell build NoPasswords passwords
' by joining a character part (random or from a pattern) with a word phrase, all drawn from one
' shared Random under a lock.
Imports TelerikWebUI = Telerik.Web.UI
Imports System.Web.Configuration
Imports System.Web.UI.WebControls
Imports System.Web.Security
Imports System.DirectoryServices.AccountManagement
Imports System.Web.UI
Imports System.Data.SqlClient

Partial Class admin_passwordgenerator_edit
    Inherits System.Web.UI.Page

    Private Const LowerCase = "abcdefghijklmnopqrstuvwxyz", UpperCase = "ABCDEFGHIJKLMNOPQRSTUVWXYZ", Digits = "0123456789"
    ''' <summary>
    ''' Shared by every request to this page, which is why GeneratePasswords locks on it before any
    ''' draw.
    ''' </summary>
    Private Shared ReadOnly Random As New Random()
    ''' <summary>
    ''' Indexed by a letter's offset from 'a' in Spell, so its 26 entries must stay in alphabetical
    ''' order.
    ''' </summary>
    Private Shared ReadOnly Phonetic As String() = {"alpha", "bravo", "charlie", "delta", "echo", "foxtrot", "golf", "hotel", "india",
        "juliett", "kilo", "lima", "mike", "november", "oscar", "papa", "quebec", "romeo", "sierra", "tango", "uniform", "victor",
        "whiskey", "xray", "yankee", "zulu"}
    ''' <summary>
    ''' Read once, when the class is first used, so changes to words.txt take effect only after the
    ''' application restarts.
    ''' </summary>
    Private Shared ReadOnly WordList As String() = IO.File.ReadAllLines(Web.Hosting.HostingEnvironment.MapPath("~/App_Data/words.txt"))
    ''' <summary>
    ''' Indexed by the digit's offset from '0' in Spell.
    ''' </summary>
    Private Shared ReadOnly DigitNames As String() = {"zero", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine"}
    ''' <summary>
    ''' Spoken names for special characters; Spell returns any character missing here unchanged.
    ''' </summary>
    Private Shared ReadOnly CharacterNames As New Dictionary(Of Char, String) From {
        {"-"c, "dash"}, {"#"c, "hash"}, {"$"c, "dollar"}, {"!"c, "exclamation"}, {"@"c, "at"}, {"%"c, "percent"}, {"^"c, "caret"},
        {"&"c, "ampersand"}, {"*"c, "asterisk"}, {"("c, "left-parenthesis"}, {")"c, "right-parenthesis"}, {"["c, "left-bracket"},
        {"]"c, "right-bracket"}, {"{"c, "left-brace"}, {"}"c, "right-brace"}, {"<"c, "less-than"}, {">"c, "greater-than"},
        {"_"c, "underscore"}, {"+"c, "plus"}, {"="c, "equals"}, {"."c, "dot"}, {","c, "comma"}, {":"c, "colon"}, {";"c, "semicolon"},
        {"?"c, "question"}, {"/"c, "slash"}, {"\"c, "backslash"}, {"|"c, "pipe"}, {"~"c, "tilde"}, {"`"c, "backtick"},
        {"'"c, "apostrophe"}, {""""c, "quote"}, {" "c, "space"}}

    ' Mono's System.Web has no Control.ValidateRequestMode; requestValidationMode="2.0" in web.config does its work.
    Public Shadows Property ValidateRequestMode As ValidateRequestMode

    ''' <summary>
    ''' Mono's multiline TextBox writes a line break and then its text through the indenting writer, so the
    ''' passwords box would start with tabs; a writer that indents with nothing keeps its text as set.
    ''' </summary>
    Protected Overrides Function CreateHtmlTextWriter(writer As IO.TextWriter) As HtmlTextWriter
        Return New HtmlTextWriter(writer, "")
    End Function

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Mono's WebUIValidation.js lacks ValidatorEnable, which the Include check boxes call before they post back.
        ClientScript.RegisterClientScriptBlock(GetType(admin_passwordgenerator_edit), "ValidatorEnable",
            "function ValidatorEnable(validator, enable) { validator._enabled = enable; }", True)
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Loading only on the first request keeps posted edits from being overwritten by the
        ' stored values.
        If Not IsPostBack Then LoadPolicy()
        ' The three section check boxes post back on every click; their state as posted decides here, before validation.
        For Each field As WebControl In {MinLength, MaxLength, LowerCaseChars, UpperCaseChars, NumberChars, IncludeHigherAlphaRatio,
                IncludeAmbiguousChars, PG_ExcludeChars, IncludeSpecialChars, SpecialChars, IncludeBrackets, BracketChars, GeneratePattern,
                AS_MinLength_ExpressionsValidator, AS_MaxLength_ExpressionValidator, AS_MinLength_RequiredFieldValidator, AS_MaxLength_RequiredFieldValidator}
            ' A disabled validator does not run, so an unticked section cannot make IsValid false
            ' or block Save.
            field.Enabled = IncludeAlphaSpecial.Checked
        Next
        ' Pattern is only usable when both its section and GeneratePattern are ticked.
        Pattern.Enabled = IncludeAlphaSpecial.Checked AndAlso GeneratePattern.Checked
        For Each field As WebControl In {NumberOfWords, MaxWordLength, PrefixAppend, SeparateWords, WP_NumberWords_RegularExpressionValidator,
                WP_MaximumWords_RegularExpressionValidator, WP_NumberWords_RequiredFieldValidator, WP_MaximumWords_RequiredFieldValidator}
            field.Enabled = IncludeWordPhrases.Checked
        Next
    End Sub

    ''' <summary>The fields that a policy stores, each in the column named after the field's ID.</summary>
    Private Function PolicyFields() As WebControl()
        ' LoadPolicy and SaveButton_Click both rely on this list, so each ID must match a column.
        ' Each control must be a CheckBox, RadioButtonList or TextBox, because anything else is
        ' cast to TextBox. The order here sets the order of the SET clause.
        Return {GeneratorName, GeneratorDescription, IncludeAlphaSpecial, MinLength, MaxLength, LowerCaseChars, UpperCaseChars, NumberChars,
            IncludeHigherAlphaRatio, IncludeAmbiguousChars, PG_ExcludeChars, IncludeSpecialChars, SpecialChars, IncludeBrackets, BracketChars,
            GeneratePattern, Pattern, IncludeWordPhrases, NumberOfWords, MaxWordLength, PrefixAppend, SeparateWords}
    End Function

    ''' <summary>
    ''' The connection is already open and travels with the command, so the caller must close it.
    ''' LoadPolicy does this through CloseConnection, Save through its Using. CInt throws when the
    ''' query-string value is missing or not a number.
    ''' </summary>
    Private Function OpenPolicyCommand(sql As String) As SqlCommand
        Dim connection As New SqlConnection(WebConfigurationManager.ConnectionStrings("PasswordGenerators").ConnectionString)
        Dim command As New SqlCommand(sql, connection)
        command.Parameters.AddWithValue("@PasswordGeneratorID", CInt(Request.QueryString("PasswordGeneratorID")))
        connection.Open()
        Return command
    End Function

    Private Sub LoadPolicy()
        Using command = OpenPolicyCommand("SELECT * FROM PasswordGenerators WHERE PasswordGeneratorID = @PasswordGeneratorID"),
              reader = command.ExecuteReader(Data.CommandBehavior.CloseConnection)
            ' With no matching row, the fields keep their markup defaults.
            If Not reader.Read() Then Return
            For Each field In PolicyFields()
                If TypeOf field Is CheckBox Then
                    ' CBool and CStr throw on DBNull.Value, so a null in any policy column makes
                    ' the load fail.
                    DirectCast(field, CheckBox).Checked = CBool(reader(field.ID))
                ElseIf TypeOf field Is RadioButtonList Then
                    DirectCast(field, RadioButtonList).SelectedValue = CStr(reader(field.ID))
                Else
                    DirectCast(field, TextBox).Text = CStr(reader(field.ID))
                End If
            Next
        End Using
        ' Encoded because the label writes its text into the page as raw HTML.
        GeneratorLabel.Text = Server.HtmlEncode(GeneratorName.Text)
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' IsValid only reflects validators that Page_Load left enabled.
        If Not IsValid Then Return
        Dim fields = PolicyFields()
        ' Only control IDs are placed into the SQL text, and every value goes in as a parameter.
        ' For example, the clause reads "GeneratorName = @GeneratorName, GeneratorDescription =
        ' @GeneratorDescription, ...".
        Using command = OpenPolicyCommand("UPDATE PasswordGenerators SET " &
                String.Join(", ", fields.Select(Function(field) field.ID & " = @" & field.ID)) &
                " WHERE PasswordGeneratorID = @PasswordGeneratorID"), connection = command.Connection
            For Each field In fields
                If TypeOf field Is CheckBox Then
                    command.Parameters.AddWithValue("@" & field.ID, DirectCast(field, CheckBox).Checked)
                ElseIf TypeOf field Is RadioButtonList Then
                    command.Parameters.AddWithValue("@" & field.ID, DirectCast(field, RadioButtonList).SelectedValue)
                Else
                    command.Parameters.AddWithValue("@" & field.ID, DirectCast(field, TextBox).Text)
                End If
            Next
            command.ExecuteNonQuery()
        End Using
        ' Reloading with a GET makes LoadPolicy show the saved values, and a browser refresh does
        ' not resubmit the form.
        Response.Redirect(Request.RawUrl)
    End Sub

    Private Sub GenerateButton_Click(sender As Object, e As EventArgs) Handles GenerateButton.Click
        RandomPasswords.Text = String.Join(vbCrLf, GeneratePasswords())
    End Sub

    Private Sub SpellButton_Click(sender As Object, e As EventArgs) Handles SpellButton.Click
        ' Each line gets a tab and then the spoken form of each character. For example, "aB3"
        ' becomes "aB3<tab>alpha BRAVO three".
        RandomPasswords.Text = String.Join(vbCrLf, GeneratePasswords().Select(
            Function(password) password & vbTab & String.Join(" ", password.Select(AddressOf Spell))))
    End Sub

    ''' <summary>NoPasswords passwords from the options as they stand on the form; none for a count that is not a number.</summary>
    Private Function GeneratePasswords() As List(Of String)
        Dim passwords As New List(Of String)()
        Dim count As Integer
        ' A zero or negative count parses but runs no iterations, so it also yields an empty list.
        If Not Integer.TryParse(NoPasswords.Text, count) Then Return passwords
        ' One Random serves every request, and it is not safe for two threads at once.
        SyncLock Random
            For index = 1 To count
                Dim password = ""
                ' With the character section unticked, the password starts empty and becomes just
                ' the word phrase.
                If IncludeAlphaSpecial.Checked Then password = If(GeneratePattern.Checked, FromPattern(), AlphaSpecial())
                If IncludeWordPhrases.Checked Then
                    Dim words = WordPhrase()
                    Select Case PrefixAppend.SelectedValue
                        Case "P" : password = words & password
                        Case "A" : password &= words
                        ' The insert index is drawn from 1 to Length-1, so the words never land at
                        ' either end. For example, a length of 8 gives a position from 1 to 7. A
                        ' part shorter than 2 characters has the words appended instead.
                        Case "I" : password = password.Insert(If(password.Length < 2, password.Length, Random.Next(1, password.Length)), words)
                    End Select
                End If
                passwords.Add(password)
            Next
        End SyncLock
        Return passwords
    End Function

    ''' <summary>A random length from MinLength to MaxLength (MinLength when MaxLength is below it), drawn from the ticked classes.</summary>
    Private Function AlphaSpecial() As String
        ' Val reads only a leading number, so "12abc" gives 12 and a blank box gives 0.
        Dim minimum = CInt(Val(MinLength.Text))
        ' The upper bound of Random.Next is exclusive, hence the +1. With Min 8 and Max 12 the
        ' length is 8 to 12. With Max 5 it is Max(8, 5) = 8, so the length is exactly 8.
        Dim length = Random.Next(minimum, Math.Max(minimum, CInt(Val(MaxLength.Text))) + 1)
        Dim alphanumerics = Allowed(If(LowerCaseChars.Checked, LowerCase, "") & If(UpperCaseChars.Checked, UpperCase, "") & If(NumberChars.Checked, Digits, ""))
        Dim specials = Allowed(If(IncludeSpecialChars.Checked, SpecialChars.Text, "") & If(IncludeBrackets.Checked, BracketChars.Text, ""))
        Dim password = ""
        Dim specialCount = 0
        For index = 1 To length
            ' With the higher ratio, a special character or bracket is drawn only while alphanumerics still outnumber them.
            Dim character = Draw(If(IncludeHigherAlphaRatio.Checked AndAlso (specialCount + 1) * 2 >= length, alphanumerics, alphanumerics & specials))
            If character <> "" AndAlso specials.Contains(character) Then specialCount += 1
            ' When both pools are empty, Draw returns "" each time, so the password comes out
            ' shorter than length, possibly empty.
            password &= character
        Next
        Return password
    End Function

    ''' <summary>One character a letter of the Pattern: l lower-case, u upper-case, n number, s special character.</summary>
    Private Function FromPattern() As String
        ' Built on each call because SpecialChars.Text comes from the form. Brackets are not part
        ' of the 's' pool.
        Dim pools As New Dictionary(Of Char, String) From {{"l"c, LowerCase}, {"u"c, UpperCase}, {"n"c, Digits}, {"s"c, SpecialChars.Text}}
        ' Letters outside l, u, n and s are skipped, case-sensitively, and a letter whose pool is
        ' emptied by Allowed adds nothing. For example, "ulnn" yields four characters.
        Return String.Concat(Pattern.Text.Where(AddressOf pools.ContainsKey).Select(Function(letter) Draw(Allowed(pools(letter)))))
    End Function

    ''' <summary>The characters of a pool less the excluded ones, and less the ambiguous ones unless they are included.</summary>
    Private Function Allowed(pool As String) As String
        ' For example, Digits with "5" excluded and ambiguous characters not included becomes
        ' "2346789".
        Return String.Concat(pool.Where(Function(character) Not PG_ExcludeChars.Text.Contains(character) AndAlso
            (IncludeAmbiguousChars.Checked OrElse Not "Il0o1".Contains(character))))
    End Function

    Private Shared Function Draw(pool As String) As String
        ' Next(n) returns 0 to n-1, a valid index. An empty pool returns "" rather than calling
        ' Next(0).
        Return If(pool = "", "", pool(Random.Next(pool.Length)).ToString())
    End Function

    ''' <summary>NumberOfWords words no longer than MaxWordLength from the site's word list, separated as SeparateWords says; none when no word is that short.</summary>
    Private Function WordPhrase() As String
        Dim maximum = Val(MaxWordLength.Text)
        Dim words = WordList.Where(Function(word) word.Length <= maximum).ToArray()
        ' "D" joins the words with a dash, "S" with a space, and any other value with nothing.
        Dim separator = If(SeparateWords.SelectedValue = "D", "-", If(SeparateWords.SelectedValue = "S", " ", ""))
        ' Words are drawn independently, so a word can repeat. An empty filtered list gives zero
        ' words, so Next is never called with a zero length.
        Return String.Join(separator, Enumerable.Range(0, If(words.Length = 0, 0, CInt(Val(NumberOfWords.Text)))).Select(Function(index) words(Random.Next(words.Length))))
    End Function

    Private Shared Function Spell(character As Char) As String
        ' For example, 'c' gives offset 2, which is "charlie", and 'C' gives "CHARLIE".
        If character >= "a"c AndAlso character <= "z"c Then Return Phonetic(AscW(character) - AscW("a"c))
        If character >= "A"c AndAlso character <= "Z"c Then Return Phonetic(AscW(character) - AscW("A"c)).ToUpper()
        If character >= "0"c AndAlso character <= "9"c Then Return DigitNames(AscW(character) - AscW("0"c))
        Dim name As String = Nothing
        Return If(CharacterNames.TryGetValue(character, name), name, character.ToString())
    End Function

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Reloading as a GET drops the posted edits, so LoadPolicy shows the stored values again.
        Response.Redirect(Request.RawUrl)
    End Sub

End Class
