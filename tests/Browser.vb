Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Opens the page on the started site and posts its form back with the clicked control, as a
''' browser does: every input, text area and select goes back with its value.
''' </summary>
Public Class Browser
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8088")
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private url As String
    Private ReadOnly changes As New Dictionary(Of String, String)
    Public Property Html As String

    ''' <summary>
    ''' A browser on the page of a new patient and doctor, with nothing in the database.
    ''' </summary>
    Public Shared Function OpenNew(Optional ByVal extra As String = "") As Browser
        Dim b As New Browser()
        b.Open("pt_no=" & NewId("P") & "&VisitNo=V1&DoCode=" & NewId("D") & "&VisitDate=05/02/2026" & extra)
        Return b
    End Function

    Public Function Open(ByVal query As String) As String
        url = SiteUrl & "/EMR/Antenatalcourse.aspx?" & query
        Html = client.GetStringAsync(url).Result
        Return Html
    End Function

    ''' <summary>
    ''' Sets the form field whose name ends with the given suffix (e.g. "$txtfooterdate" or
    ''' "txtGravida") for the next post; a name that the form lacks (an unticked box) is added.
    ''' </summary>
    Public Sub SetField(ByVal suffix As String, ByVal value As String)
        changes(If(FormFields().Keys.FirstOrDefault(Function(k) k.EndsWith(suffix, StringComparison.OrdinalIgnoreCase)), suffix)) = value
    End Sub

    ''' <summary>
    ''' Posts the form back: an image button by its name (name.x and name.y), any other control
    ''' through __EVENTTARGET.
    ''' </summary>
    Public Function Post(ByVal control As String, Optional ByVal image As Boolean = False) As String
        Dim form = FormFields()
        For Each pair In changes
            form(pair.Key) = pair.Value
        Next
        changes.Clear()
        If image Then
            form(control & ".x") = "5"
            form(control & ".y") = "5"
        Else
            form("__EVENTTARGET") = control
        End If
        Dim response = client.PostAsync(url, New FormUrlEncodedContent(form)).Result
        Html = response.Content.ReadAsStringAsync().Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return Html
    End Function

    ''' <summary>
    ''' Clicks the image button with that id in the index-th item (or footer) of a repeater that
    ''' shows it.
    ''' </summary>
    Public Function Click(ByVal repeater As String, ByVal id As String, Optional ByVal index As Integer = 0) As String
        Dim names = Regex.Matches(Html, "name=""(" & Regex.Escape(repeater) & "\$ctl\d+\$" & id & ")""").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
        Return Post(names(index), True)
    End Function

    Public Function FieldName(ByVal suffix As String) As String
        Return FormFields().Keys.First(Function(k) k.EndsWith(suffix, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' The value of the field whose name ends with the suffix.
    ''' </summary>
    Public Function Value(ByVal suffix As String) As String
        Return FormFields()(FieldName(suffix))
    End Function

    ''' <summary>
    ''' The values, in page order, of the fields of a repeater's items named by that id.
    ''' </summary>
    Public Function Values(ByVal repeater As String, ByVal id As String) As List(Of String)
        Return FormFields().Where(Function(p) Regex.IsMatch(p.Key, "^" & Regex.Escape(repeater) & "\$ctl\d+\$" & id & "$", RegexOptions.IgnoreCase)).Select(Function(p) p.Value).ToList()
    End Function

    Public Function FormFields() As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a = Attributes(m.Value)
            Dim type = If(a.ContainsKey("type"), a("type").ToLowerInvariant(), "text")
            If Not a.ContainsKey("name") OrElse type = "image" OrElse type = "submit" OrElse type = "button" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not a.ContainsKey("checked") Then Continue For
            form(a("name")) = If(a.ContainsKey("value"), a("value"), If(type = "checkbox", "on", ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            form(Attributes(m.Groups(1).Value)("name")) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim options = Regex.Matches(m.Groups(2).Value, "<option\b[^>]*>").Cast(Of Match).Select(Function(o) Attributes(o.Value)).ToList()
            Dim chosen = If(options.FirstOrDefault(Function(o) o.ContainsKey("selected")), options.FirstOrDefault())
            form(Attributes(m.Groups(1).Value)("name")) = If(chosen Is Nothing, "", chosen("value"))
        Next
        Return form
    End Function

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        Dim a As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each m As Match In Regex.Matches(tag, "([\w:-]+)(?:=""([^""]*)"")?")
            If Not a.ContainsKey(m.Groups(1).Value) Then a(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return a
    End Function

End Class
