Imports System.Web.Security

''' <summary>
''' The sign-in stand-in: checks the user name and password against the users in Web.config.
''' </summary>
Public Class Login
    Inherits System.Web.UI.Page

    Protected Sub Login1_Authenticate(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.AuthenticateEventArgs) Handles Login1.Authenticate
        e.Authenticated = FormsAuthentication.Authenticate(Login1.UserName, Login1.Password)
    End Sub

End Class
