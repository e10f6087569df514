Imports TelerikWebUI = Telerik.Web.UI
Imports System.Web.Configuration
Imports System.Web.UI.WebControls
Imports System.Web.Security
Imports System.DirectoryServices.AccountManagement
Imports System.Web.UI
Imports System.Data.SqlClient

Partial Class admin_passwordgenerator_edit
    Inherits System.Web.UI.Page

End Class
