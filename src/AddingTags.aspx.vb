Imports System.Data.OleDb
Imports System.Configuration
Imports System.Data
Imports System.Web.UI.WebControls


Public Class AddingTags
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub bt_SubTag_Click(sender As Object, e As EventArgs) Handles bt_SubTag.Click

        Dim connpat As OleDbConnection = New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)
        connpat.Open()

        Dim sql As String = "INSERT INTO TAGS(TagName) VALUES(@f1)"

        Dim commandpat As OleDbCommand = New OleDbCommand(sql, connpat)

        commandpat.Parameters.AddWithValue("@f1", tb_addTag.Text)

        commandpat.CommandType = CommandType.Text
        commandpat.ExecuteNonQuery()

        connpat.Close()
        commandpat.Dispose()
        connpat.Dispose()

        Response.Redirect("Tags.aspx")
        lb_Tag.Text = "Thank you for adding Tag into the Database"

    End Sub
End Class
