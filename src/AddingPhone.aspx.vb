Imports System.Data.OleDb
Imports System.Configuration
Imports System.Data
Imports System.Web.UI.WebControls


Public Class AddingPhone
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub bt_SubmitPhone_Click(sender As Object, e As EventArgs) Handles bt_SubmitPhone.Click

        Dim pictureName As String = Guid.NewGuid().ToString() + ".jpg"

        Dim conn As OleDbConnection = New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)

        Dim query As String = "Insert into Phones(BrandName,PhoneName,Picture,PhoneVersion,DateRelease,Review) Values (@f1,@f2,@f3,@f4,@f5,@f6)"

        Dim insert As OleDbCommand = New OleDbCommand(query, conn)

        insert.CommandType = CommandType.Text

        insert.Parameters.AddWithValue("@f1", tb_BrandName.Text)
        insert.Parameters.AddWithValue("@f2", tb_PhoneName.Text)
        insert.Parameters.AddWithValue("@f3", If(fu_PhonePicture.HasFile, "Pictures/" & pictureName, DBNull.Value))
        insert.Parameters.AddWithValue("@f4", dd_PhoneVersion.SelectedValue)
        insert.Parameters.AddWithValue("@f5", tb_DateRelease.Text)
        insert.Parameters.AddWithValue("@f6", tb_PhoneReview.Text)

        Dim picturesPath As String = Request.MapPath("Pictures")

        If fu_PhonePicture.HasFile Then fu_PhonePicture.SaveAs(picturesPath & "/" & pictureName)

        conn.Open()

        insert.ExecuteNonQuery()

        conn.Close()
        insert.Dispose()
        conn.Dispose()

        Response.Redirect("Thanks.aspx")

    End Sub
End Class
