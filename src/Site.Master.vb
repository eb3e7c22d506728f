''' <summary>
''' Master page whose Load handler is empty, so it adds no behaviour when loading.
''' </summary>
Public Class Site
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
