Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>A browser's session on the started site: signs in, reads the page's form and posts it back.</summary>
Public Class Site
    Public Const Root As String = "http://127.0.0.1:8080"
    Public Const PageUrl As String = Root & "/PharmacyStore/IndentAuthorize2.aspx"
    Public ReadOnly Client As HttpClient
    Public Html As String

    Public Sub New(Optional ByVal signIn As Boolean = True, Optional ByVal followRedirects As Boolean = True)
        Client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = followRedirects})
        If signIn Then Html = Client.GetStringAsync(Root & "/SignIn.aspx").Result
    End Sub

    ''' <summary>The values a browser would post: inputs that are neither disabled nor buttons, ticked boxes, chosen options.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim tag As String = input.Value
            Dim name As String = Attr(tag, "name"), type As String = If(Attr(tag, "type"), "text").ToLowerInvariant()
            If name Is Nothing OrElse tag.Contains("disabled=") OrElse type = "submit" OrElse type = "image" OrElse type = "button" Then Continue For
            If type = "checkbox" AndAlso Not tag.Contains("checked=") Then Continue For
            result(name) = If(type = "checkbox", "on", If(Attr(tag, "value"), ""))
        Next
        For Each sel As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim chosen As Match = Regex.Match(sel.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If chosen.Success Then result(sel.Groups(1).Value) = WebUtility.HtmlDecode(chosen.Groups(1).Value)
        Next
        Return result
    End Function

    ''' <summary>Posts the form back with some fields changed (Nothing removes one), as a full postback.</summary>
    Public Function Post(ByVal ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Fields()
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then form.Remove(changes(i)) Else form(changes(i)) = changes(i + 1)
        Next
        Html = Client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>Clicks an image button whose id ends with the given suffix (e.g. "ctl02_ImageButton1").</summary>
    Public Function ClickImage(ByVal idSuffix As String) As String
        Dim tag As String = Regex.Match(Html, "<input[^>]*type=""image""[^>]*id=""[^""]*" & idSuffix & """[^>]*>").Value
        Dim name As String = Attr(tag, "name")
        Return Post(name & ".x", "1", name & ".y", "1")
    End Function

    ''' <summary>The name of the input whose id ends with the suffix, e.g. "RptAddItems$ctl04$TxtQty".</summary>
    Public Function NameOf_(ByVal idSuffix As String) As String
        Return Attr(Regex.Match(Html, "<input[^>]*id=""[^""]*" & idSuffix & """[^>]*>").Value, "name")
    End Function

    ''' <summary>The value of the input whose id ends with the suffix.</summary>
    Public Function ValueOf(ByVal idSuffix As String) As String
        Return Attr(Regex.Match(Html, "<input[^>]*id=""[^""]*" & idSuffix & """[^>]*>").Value, "value")
    End Function

    ''' <summary>Calls one of the page's JSON page methods and returns the answer's text.</summary>
    Public Function CallMethod(ByVal method As String, ByVal json As String) As String
        Dim content As New StringContent(json, Text.Encoding.UTF8, "application/json")
        Return Client.PostAsync(PageUrl & "/" & method, content).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\b" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function
End Class
