' Binds GridView2 to SqlDataSource2 on first load and lets the signed-in user post a comment.
' Button1_Click opens an OleDb connection from the "Phones" connection string and inserts the user
' name, title, body and ID request value into Comments. It then rebinds the grid so the new row
' shows and clears the inputs.
Imports System.Configuration
Imports System.Data.OleDb

Public Class PhonesDetails
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            GridView2.DataSource = SqlDataSource2
            GridView2.DataBind()
        End If
    End Sub


    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Define the connection object 
        Dim myConnectionObject As New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)

        'Open the connection 
        myConnectionObject.Open()

        ' OleDb binds parameters by position, not by name, so the AddWithValue calls must follow
        ' this column order.
        Dim sql As String = "INSERT INTO Comments(UserName,Title,Body,Phone_fkid) VALUES (@f1,@f2,@f3,@f4)"

        Dim myOleDbCommand As OleDbCommand = New OleDbCommand(sql, myConnectionObject)

        ' set the command type to be text... this is actually the default. 
        myOleDbCommand.CommandType = CommandType.Text

        myOleDbCommand.Parameters.AddWithValue("@f1", User.Identity.Name)
        myOleDbCommand.Parameters.AddWithValue("@f2", tb_CommentTitle.Text)
        myOleDbCommand.Parameters.AddWithValue("@f3", tb_CommentBody.Text)
        myOleDbCommand.Parameters.AddWithValue("@f4", Request.Params("ID"))

        'Execute the SQL 
        myOleDbCommand.ExecuteNonQuery()
        myConnectionObject.Close()
        myOleDbCommand.Dispose()
        myConnectionObject.Dispose()
        ' Rebinding here is needed because Page_Load skips binding on postbacks.
        GridView2.DataSource = SqlDataSource2
        GridView2.DataBind()
        tb_CommentTitle.Text = ""
        tb_CommentBody.Text = ""
        lb_Comment.Text = "Thank you for Adding your Comment"
    End Sub


End Class
