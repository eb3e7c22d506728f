''' <summary>
''' Web page whose Load handler is empty, so nothing extra happens when it loads.
''' </summary>
Public Class Thanks
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
