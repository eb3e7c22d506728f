Imports System.Configuration
Imports System.Data.OleDb

Public Class Ratings
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub bt_SubmitRatings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_SubmitRatings.Click

        Dim myConnectionObject As New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)
        ' Open the connection... 
        myConnectionObject.Open()
        ' delete the existing record so it can be updated with a newer rating
        Dim sqlQueryString As String = "DELETE From Ratings WHERE PhonesID = @f1 AND UserName = @f2"

        ' The delete must run before the insert; reversed, the new rating would be removed and the
        ' user would have none.
        Dim myOleDbCommand2 As OleDbCommand = New OleDbCommand(sqlQueryString, myConnectionObject)
        myOleDbCommand2.Parameters.AddWithValue("@f1", Request.Params("ID"))
        myOleDbCommand2.Parameters.AddWithValue("@f2", User.Identity.Name)

        myOleDbCommand2.ExecuteNonQuery()

        ' This is a prepared SQL statement and will not let the hacker insert in the database any exploit 
        Dim sql As String = "INSERT into Ratings (PhonesID,UserName,Rating) VALUES (@f1,@f2,@f3)"

        ' Define the command object for the connection 
        Dim myOleDbCommand As OleDbCommand = New OleDbCommand(sql, myConnectionObject)
        ' OLE DB binds parameters by position, so keep this order matching the placeholders, as
        ' the delete above matches its own.
        myOleDbCommand.Parameters.AddWithValue("@f1", Request.Params("ID"))
        myOleDbCommand.Parameters.AddWithValue("@f2", User.Identity.Name)

        myOleDbCommand.Parameters.AddWithValue("@f3", Rating1.CurrentRating)

        'Execute the query 
        myOleDbCommand.ExecuteNonQuery()

        myConnectionObject.Close()
        myOleDbCommand2.Dispose()
        myOleDbCommand.Dispose()
        myConnectionObject.Dispose()

        lb_Ratings.Text = "Thanks you for adding your ratings"
    End Sub


End Class
