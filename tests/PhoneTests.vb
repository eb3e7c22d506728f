Imports System.Xml.Linq
Imports Xunit

''' <summary>
''' These tests add phones without signing in.
''' </summary>
Public Class PhoneTests

    <Fact>
    Public Sub AddedPhoneShowsOnDefaultWithItsPicture()
        Dim visitor As New Browser()
        Dim phone = "Phone" & Guid.NewGuid().ToString("N")
        Dim picture = Text.Encoding.ASCII.GetBytes("picture of " & phone)
        visitor.Open("AddingPhone.aspx")
        visitor.Submit("bt_SubmitPhone", "tb_BrandName", "Acme", "tb_PhoneName", phone, "fu_PhonePicture", picture,
                       "dd_PhoneVersion", "iOS", "tb_DateRelease", "2026-11-30", "tb_PhoneReview", "Bright screen")
        ' A successful add redirects to the thanks page.
        Assert.EndsWith("/Thanks.aspx", visitor.Url.AbsolutePath)

        ' The row must hold picture, brand, name, version and release date in that order, with the
        ' date shown in the form it was entered; the picture path under Pictures/ is captured.
        Dim row = Text.RegularExpressions.Regex.Match(visitor.Open("Default.aspx"), "<tr>\s*<td><img src=""(Pictures/[^""]+)""[^>]*></td><td>Acme</td><td>" & phone & "</td><td>iOS</td><td>2026-11-30</td>")
        ' On failure the message is the whole Default.aspx HTML.
        Assert.True(row.Success, visitor.Html)
        Assert.Equal(picture, visitor.Bytes(row.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub RssFeedListsTheTwoNewestPhonesNewestFirst()
        Dim visitor As New Browser()
        ' Three unique names, prefixed Rss1, Rss2 and Rss3, are added in that order, so the third
        ' is the newest.
        Dim phones = Enumerable.Range(1, 3).Select(Function(i) "Rss" & i & Guid.NewGuid().ToString("N")).ToList()
        phones.ForEach(Sub(phone) visitor.AddPhone(phone))

        ' XDocument.Parse throws unless the feed is well-formed XML.
        Dim feed = XDocument.Parse(visitor.Open("RSS-Feed.aspx"))
        Assert.Equal("application/rss+xml", visitor.ContentType)
        Dim items = feed.Descendants("item").ToList()
        ' Assert.Equal compares whole sequences, so the feed must have exactly two items, the
        ' newest first, and the oldest phone must be left out.
        Assert.Equal({phones(2), phones(1)}, items.Select(Function(item) item.Element("title").Value))
        Assert.Equal({"Review of " & phones(2), "Review of " & phones(1)}, items.Select(Function(item) item.Element("description").Value))
        ' The feed has one Atom link element, and its href points at Default.aspx.
        Assert.EndsWith("/Default.aspx", feed.Descendants(XName.Get("link", "http://www.w3.org/2005/Atom")).Single().Attribute("href").Value)

        ' A phone stored with no review still makes an item, with an empty description.
        Dim unreviewed = "Unreviewed" & Guid.NewGuid().ToString("N")
        ' The sqlite3 command line writes to the database named by APHONES2_DB, bypassing the form
        ' so that no review is stored; WaitForExit makes the insert finish before the feed is
        ' fetched.
        Diagnostics.Process.Start("sqlite3", {Environment.GetEnvironmentVariable("APHONES2_DB"),
                                  "INSERT INTO Phones(BrandName,PhoneName) VALUES('Acme','" & unreviewed & "')"}).WaitForExit()
        Dim newest = XDocument.Parse(visitor.Open("RSS-Feed.aspx")).Descendants("item").First()
        Assert.Equal(unreviewed, newest.Element("title").Value)
        Assert.Equal("", newest.Element("description").Value)
    End Sub

End Class
