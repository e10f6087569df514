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

End Class
