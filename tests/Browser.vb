Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' One visitor of the site that test.sh started (APHONES2_URL): keeps its cookies and the last
''' page, and posts that page's form back as a browser would.
''' </summary>
Public Class Browser
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {
        .BaseAddress = New Uri(Environment.GetEnvironmentVariable("APHONES2_URL"))}
    Public Html As String
    Public Url As Uri
    Public ContentType As String

    Public Function Open(ByVal path As String) As String
        Return Take(client.GetAsync(path).Result)
    End Function

    Public Function Bytes(ByVal path As String) As Byte()
        Return client.GetByteArrayAsync(path).Result
    End Function

    ''' <summary>
    ''' Posts the last page's form with its hidden fields and the given values, by control ID
    ''' (a Byte() value is a file), pressing the button whose ID is given.
    ''' </summary>
    Public Function Submit(ByVal button As String, ParamArray fields() As Object) As String
        Dim values = Form()
        values(Name(button)) = "x"
        For i As Integer = 0 To fields.Length - 1 Step 2
            values(Name(CStr(fields(i)))) = fields(i + 1)
        Next
        Return Post(values)
    End Function

    ''' <summary>Clicks the post-back link that shows the given text, as __doPostBack does.</summary>
    Public Function Click(ByVal text As String) As String
        Dim values = Form()
        values("__EVENTTARGET") = Regex.Match(Html, "__doPostBack\(&#39;([^&]+)&#39;,&#39;&#39;\)"">" & text & "<").Groups(1).Value
        Return Post(values)
    End Function

    Public Sub SignIn(ByVal user As String)
        Open("Login.aspx")
        Submit("LoginButton", "UserName", user, "Password", user & "-pass")
    End Sub

    ''' <summary>Adds a phone through AddingPhone.aspx and returns its ID, read off Default.aspx.</summary>
    Public Function AddPhone(ByVal phone As String) As String
        Open("AddingPhone.aspx")
        Submit("bt_SubmitPhone", "tb_BrandName", "Acme", "tb_PhoneName", phone, "fu_PhonePicture", New Byte() {1, 2, 3},
               "dd_PhoneVersion", "Android", "tb_DateRelease", "2026-12-01", "tb_PhoneReview", "Review of " & phone)
        Return Regex.Match(Open("Default.aspx"), phone & "</td>.*?PhonesDetails.aspx\?ID=(\d+)").Groups(1).Value
    End Function

    Private Function Form() As Dictionary(Of String, Object)
        Dim values As New Dictionary(Of String, Object)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return values
    End Function

    Private Function Name(ByVal id As String) As String
        Return Regex.Match(Html, "name=""([^""]*\$" & Regex.Escape(id) & ")""").Groups(1).Value
    End Function

    Private Function Post(ByVal values As Dictionary(Of String, Object)) As String
        Dim content As New MultipartFormDataContent()
        For Each pair In values
            If TypeOf pair.Value Is Byte() Then
                content.Add(New ByteArrayContent(CType(pair.Value, Byte())), pair.Key, "picture.jpg")
            Else
                content.Add(New StringContent(CStr(pair.Value)), pair.Key)
            End If
        Next
        Return Take(client.PostAsync(Url, content).Result)
    End Function

    Private Function Take(ByVal response As HttpResponseMessage) As String
        response.EnsureSuccessStatusCode()
        Url = response.RequestMessage.RequestUri
        ContentType = response.Content.Headers.ContentType?.MediaType
        Html = response.Content.ReadAsStringAsync().Result
        Return Html
    End Function
End Class
