' Shows discussion posts in a grid and lets the signed-in user add a new one. The grid is filled
' from SqlDataSource1 only on the first request. A postback from the submit button opens a
' separate OleDb connection from the "Phones" connection string and inserts one DiscussionForum
' row. It then binds the grid again so the new post appears, and clears the form. Which rows and
' columns the grid shows, and in what order, is set by SqlDataSource1's own query.
Imports System.Data.OleDb
Imports System.Data
Imports System.Configuration
Imports AjaxControlToolkit
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class Discussion
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' On postbacks this block is skipped, so the grid keeps whatever it showed before unless a
    ''' handler rebinds it, as the submit handler does after inserting.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        If Not IsPostBack Then

            ' Assigning the data source control and then calling DataBind makes the grid run
            ' SqlDataSource1's select at this point; setting the property alone loads nothing.
            GridView1.DataSource = SqlDataSource1
            GridView1.DataBind()

        End If


    End Sub
    '--------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------


    Protected Sub bt_DiscSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_DiscSubmit.Click
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        Dim cn As New OleDbConnection(ConfigurationManager.ConnectionStrings("Phones").ConnectionString)

        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'Opening Connection
        cn.Open()

        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'Preparing the Sql Statement
        Dim sql As String = "INSERT INTO DiscussionForum(Author,DiscussionTitle,DiscussionBody,TimePost) VALUES (@f1,@f2,@f3,@f4)"


        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'Creating Command
        Dim cm As New OleDbCommand(sql, cn)


        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        cm.CommandType = CommandType.Text


        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        cm.Parameters.AddWithValue("@f1", User.Identity.Name)
        ' OleDb binds parameters by position, not by name, so these calls must stay in the
        ' column-list order: the title goes second because DiscussionTitle is the second column
        ' listed, and the @f names only aid reading.
        cm.Parameters.AddWithValue("@f2", tb_DisTitle.Text)
        ' Nothing checks the boxes first, so whatever they hold, including an empty string, is
        ' what the insert receives.
        cm.Parameters.AddWithValue("@f3", tb_DisDesc.Text)
        ' Date.Now keeps the time of day, so same-day posts still sort newest first on TimePost.
        cm.Parameters.AddWithValue("@f4", Date.Now)
        ' If the insert throws, none of the later steps run, so the grid is not rebound, the boxes
        ' keep their text and no thank-you message appears.
        cm.ExecuteNonQuery()
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'Command Executed

        'Closing Connection


        cn.Close()
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        'Disposing
        cm.Dispose()
        ' The grid binding below does not use this connection, because SqlDataSource1 opens its
        ' own when it selects.
        cn.Dispose()



        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------


        'Refreshes page
        GridView1.DataSource = SqlDataSource1
        ' Page_Load ran before this handler and skipped its binding because IsPostBack is True, so
        ' this rebind is what makes the new post visible on this response.
        GridView1.DataBind()

        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------
        'Resetting Controls back to Default
        tb_DisTitle.Text = ""
        ' Clearing both boxes only after a successful insert means the form comes back empty and
        ' the just-posted text is not left ready to be sent twice.
        tb_DisDesc.Text = ""
        '--------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------

        lb_Disc.Text = "Thank you for contributing to the Discussion"


    End Sub


End Class
