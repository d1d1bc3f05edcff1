Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' One visitor of the test instance of the site: keeps the session cookie, and posts a page's
''' form back with its hidden fields, as a browser does.
''' </summary>
Public Class SiteSession

    Private ReadOnly client As HttpClient
    Public Property Html As String = ""
    Public Property Url As Uri

    Public Sub New()
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
        client.BaseAddress = New Uri(Environment.GetEnvironmentVariable("SITE_URL"))
        client.Timeout = TimeSpan.FromMinutes(3)
    End Sub

    ''' <summary>A visitor who has logged in on index.aspx as the first data's administrator.</summary>
    Public Shared Function Administrator() As SiteSession
        Return New SiteSession().Get("index.aspx").Post("btnLogin", "Email", "admin", "Password", "Admin123")
    End Function

    Public Function [Get](ByVal path As String) As SiteSession
        Return Take(client.GetAsync(path).Result)
    End Function

    ''' <summary>Posts the form with the fields whose names end as given, pressing the button whose name ends so.</summary>
    Public Function Post(ByVal button As String, ParamArray fields() As String) As SiteSession
        Dim values As Dictionary(Of String, String) = HiddenFields()
        For i As Integer = 0 To fields.Length - 1 Step 2
            values(FieldName(fields(i))) = fields(i + 1)
        Next
        values(FieldName(button)) = "x"
        Return Send(values)
    End Function

    ''' <summary>Follows a postback link (a LinkButton) by the ending of its control name.</summary>
    Public Function PostBack(ByVal control As String, Optional ByVal argument As String = "") As SiteSession
        Dim values As Dictionary(Of String, String) = HiddenFields()
        values("__EVENTTARGET") = Regex.Match(Html, "__doPostBack\(&#39;([^&]*" & Regex.Escape(control) & ")&#39;|__doPostBack\('([^']*" & Regex.Escape(control) & ")'").Groups.Cast(Of Group).Skip(1).First(Function(g) g.Success).Value
        values("__EVENTARGUMENT") = argument
        Return Send(values)
    End Function

    ''' <summary>Posts the form as multipart data with one file in the upload field whose name ends as given.</summary>
    Public Function Upload(ByVal button As String, ByVal fileField As String, ByVal fileName As String, ByVal content As Byte(), ParamArray fields() As String) As SiteSession
        Dim form As New MultipartFormDataContent
        For Each pair As KeyValuePair(Of String, String) In HiddenFields()
            form.Add(New StringContent(pair.Value), pair.Key)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form.Add(New StringContent(fields(i + 1)), FieldName(fields(i)))
        Next
        form.Add(New StringContent("x"), FieldName(button))
        form.Add(New ByteArrayContent(content), FieldName(fileField), fileName)
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)
        Return Take(client.PostAsync(New Uri(Url, action), form).Result)
    End Function

    ''' <summary>Calls a page method of the page, as its script does, and gives its answer ("d").</summary>
    Public Function PageMethod(ByVal page As String, ByVal method As String) As String
        Dim answer As HttpResponseMessage = client.PostAsync(New Uri(Url, method.Insert(0, page & "/")), New StringContent("{}", System.Text.Encoding.UTF8, "application/json")).Result
        Return Regex.Match(answer.Content.ReadAsStringAsync().Result, "^\{""d"":(.*)\}$").Groups(1).Value
    End Function

    ''' <summary>Chooses a value in an AutoPostBack list, whose name ends as given.</summary>
    Public Function Change(ByVal list As String, ByVal value As String) As SiteSession
        Dim values As Dictionary(Of String, String) = HiddenFields()
        values("__EVENTTARGET") = FieldName(list)
        values("__EVENTARGUMENT") = ""
        values(FieldName(list)) = value
        Return Send(values)
    End Function

    ''' <summary>The values the form sends as a browser would: its inputs, checked boxes, chosen options and text areas.</summary>
    Private Function HiddenFields() As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim type As String = Attribute(input.Value, "type").ToLowerInvariant
            Dim name As String = Attribute(input.Value, "name")
            If name = "" Then Continue For
            If type = "hidden" Or type = "text" Or type = "password" Or type = "" Then
                values(name) = WebUtility.HtmlDecode(Attribute(input.Value, "value"))
            ElseIf (type = "checkbox" Or type = "radio") And input.Value.Contains("checked") Then
                values(name) = If(Attribute(input.Value, "value") = "", "on", WebUtility.HtmlDecode(Attribute(input.Value, "value")))
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select[^>]*name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim options As MatchCollection = Regex.Matches(list.Groups(2).Value, "<option[^>]*>")
            Dim chosen As Match = options.Cast(Of Match).FirstOrDefault(Function(o) o.Value.Contains("selected"))
            If chosen Is Nothing And Not list.Value.Contains("multiple") And options.Count > 0 Then chosen = options(0)
            If chosen IsNot Nothing Then values(WebUtility.HtmlDecode(list.Groups(1).Value)) = WebUtility.HtmlDecode(Attribute(chosen.Value, "value"))
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea[^>]*name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            values(WebUtility.HtmlDecode(area.Groups(1).Value)) = WebUtility.HtmlDecode(area.Groups(2).Value.TrimStart(ChrW(13), ChrW(10)))
        Next
        Return values
    End Function

    Private Function Send(ByVal values As Dictionary(Of String, String)) As SiteSession
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)
        Return Take(client.PostAsync(New Uri(Url, action), New FormUrlEncodedContent(values)).Result)
    End Function

    ''' <summary>The page's text without its tags.</summary>
    Public ReadOnly Property Text As String
        Get
            Return WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(Html, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.Singleline), "<[^>]+>", " "))
        End Get
    End Property

    Private Function Take(ByVal response As HttpResponseMessage) As SiteSession
        Html = response.Content.ReadAsStringAsync().Result
        Url = response.RequestMessage.RequestUri
        Return Me
    End Function

    Private Function FieldName(ByVal ending As String) As String
        For Each m As Match In Regex.Matches(Html, "name=""([^""]*)""")
            If m.Groups(1).Value = ending Or m.Groups(1).Value.EndsWith("$" & ending) Then Return WebUtility.HtmlDecode(m.Groups(1).Value)
        Next
        Throw New InvalidOperationException("No field ending in " & ending & " on " & Url.ToString)
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Regex.Match(tag, "\b" & name & "=""([^""]*)""").Groups(1).Value
    End Function

End Class
