Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Each test makes its names unique with a GUID in "N" form (32 hex digits, no hyphens), so rows
''' that earlier tests leave in the shared database cannot match its assertions.
''' </summary>
Public Class CommunityTests

    <Fact>
    Public Sub PostedTopicIsListedNewestFirstUnderTheAuthorAndTheFormEmpties()
        Dim visitor As New Browser()
        visitor.SignIn("alice")
        Dim title = "Topic" & Guid.NewGuid().ToString("N")
        visitor.Open("Discussion.aspx")
        ' Submit sends the page's hidden fields, a value for the button and the two text fields,
        ' each found by the name ending in "$" plus its ID.
        visitor.Submit("bt_DiscSubmit", "tb_DisTitle", title, "tb_DisDesc", "Which phone lasts longest?")

        ' The new topic shows in the post-back response itself, with author, title and description
        ' in adjacent cells in that order.
        Assert.Contains("<td>alice</td><td>" & title & "</td><td>Which phone lasts longest?</td>", visitor.Html)
        Assert.Contains("Thank you for contributing to the Discussion", visitor.Html)
        ' Neither the title box nor the description textarea still holds the posted text, which
        ' shows the form was cleared after saving.
        Assert.DoesNotContain("value=""" & title & """", visitor.Html)
        Assert.DoesNotContain("longest?</textarea>", visitor.Html)

        Dim later = "Later" & Guid.NewGuid().ToString("N")
        visitor.Submit("bt_DiscSubmit", "tb_DisTitle", later, "tb_DisDesc", "And which charges fastest?")
        ' A new Browser has no cookies, so this anonymous fetch shows that both topics were stored
        ' and are not just kept in alice's session.
        Dim topics = New Browser().Open("Discussion.aspx")
        ' The later topic must appear at or before the earlier one (newest first); a missing topic
        ' gives IndexOf -1, which falls below the lower bound of 0.
        Assert.InRange(topics.IndexOf(later), 0, topics.IndexOf(title))
    End Sub

    <Fact>
    Public Sub LikeCountsOncePerReader()
        ' Each Browser keeps its own cookie container, so alice and bob are two separate signed-in
        ' sessions.
        Dim alice As New Browser(), bob As New Browser()
        alice.SignIn("alice")
        bob.SignIn("bob")
        Dim phone = "Liked" & Guid.NewGuid().ToString("N")
        Dim id = alice.AddPhone(phone)

        Assert.Contains("bt_Like", alice.Open("LikePhones.aspx?ID=" & id))
        Assert.DoesNotContain("smiley.png", alice.Html)
        alice.Submit("bt_Like")
        Assert.Contains("smiley.png", alice.Html)
        Assert.DoesNotContain("bt_Like", alice.Html)
        Assert.Contains("Thank you for Liking this", alice.Html)
        ' On a fresh GET, alice no longer gets a like button for this phone, while bob, who has
        ' not liked it, still does.
        Assert.DoesNotContain("bt_Like", alice.Open("LikePhones.aspx?ID=" & id))
        Assert.Contains("bt_Like", bob.Open("LikePhones.aspx?ID=" & id))

        ' Exactly one row pairs this phone with alice, after one like.
        Assert.Single(Regex.Matches(alice.Open("ListLikes.aspx"), "<td>" & phone & "</td><td>alice</td>"))
        Dim graph = alice.Open("LikesGraph.aspx")
        Assert.Contains("<li>" & phone & ": 1</li>", graph)
        Assert.Contains("<td>" & phone & "</td><td>1</td>", graph)
    End Sub

    <Fact>
    Public Sub RatingAgainReplacesTheUsersRatingAndAveragesAcrossUsers()
        Dim alice As New Browser(), bob As New Browser()
        alice.SignIn("alice")
        bob.SignIn("bob")
        Dim phone = "Rated" & Guid.NewGuid().ToString("N")
        Dim id = alice.AddPhone(phone)

        alice.Open("Ratings.aspx?ID=" & id)
        alice.Submit("bt_SubmitRatings", "Rating1", "2")
        Assert.Contains("Thanks you for adding your ratings", alice.Html)
        alice.Open("Ratings.aspx?ID=" & id)
        ' Alice rates the same phone a second time, changing 2 to 4.
        alice.Submit("bt_SubmitRatings", "Rating1", "4")
        bob.Open("Ratings.aspx?ID=" & id)
        bob.Submit("bt_SubmitRatings", "Rating1", "5")

        Dim list = alice.Open("ListRating.aspx")
        ' Only one alice row remains, so the second rating replaced the first instead of adding to
        ' it.
        Assert.Single(Regex.Matches(list, "<td>" & phone & "</td><td>alice</td>"))
        Assert.Contains("<td>" & phone & "</td><td>alice</td><td>4</td>", list)
        Assert.Contains("<td>" & phone & "</td><td>bob</td><td>5</td>", list)
        Dim averages = alice.Open("AverageRatings.aspx")
        ' (4 + 5) / 2 = 4.5; if alice's first rating of 2 still counted, the average would be (2 +
        ' 4 + 5) / 3, about 3.67.
        Assert.Contains("<td>" & phone & "</td><td>4.5</td>", averages)
        Assert.Contains("<li>" & phone & ": 4.5</li>", averages)
    End Sub

End Class
