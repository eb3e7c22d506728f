' Stand-in for the AjaxControlToolkit assembly: only the controls and members that APhones2 uses.
Imports System.Collections.Specialized
Imports System.Web.UI

Public Class ToolkitScriptManager
    Inherits ScriptManager
End Class

''' <summary>
''' Adds no editor: the target TextBox stays a plain multi-line box.
''' </summary>
Public Class HtmlEditorExtender
    Inherits Control

    Public Property TargetControlID As String
End Class

''' <summary>
''' Renders the choices 1 to MaxRating as radio buttons and reads the chosen one back on post-back.
''' </summary>
Public Class Rating
    Inherits Control
    Implements IPostBackDataHandler

    Public Property CurrentRating As Integer
    Public Property MaxRating As Integer = 5

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        For i As Integer = 1 To MaxRating
            writer.Write(String.Format("<label><input type=""radio"" name=""{0}"" value=""{1}""{2} />{1}</label> ",
                                       UniqueID, i, If(i = CurrentRating, " checked=""checked""", "")))
        Next
    End Sub

    Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
        CurrentRating = CInt(postCollection(postDataKey))
        Return False
    End Function

    Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
    End Sub
End Class
