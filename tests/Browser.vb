''' <summary>
''' One browser session on the page at SITE_URL: it opens the page, keeps the form's fields as the
''' browser shows them and posts them back with the changes a test makes, without following redirects.
''' </summary>
Public Class Browser

    Public Const SignedIn As String = "TreePathUserName=alice&SiteID=1&PasswordListID=3&PasswordID=7&Title=R%26D%20%22Prod%22&NavFrom=list"

    ' A tag's attributes up to its closing >, which may stand unencoded inside a quoted value.
    Private Const Attributes As String = "(?:[^>""]|""[^""]*"")*?"
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer})
    Private ReadOnly Url As String
    Public Response As HttpResponseMessage
    Public Html As String = ""

    Public Sub New(Optional Query As String = SignedIn)
        Url = Environment.GetEnvironmentVariable("SITE_URL") & "/passwords/shared/linkscript.aspx?" & Query
        Answer(Client.GetAsync(Url).Result)
    End Sub

    Public ReadOnly Property Location As String
        Get
            Return Response.Headers.Location?.OriginalString
        End Get
    End Property

    ''' <summary>
    ''' Posts the form with __EVENTTARGET set to Target. Changes come in name, value pairs; the values
    ''' given for a name replace all that the form held under it.
    ''' </summary>
    Public Sub Post(Target As String, ParamArray Changes As String())
        Dim Names = Enumerable.Range(0, Changes.Length \ 2).Select(Function(i) Changes(2 * i)).Append("__EVENTTARGET")
        Dim Fields = FormFields().Where(Function(f) Not Names.Contains(f.Key)).ToList()
        Fields.Add(New KeyValuePair(Of String, String)("__EVENTTARGET", Target))
        For i As Integer = 0 To Changes.Length - 1 Step 2
            Fields.Add(New KeyValuePair(Of String, String)(Changes(i), Changes(i + 1)))
        Next
        Answer(Client.PostAsync(Url, New FormUrlEncodedContent(Fields)).Result)
    End Sub

    ''' <summary>The options of a select, or the boxes of a check box or radio group: value, text, chosen.</summary>
    Public Function Choices(Name As String) As List(Of (Value As String, Text As String, Chosen As Boolean))
        Dim Found As New List(Of (Value As String, Text As String, Chosen As Boolean))
        Dim SelectTag As Match = Regex.Match(Html, "<select" & Attributes & "name=""" & Regex.Escape(Name) & """" & Attributes & ">(.*?)</select>", RegexOptions.Singleline)
        If SelectTag.Success Then
            For Each O As Match In Regex.Matches(SelectTag.Groups(1).Value, "<option(" & Attributes & ")>(.*?)</option>", RegexOptions.Singleline)
                Found.Add((Attribute(O.Groups(1).Value, "value"), WebUtility.HtmlDecode(O.Groups(2).Value.Trim()), O.Groups(1).Value.Contains("selected=")))
            Next
        End If
        For Each Tag As String In Tags().Where(Function(t) Attribute(t, "name") = Name AndAlso "checkbox radio".Contains(Attribute(t, "type")))
            Found.Add((Attribute(Tag, "value"), Attribute(Tag, "value"), Tag.Contains("checked=")))
        Next
        Return Found
    End Function

    Public Function Chosen(Name As String) As String()
        Return Choices(Name).Where(Function(c) c.Chosen).Select(Function(c) c.Text).ToArray()
    End Function

    Public Function Attribute(Tag As String, Name As String) As String
        Dim Found As Match = Regex.Match(Tag, "\s" & Name & "=""([^""]*)""")
        Return If(Found.Success, WebUtility.HtmlDecode(Found.Groups(1).Value), Nothing)
    End Function

    Public Function Tags() As IEnumerable(Of String)
        Return Regex.Matches(Html, "<(?:input|a)\s" & Attributes & ">").Select(Function(m) m.Value)
    End Function

    Private Function FormFields() As List(Of KeyValuePair(Of String, String))
        Dim Fields As New List(Of KeyValuePair(Of String, String))
        For Each Tag As String In Tags().Where(Function(t) t.StartsWith("<input"))
            Dim Type As String = Attribute(Tag, "type")
            If Type = "hidden" OrElse Type = "text" OrElse ("checkbox radio".Contains(Type) AndAlso Tag.Contains("checked=")) Then
                Fields.Add(New KeyValuePair(Of String, String)(Attribute(Tag, "name"), If(Attribute(Tag, "value"), "")))
            End If
        Next
        For Each SelectTag As Match In Regex.Matches(Html, "<select" & Attributes & "name=""([^""]*)""")
            For Each Choice In Choices(SelectTag.Groups(1).Value).Where(Function(c) c.Chosen)
                Fields.Add(New KeyValuePair(Of String, String)(SelectTag.Groups(1).Value, Choice.Value))
            Next
        Next
        Return Fields
    End Function

    Private Sub Answer(Message As HttpResponseMessage)
        Response = Message
        Html = Message.Content.ReadAsStringAsync().Result
    End Sub

End Class
