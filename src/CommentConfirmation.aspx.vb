''' <summary>
''' Page class whose load handler is empty, so it runs no code of its own.
''' </summary>
Public Class CommentConfirmation
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
