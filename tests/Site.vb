Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>A browser's session on the started site: signs in, reads the page's form and posts it back.</summary>
Public Class Site
    Public Const Root As String = "http://127.0.0.1:8080"
    Public Const PageUrl As String = Root & "/PharmacyStore/IndentAuthorize2.aspx"
    Public ReadOnly Client As HttpClient
    Public Html As String

    Public Sub New(Optional ByVal signIn As Boolean = True)
        Client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = signIn})
        If signIn Then Html = Client.GetStringAsync(Root & "/SignIn.aspx").Result
    End Sub

    ''' <summary>The values a browser would post: inputs that are neither disabled nor buttons, ticked boxes, chosen options.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each tag As String In Tags("")
            Dim name As String = Attr(tag, "name"), type As String = Attr(tag, "type")
            If name Is Nothing OrElse tag.Contains("disabled=") OrElse {"submit", "image", "button"}.Contains(type) Then Continue For
            If type = "checkbox" AndAlso Not tag.Contains("checked=") Then Continue For
            result(name) = If(type = "checkbox", "on", If(Attr(tag, "value"), ""))
        Next
        For Each sel As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            result(sel.Groups(1).Value) = Regex.Match(sel.Groups(2).Value, "selected=""selected"" value=""([^""]*)""").Groups(1).Value
        Next
        Return result
    End Function

    ''' <summary>
    ''' Posts the form back, a full postback, with fields changed: each pair is a name, or the end of an
    ''' input's id such as "_TxtQty", and a value.
    ''' </summary>
    Public Function Post(ByVal ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Fields()
        For i As Integer = 0 To changes.Length - 1 Step 2
            Dim key As String = changes(i)
            If Not key.Contains("$") AndAlso Not form.ContainsKey(key) Then key = Attr(Tags(key).First(), "name")
            form(key) = changes(i + 1)
        Next
        Html = Client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>Clicks the first image button whose id holds the text, with fields changed as in Post.</summary>
    Public Function ClickImage(ByVal idPart As String, ByVal ParamArray changes As String()) As String
        Dim name As String = Attr(Tags(idPart & "[^""]*").First(), "name")
        Return Post(changes.Concat({name & ".x", "1", name & ".y", "1"}).ToArray())
    End Function

    ''' <summary>The values of the inputs whose id ends with the text (and Mono's row number), in page order.</summary>
    Public Function Values(ByVal idPart As String) As String()
        Return Tags(idPart & "(_\d+)?").Select(Function(tag) If(Attr(tag, "value"), "")).ToArray()
    End Function

    ''' <summary>The form names' start ("rptIndentAuthorize$ctl04$") of the indent list's row of an indent number.</summary>
    Public Function RowOf(ByVal inNo As String) As String
        Return Regex.Match(Html, "name=""([^""]+\$)innohidden""[^>]*value=""" & inNo & """").Groups(1).Value
    End Function

    ''' <summary>Calls one of the page's JSON page methods and returns the answer's text.</summary>
    Public Function CallMethod(ByVal method As String, ByVal json As String) As String
        Dim content As New StringContent(json, Text.Encoding.UTF8, "application/json")
        Return Client.PostAsync(PageUrl & "/" & method, content).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The input tags whose id ends with the pattern.
    Private Function Tags(ByVal idEnd As String) As IEnumerable(Of String)
        Return Regex.Matches(Html, "<input\b[^>]*" & If(idEnd = "", "", "id=""[^""]*" & idEnd & """[^>]*") & ">").Cast(Of Match).Select(Function(m) m.Value)
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\b" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function
End Class
