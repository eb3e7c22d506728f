''' <summary>
''' Web page whose load handler is empty, so no code runs on load.
''' </summary>
Public Class ListLikes
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
