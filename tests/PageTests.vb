Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' These tests cover comments, tags and profiles; tests that need a user sign in with the password
''' the user name plus "-pass".
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub CommentShowsUnderItsPhoneOnlyWithTheUsersName()
        Dim visitor As New Browser()
        visitor.SignIn("alice")
        Dim phone = visitor.AddPhone("Commented" & Guid.NewGuid().ToString("N"))
        ' A second phone gives a page that must not show the comment.
        Dim other = visitor.AddPhone("Uncommented" & Guid.NewGuid().ToString("N"))
        Dim title = "Title" & Guid.NewGuid().ToString("N")

        visitor.Open("PhonesDetails.aspx?ID=" & phone)
        visitor.Submit("Button1", "tb_CommentTitle", title, "tb_CommentBody", "Lovely phone")
        Assert.Contains("<td>alice</td><td>" & title & "</td><td>Lovely phone</td>", visitor.Html)
        Assert.Contains("Thank you for Adding your Comment", visitor.Html)
        ' A fresh GET still shows the comment, so it was stored and was not just echoed back by
        ' the post-back.
        Assert.Contains("<td>alice</td><td>" & title & "</td>", visitor.Open("PhonesDetails.aspx?ID=" & phone))
        Assert.DoesNotContain(title, visitor.Open("PhonesDetails.aspx?ID=" & other))
    End Sub

    <Fact>
    Public Sub AddedTagIsListedOnBothTagPages()
        ' No sign-in here: adding a tag works for an anonymous visitor.
        Dim visitor As New Browser()
        Dim tag = "Tag" & Guid.NewGuid().ToString("N")
        visitor.Open("AddingTags.aspx")
        visitor.Submit("bt_SubTag", "tb_addTag", tag)
        ' Take records the request URI of the final response, so after the redirect this is the
        ' page the browser landed on.
        Assert.EndsWith("/Tags.aspx", visitor.Url.AbsolutePath)
        Assert.Contains("<td>" & tag & "</td>", visitor.Html)
        Assert.Contains("<td>" & tag & "</td>", visitor.Open("Tags1.aspx"))
    End Sub

    <Fact>
    Public Sub SavedProfileShowsOnProfileAndFillsTheFormAgain()
        Dim visitor As New Browser()
        visitor.SignIn("bob")
        ' The file's bytes are plain text, not an image; comparing them later checks that the
        ' upload is stored byte for byte.
        Dim picture = Text.Encoding.ASCII.GetBytes("bob's face")
        visitor.Open("Register1.aspx")
        visitor.Submit("bt_submitProfile", "tb_Surname", "Builder", "tb_Othername", "Robert", "dd_Gender", "Male",
                       "dd_Status", "Working", "tb_Birthday", "1990-05-06", "tb_previousphone", "Brick", "tb_Email", "bob@example.org",
                       "tb_Country", "Wales", "tb_Location", "Cardiff", "fp_Piture", picture)

        ' Saving sends the user to their own profile, named in the query string.
        Assert.Equal("/Profile.aspx?UserName=bob", visitor.Url.PathAndQuery)
        ' Each saved value, the two drop-down choices included, shows as the text of its own table
        ' cell.
        For Each value In {"Builder", "Robert", "Male", "Working", "1990-05-06", "Brick", "bob@example.org", "Wales", "Cardiff"}
            Assert.Contains("<td>" & value & "</td>", visitor.Html)
        Next
        ' The picture's path is taken from the img tag and fetched, and its bytes must equal the
        ' uploaded ones.
        Assert.Equal(picture, visitor.Bytes(Regex.Match(visitor.Html, "<img src=""(ProfilePictures/[^""]+)""").Groups(1).Value))

        ' A new GET of the form must show the saved values again.
        Dim form = visitor.Open("Register1.aspx")
        For Each value In {"Builder", "Robert", "1990-05-06", "Brick", "bob@example.org", "Wales", "Cardiff"}
            Assert.Contains("value=""" & value & """", form)
        Next
        ' Drop-downs keep their choice as a selected option, not as a value attribute.
        Assert.Contains("<option selected=""selected"" value=""Male"">", form)
        Assert.Contains("<option selected=""selected"" value=""Working"">", form)

        ' Saved again with no new file, the profile keeps its picture.
        visitor.Submit("bt_submitProfile", "tb_Country", "Ireland")
        ' Only hidden fields, the button and the country are posted here, and the test checks just
        ' the country and the picture.
        Assert.Contains("<td>Ireland</td>", visitor.Html)
        Assert.Equal(picture, visitor.Bytes(Regex.Match(visitor.Html, "<img src=""(ProfilePictures/[^""]+)""").Groups(1).Value))
    End Sub

End Class
