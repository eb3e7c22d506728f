Imports System.Data.OleDb
Imports System.Configuration
Imports System.Data
Imports System.Web.UI.WebControls


Public Class Register1
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            Dim connstring As String = ConfigurationManager.ConnectionStrings("Phones").ConnectionString
            Dim reader As OleDbDataReader
            Dim conn As OleDbConnection = New OleDbConnection(connstring)

            Dim selectprofile As String = "SELECT * FROM PROFILE WHERE UserName=@f1"

            Dim commandpat As OleDbCommand = New OleDbCommand(selectprofile, conn)
            commandpat.CommandType = CommandType.Text

            commandpat.Parameters.AddWithValue("@f1", Page.User.Identity.Name)

            conn.Open()
            reader = commandpat.ExecuteReader()

            If reader.HasRows Then

                reader.Read()

                If Not [IsDBNull](reader("SurName")) Then

                    tb_Surname.Text = CType(reader("Surname"), String)

                End If

                If Not [IsDBNull](reader("OtherName")) Then

                    tb_Othername.Text = CType(reader("OtherName"), String)

                End If

                If Not [IsDBNull](reader("Gender")) Then

                    dd_Gender.SelectedValue = CType(reader("Gender"), String)

                End If

                If Not [IsDBNull](reader("Status")) Then

                    dd_Status.SelectedValue = CType(reader("Status"), String)

                End If

                If Not [IsDBNull](reader("Birthday")) Then

                    tb_Birthday.Text = CType(reader("Birthday"), String)

                End If

                If Not [IsDBNull](reader("PreviousPhone")) Then

                    tb_previousphone.Text = CType(reader("PreviousPhone"), String)

                End If

                If Not [IsDBNull](reader("Country")) Then

                    tb_Country.Text = CType(reader("Country"), String)

                End If

                If Not [IsDBNull](reader("Location")) Then

                    tb_Location.Text = CType(reader("Location"), String)

                End If

                If Not [IsDBNull](reader("Email")) Then

                    tb_Email.Text = CType(reader("Email"), String)

                End If

                ' Kept for a save that comes with no new picture.
                ViewState("Picture") = reader("Picture")

            End If

            conn.Close()
            conn.Dispose()

        End If


    End Sub

    Protected Sub bt_submitProfile_Click(sender As Object, e As EventArgs) Handles bt_submitProfile.Click

        Dim connpat As OleDbConnection = New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)
        connpat.Open()

        Dim updateprofile As String = "UPDATE PROFILE SET SurName=@f1,OtherName=@f2,Gender=@f3,Status=@f4,Birthday=@f5,PreviousPhone=@f6,Country=@f7,Location=@f8,Email=@9,Picture=@f10 WHERE UserName=@f11"

        Dim commandupdatepat As OleDbCommand = New OleDbCommand(updateprofile, connpat)

        Dim pictureName As String = Guid.NewGuid().ToString() + ".jpg"

        commandupdatepat.Parameters.AddWithValue("@f1", tb_Surname.Text)
        commandupdatepat.Parameters.AddWithValue("@f2", tb_Othername.Text)
        commandupdatepat.Parameters.AddWithValue("@f3", dd_Gender.SelectedValue)
        commandupdatepat.Parameters.AddWithValue("@f4", dd_Status.SelectedValue)
        commandupdatepat.Parameters.AddWithValue("@f5", tb_Birthday.Text)
        commandupdatepat.Parameters.AddWithValue("@f6", tb_previousphone.Text)
        commandupdatepat.Parameters.AddWithValue("@f7", tb_Country.Text)
        commandupdatepat.Parameters.AddWithValue("@f8", tb_Location.Text)
        commandupdatepat.Parameters.AddWithValue("@f9", tb_Email.Text)

        commandupdatepat.Parameters.AddWithValue("@f10", If(fp_Piture.HasFile, "ProfilePictures/" & pictureName, ViewState("Picture")))
        commandupdatepat.Parameters.AddWithValue("@f11", Page.User.Identity.Name)

        commandupdatepat.CommandType = CommandType.Text
        commandupdatepat.ExecuteNonQuery()

        Dim picturesPath As String = Request.MapPath("ProfilePictures")

        If fp_Piture.HasFile Then fp_Piture.SaveAs(picturesPath + "/" + pictureName)

        connpat.Close()
        commandupdatepat.Dispose()
        connpat.Dispose()

        Response.Redirect("Profile.aspx?UserName=" & [User].Identity.Name)

    End Sub
End Class
