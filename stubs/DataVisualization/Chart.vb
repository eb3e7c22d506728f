' Stand-in for the Chart control of System.Web.DataVisualization: a plain renderer that binds
' each series to its data source and writes every point's X and Y as plain HTML, and no picture.
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class Chart
    Inherits DataBoundControl

    <PersistenceMode(PersistenceMode.InnerProperty)>
    Public ReadOnly Property Series As New List(Of Series)

    <PersistenceMode(PersistenceMode.InnerProperty)>
    Public ReadOnly Property ChartAreas As New List(Of ChartArea)

    Protected Overrides Sub PerformDataBinding(ByVal data As IEnumerable)
        If data Is Nothing Then Return
        For Each item As Object In data
            For Each s As Series In Series
                s.Points.Add(String.Format("{0}: {1}", DataBinder.GetPropertyValue(item, s.XValueMember),
                                           DataBinder.GetPropertyValue(item, s.YValueMembers)))
            Next
        Next
    End Sub

    Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
        For Each s As Series In Series
            writer.Write("<ul>")
            For Each point As String In s.Points
                writer.Write("<li>" & HttpUtility.HtmlEncode(point) & "</li>")
            Next
            writer.Write("</ul>")
        Next
    End Sub
End Class

Public Class Series
    Public Property Name As String
    Public Property XValueMember As String
    Public Property YValueMembers As String
    Friend ReadOnly Points As New List(Of String)
End Class

Public Class ChartArea
    Public Property Name As String
End Class
