''' <summary>
''' Web page whose load handler does nothing; no code-behind work runs on load.
''' </summary>
Public Class ListRating
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
