Imports TelerikWebUI = Telerik.Web.UI
Imports System.Web.Configuration
Imports System.Web.UI.WebControls
Imports System.Web.Security
Imports System.DirectoryServices.AccountManagement
Imports System.Web.UI
Imports System.Data.SqlClient

Partial Class admin_passwordgenerator_edit
    Inherits System.Web.UI.Page

    ' Mono's System.Web has no Control.ValidateRequestMode; requestValidationMode="2.0" in web.config does its work.
    Public Shadows Property ValidateRequestMode As ValidateRequestMode

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Mono's WebUIValidation.js lacks ValidatorEnable, which the Include check boxes call before they post back.
        ClientScript.RegisterClientScriptBlock(GetType(admin_passwordgenerator_edit), "ValidatorEnable",
            "function ValidatorEnable(validator, enable) { validator._enabled = enable; }", True)
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then LoadPolicy()
        ' The three section check boxes post back on every click; their state as posted decides here, before validation.
        For Each field As WebControl In {MinLength, MaxLength, LowerCaseChars, UpperCaseChars, NumberChars, IncludeHigherAlphaRatio,
                IncludeAmbiguousChars, PG_ExcludeChars, IncludeSpecialChars, SpecialChars, IncludeBrackets, BracketChars, GeneratePattern,
                AS_MinLength_ExpressionsValidator, AS_MaxLength_ExpressionValidator, AS_MinLength_RequiredFieldValidator, AS_MaxLength_RequiredFieldValidator}
            field.Enabled = IncludeAlphaSpecial.Checked
        Next
        Pattern.Enabled = IncludeAlphaSpecial.Checked AndAlso GeneratePattern.Checked
        For Each field As WebControl In {NumberOfWords, MaxWordLength, PrefixAppend, SeparateWords, WP_NumberWords_RegularExpressionValidator,
                WP_MaximumWords_RegularExpressionValidator, WP_NumberWords_RequiredFieldValidator, WP_MaximumWords_RequiredFieldValidator}
            field.Enabled = IncludeWordPhrases.Checked
        Next
    End Sub

    ''' <summary>The fields that a policy stores, each in the column named after the field's ID.</summary>
    Private Function PolicyFields() As WebControl()
        Return {GeneratorName, GeneratorDescription, IncludeAlphaSpecial, MinLength, MaxLength, LowerCaseChars, UpperCaseChars, NumberChars,
            IncludeHigherAlphaRatio, IncludeAmbiguousChars, PG_ExcludeChars, IncludeSpecialChars, SpecialChars, IncludeBrackets, BracketChars,
            GeneratePattern, Pattern, IncludeWordPhrases, NumberOfWords, MaxWordLength, PrefixAppend, SeparateWords}
    End Function

    Private Function OpenPolicyCommand(sql As String) As SqlCommand
        Dim connection As New SqlConnection(WebConfigurationManager.ConnectionStrings("PasswordGenerators").ConnectionString)
        connection.Open()
        Dim command As New SqlCommand(sql, connection)
        command.Parameters.AddWithValue("@PasswordGeneratorID", CInt(Request.QueryString("PasswordGeneratorID")))
        Return command
    End Function

    Private Sub LoadPolicy()
        Using command = OpenPolicyCommand("SELECT * FROM PasswordGenerators WHERE PasswordGeneratorID = @PasswordGeneratorID"),
              reader = command.ExecuteReader(Data.CommandBehavior.CloseConnection)
            If Not reader.Read() Then Return
            For Each field In PolicyFields()
                If TypeOf field Is CheckBox Then
                    DirectCast(field, CheckBox).Checked = CBool(reader(field.ID))
                ElseIf TypeOf field Is RadioButtonList Then
                    DirectCast(field, RadioButtonList).SelectedValue = CStr(reader(field.ID))
                Else
                    DirectCast(field, TextBox).Text = CStr(reader(field.ID))
                End If
            Next
        End Using
        GeneratorLabel.Text = GeneratorName.Text
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        If Not IsValid Then Return
        Dim fields = PolicyFields()
        Using command = OpenPolicyCommand("UPDATE PasswordGenerators SET " &
                String.Join(", ", fields.Select(Function(field) field.ID & " = @" & field.ID)) &
                " WHERE PasswordGeneratorID = @PasswordGeneratorID")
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
            command.Connection.Close()
        End Using
        Response.Redirect(Request.RawUrl)
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Response.Redirect(Request.RawUrl)
    End Sub

End Class
