''' <summary>
''' Page class whose load event is handled but does nothing.
''' </summary>
Public Class LikesGraph
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
