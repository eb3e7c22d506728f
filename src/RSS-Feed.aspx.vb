Imports System.ServiceModel.Syndication
Imports System.Xml
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.IO
Public Class RSS_Feed
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Writes an RSS 2.0 feed of the two highest-ID phones straight into the response.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set before any output so clients treat the body as RSS.
        Response.ContentType = "application/rss+xml" 'this takes the default homepage format and switches it to become an RSS feed
        'first create some syndication items simply using Visual Basic
        Dim Feed As New SyndicationFeed()
        Feed.Title = SyndicationContent.CreatePlaintextContent("Recent Updates to Phones")
        Feed.Description = SyndicationContent.CreatePlaintextContent("Recently Updated in the website")
        ' A self link needs an absolute address, so absoluteUrl adds the scheme, host and port.
        Feed.Links.Add(SyndicationLink.CreateSelfLink(New Uri(CStr(absoluteUrl("Default.aspx")))))
        Feed.Language = "en-uk"
        Dim connstring = System.Configuration.ConfigurationManager.ConnectionStrings("Phones").ConnectionString
        Dim conn As New OleDbConnection(connstring)
        conn.Open()
        ' An empty table gives a feed with no items, not an error.
        Dim newestTwo As String = "SELECT TOP 2 * from Phones ORDER BY ID DESC"
        Dim cmdGet As OleDbCommand = New OleDbCommand(newestTwo, conn)
        Dim readerIt As OleDbDataReader = cmdGet.ExecuteReader
        Dim indivItems As List(Of SyndicationItem) = New List(Of SyndicationItem) 'the list of indiviual items that are selected from the database
        Dim rowItem As SyndicationItem
        While readerIt.Read = True
            rowItem = New SyndicationItem()
            ' ToString turns a NULL PhoneName or Review into empty text.
            rowItem.Title = mkRssTxt(readerIt("PhoneName").ToString()) 'these are the important parts of the syndication item
            rowItem.Summary = mkRssTxt(readerIt("Review").ToString()) 'these are the important parts of the syndication item
            indivItems.Add(rowItem) 'in database and given the correct variables
        End While
        readerIt.Close()
        conn.Close()
        Feed.Items = indivItems 'add to feed
        Dim writer As XmlWriter 'use the writer to output the data to alert the browser that the is an XML file and will need to be treated as a string of XML. Watch out as the user can still view this RSS XML Feed as normal text
        writer = XmlWriter.Create(Response.OutputStream)
        Dim rssfeed As Rss20FeedFormatter 'turn the feed into the rssfeed
        rssfeed = New Rss20FeedFormatter(Feed)
        rssfeed.WriteTo(writer) 'write it down (output to the user
        ' Close flushes the writer, so without it buffered XML may never reach the response.
        writer.Close() 'good practice save the users computer... yes yes i know no one does it but I love wasting my time
    End Sub

    Private Function mkRssTxt(ByVal someString As String) As TextSyndicationContent
        'This is neater than writing it everytime to get the correct text type for the RSSFeed type
        Return SyndicationContent.CreatePlaintextContent(someString) 'correct type for XML nodes :)
    End Function
    Private Function absoluteUrl(ByVal urlStr As String)
        'this saves time in each of the above feeds and the user
        Return (Request.Url.GetLeftPart(UriPartial.Authority) + ResolveUrl(urlStr))
    End Function
End Class
