' Lets the signed-in user like the phone named by the request's ID value. On every request
' Page_Load looks in UserLikes for a row pairing the user name with that ID, then shows the smiley
' image if one exists and the Like button if not. Clicking Like posts back, so Page_Load runs
' first and still finds no row. The click handler then inserts the pair and swaps the button for
' the smiley. Each method opens its own OleDb connection from the "Phones" connection string.
Imports System.Data
Imports System.Data.OleDb
Imports System.Configuration

Public Class LikePhones
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included, so the controls reflect the database as it stood
    ''' at the start of the request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------

        img_Smiley.Visible = False

        '-------------------------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------
        'Connection Code
        Dim cn As New OleDb.OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)

        Dim sql As String = "SELECT* From UserLikes WHERE Reader = @f1 AND PhoneID = @F2"
        Dim cm As New OleDbCommand(sql, cn)

        cn.Open()
        '--------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------
        'Populating Variables with concerned votes
        cm.Parameters.AddWithValue("@f1", User.Identity.Name)
        ' OleDb binds by position, so this second value fills the PhoneID slot whatever the
        ' placeholder's spelling or case; Request.Params searches the query string, form fields,
        ' cookies and server variables, in that order.
        cm.Parameters.AddWithValue("@f2", Request.Params("ID"))
        '--------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------
        Dim rd As OleDbDataReader = cm.ExecuteReader

        ' HasRows only says whether at least one row matched, so one stored like and several
        ' duplicates look the same; for example, a reader with one row for phone ID 7 sees the
        ' smiley and no button.
        If rd.HasRows Then

            img_Smiley.Visible = True
            bt_Like.Visible = False

        Else

            img_Smiley.Visible = False
            bt_Like.Visible = True

        End If

        ' Matching is finished by this point, so the reader is closed before the connection it
        ' uses.
        rd.Close()
        cn.Close()
        cn.Dispose()


    End Sub

    ''' <summary>
    ''' Runs after Page_Load on the same postback, so when it starts the button is visible and the
    ''' smiley hidden; it flips both before writing to the database.
    ''' </summary>
    Protected Sub bt_Like_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_Like.Click
        '--------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------

        img_Smiley.Visible = True
        ' Hiding the button blocks a second like from this page view, and later requests rely on
        ' Page_Load finding the inserted row.
        bt_Like.Visible = False


        '--------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        'Connecting to Database

        Dim cn As New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)

        '--------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------

        Dim sql As String = "Insert into UserLikes(PhoneID,Reader) Values (@f1,@f2)"
        Dim cm As New OleDbCommand(sql, cn)

        cm.CommandType = CommandType.Text

        '--------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------
        cn.Open()


        ' Here PhoneID is the first column listed, so the ID goes first and the user name second,
        ' the reverse of Page_Load's select; swapping these two lines would store the name as
        ' PhoneID.
        cm.Parameters.AddWithValue("@f1", Request.Params("ID"))
        cm.Parameters.AddWithValue("@f2", User.Identity.Name)
        ' Inserts one row per click, and nothing here looks for an existing row, so one like per
        ' reader and phone rests on Page_Load hiding the button.
        cm.ExecuteNonQuery()

        cn.Close()
        cn.Dispose()
        '--------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------


        lb_Likes.Text = "Thank you for Liking this"


    End Sub
End Class
