Option Strict On
Option Explicit On


Partial Public Class admin_passwordgenerator_edit

'''<summary>
'''Head1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

'''<summary>
'''litHead control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal

'''<summary>
'''RadCodeBlock control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RadCodeBlock As Global.Telerik.Web.UI.RadCodeBlock

'''<summary>
'''RadScriptManager1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager

'''<summary>
'''RadAjaxManager1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager

'''<summary>
'''MainPanel control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel

'''<summary>
'''Image2 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image

'''<summary>
'''GeneratorLabel control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GeneratorLabel As Global.System.Web.UI.WebControls.Label

'''<summary>
'''RadTabStrip1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RadTabStrip1 As Global.Telerik.Web.UI.RadTabStrip

'''<summary>
'''RadMultiPage1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RadMultiPage1 As Global.Telerik.Web.UI.RadMultiPage

'''<summary>
'''PasswordGeneratorDetailsPage control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents PasswordGeneratorDetailsPage As Global.Telerik.Web.UI.RadPageView

'''<summary>
'''GeneratorName control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GeneratorName As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''GeneratorDescription control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GeneratorDescription As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''GeneratePasswordsPage control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GeneratePasswordsPage As Global.Telerik.Web.UI.RadPageView

'''<summary>
'''NoPasswords control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents NoPasswords As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''GenerateButton control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GenerateButton As Global.System.Web.UI.WebControls.LinkButton

'''<summary>
'''SpellButton control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents SpellButton As Global.System.Web.UI.WebControls.LinkButton

'''<summary>
'''SelectAllButton control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents SelectAllButton As Global.System.Web.UI.WebControls.LinkButton

'''<summary>
'''RandomPasswords control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RandomPasswords As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''AlphaSpecPage control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents AlphaSpecPage As Global.Telerik.Web.UI.RadPageView

'''<summary>
'''IncludeAlphaSpecial control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeAlphaSpecial As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''MinLength control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents MinLength As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''MaxLength control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents MaxLength As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''LowerCaseChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents LowerCaseChars As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''UpperCaseChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents UpperCaseChars As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''NumberChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents NumberChars As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''IncludeHigherAlphaRatio control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeHigherAlphaRatio As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''IncludeAmbiguousChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeAmbiguousChars As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''PG_ExcludeChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents PG_ExcludeChars As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''IncludeSpecialChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeSpecialChars As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''SpecialChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents SpecialChars As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''IncludeBrackets control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeBrackets As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''BracketChars control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents BracketChars As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''GeneratePattern control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents GeneratePattern As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''Pattern control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Pattern As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''WordPhrasePage control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents WordPhrasePage As Global.Telerik.Web.UI.RadPageView

'''<summary>
'''IncludeWordPhrases control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents IncludeWordPhrases As Global.System.Web.UI.WebControls.CheckBox

'''<summary>
'''NumberOfWords control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents NumberOfWords As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''MaxWordLength control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents MaxWordLength As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''PrefixAppend control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents PrefixAppend As Global.System.Web.UI.WebControls.RadioButtonList

'''<summary>
'''SeparateWords control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents SeparateWords As Global.System.Web.UI.WebControls.RadioButtonList

'''<summary>
'''SaveButton control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents SaveButton As Global.System.Web.UI.WebControls.LinkButton

'''<summary>
'''CancelButton control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CancelButton As Global.System.Web.UI.WebControls.LinkButton

'''<summary>
'''ButtonDiv control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents ButtonDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

'''<summary>
'''NumberPasswords_ExpressionValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents NumberPasswords_ExpressionValidator As Global.System.Web.UI.WebControls.RegularExpressionValidator

'''<summary>
'''NumberPasswords_RequiredFieldValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents NumberPasswords_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''AS_MinLength_ExpressionsValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents AS_MinLength_ExpressionsValidator As Global.System.Web.UI.WebControls.RegularExpressionValidator

'''<summary>
'''AS_MaxLength_ExpressionValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents AS_MaxLength_ExpressionValidator As Global.System.Web.UI.WebControls.RegularExpressionValidator

'''<summary>
'''AS_MinLength_RequiredFieldValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents AS_MinLength_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''AS_MaxLength_RequiredFieldValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents AS_MaxLength_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''WP_NumberWords_RegularExpressionValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents WP_NumberWords_RegularExpressionValidator As Global.System.Web.UI.WebControls.RegularExpressionValidator

'''<summary>
'''WP_MaximumWords_RegularExpressionValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents WP_MaximumWords_RegularExpressionValidator As Global.System.Web.UI.WebControls.RegularExpressionValidator

'''<summary>
'''WP_NumberWords_RequiredFieldValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents WP_NumberWords_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''WP_MaximumWords_RequiredFieldValidator control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents WP_MaximumWords_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''RequiredFieldValidator10 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RequiredFieldValidator10 As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''ValidationSummary1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents ValidationSummary1 As Global.System.Web.UI.WebControls.ValidationSummary

'''<summary>
'''form1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
