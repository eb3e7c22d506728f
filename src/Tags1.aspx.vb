''' <summary>
''' Web page with an empty Load handler, so it runs no code when it loads.
''' </summary>
Public Class Tags1
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
