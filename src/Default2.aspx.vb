''' <summary>
''' Page class whose load handler is empty and adds no behavior.
''' </summary>
Public Class _Default1
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
