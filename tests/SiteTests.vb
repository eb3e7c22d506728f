Imports Xunit

' One site and one database serve all the tests, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' These tests cover the master page menu and signing in and out.
''' </summary>
Public Class SiteTests

    <Fact>
    Public Sub AboutRendersThroughTheMasterWithTheMenu()
        ' The About page is opened anonymously, through a new Browser.
        Dim html = New Browser().Open("Default2.aspx")
        Assert.Contains("<h2>About</h2>", html)
        For Each page In {"Default", "Default2", "AddingPhone", "Tags", "Tags1", "DiscussionPage", "ListLikes", "LikesGraph",
                          "ListRating", "AverageRatings", "Register1", "RSS-Feed"}
            ' Menu links are relative, one per page listed above.
            Assert.Contains("href=""" & page & ".aspx""", html)
        Next
    End Sub

    <Fact>
    Public Sub SignInShowsTheUserAndSignOutShowsLogInAgain()
        Dim visitor As New Browser()
        visitor.Open("Default2.aspx")
        ' Click finds the __doPostBack link whose text is "Log In" and posts its target.
        visitor.Click("Log In")
        Assert.EndsWith("/Login.aspx", visitor.Url.AbsolutePath)

        ' A wrong password keeps the visitor on the login page with a failure message and no Log
        ' Out link.
        visitor.Submit("LoginButton", "UserName", "alice", "Password", "wrong")
        Assert.Contains("Your login attempt was not successful", visitor.Html)
        Assert.DoesNotContain("Log Out", visitor.Html)

        visitor.Submit("LoginButton", "UserName", "alice", "Password", "alice-pass")
        Assert.Contains("Welcome <span>alice</span>", visitor.Html)
        visitor.Click("Log Out")
        Assert.Contains(">Log In<", visitor.Html)
        ' After signing out, the user name no longer appears anywhere on the page.
        Assert.DoesNotContain("alice", visitor.Html)
    End Sub

End Class
