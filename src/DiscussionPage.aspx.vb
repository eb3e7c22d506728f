''' <summary>
''' Page class with an empty load handler; it runs no code of its own.
''' </summary>
Public Class DiscussionPage
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
