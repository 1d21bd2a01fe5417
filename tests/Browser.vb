Imports System.Net
Imports System.Text.RegularExpressions

' Signs in through the sign-in stand-in and posts the page's form back as a browser does, with the values that its script would set given by the test.
Public Class Browser
    Public Const PagePath As String = "/EMR/DocInvestigationFav.aspx"
    Private ReadOnly aClient As HttpClient
    Public Html As String

    Public Sub New()
        aClient = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {
            .BaseAddress = New Uri(If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080"))}
    End Sub

    Public Shared Function SignIn(ByVal DoCode As String) As Browser
        Dim b As New Browser
        b.Html = b.Send(HttpMethod.Post, "/Login.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserCode", "U001"}, {"DoCode", DoCode}, {"HoCode", "H01"}}))
        Return b
    End Function

    Public Function Send(ByVal Method As HttpMethod, ByVal Path As String, Optional ByVal Content As HttpContent = Nothing) As String
        Dim aResponse = aClient.SendAsync(New HttpRequestMessage(Method, Path) With {.Content = Content}).Result
        Assert.Equal(HttpStatusCode.OK, aResponse.StatusCode)
        Return aResponse.Content.ReadAsStringAsync().Result
    End Function

    ' Posts the form as the control Target's click; NameValues are the fields to set, each name followed by its value (Nothing: leave it out, as an unticked box).
    Public Function PostBack(ByVal Target As String, ByVal ParamArray NameValues() As String) As Browser
        Dim aFields = Fields()
        aFields("__EVENTTARGET") = Target
        aFields("hidtype") = "Doctor"
        For i As Integer = 0 To NameValues.Length - 1 Step 2
            aFields(NameValues(i)) = NameValues(i + 1)
        Next
        Html = Send(HttpMethod.Post, PagePath, New FormUrlEncodedContent(aFields.Where(Function(f) f.Value IsNot Nothing)))
        Return Me
    End Function

    Private Shared Function Attributes(ByVal Tag As String) As Dictionary(Of String, String)
        Return Regex.Matches(Tag, "([\w$:-]+)=""([^""]*)""").Cast(Of Match).ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
    End Function

    ' The values that the form posts: inputs, ticked boxes and radios, and the chosen option of each list.
    Public Function Fields() As Dictionary(Of String, String)
        Dim aFields As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a = Attributes(m.Value)
            Dim sType = If(a.ContainsKey("type"), a("type"), "text")
            If a.ContainsKey("name") AndAlso sType <> "button" AndAlso (Not {"checkbox", "radio"}.Contains(sType) OrElse a.ContainsKey("checked")) Then
                aFields(a("name")) = If(a.ContainsKey("value"), a("value"), If(sType = "checkbox" OrElse sType = "radio", "on", ""))
            End If
        Next
        For Each m As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim aOptions = Regex.Matches(m.Groups(2).Value, "<option[^>]*>").Cast(Of Match).Select(Function(o) Attributes(o.Value)).ToList()
            Dim aChosen = If(aOptions.FirstOrDefault(Function(o) o.ContainsKey("selected")), aOptions.FirstOrDefault())
            If aChosen IsNot Nothing Then aFields(m.Groups(1).Value) = If(aChosen.ContainsKey("value"), aChosen("value"), "")
        Next
        Return aFields
    End Function

    ' The grid's rows as "name|favourite name|type|sort order|Y or N for the tick".
    Public Function Rows() As List(Of String)
        Dim aFields = Fields()
        Return Regex.Matches(Html, "name=""(grdProcedure\$ctl\d+\$)hidProcedureCode""").Cast(Of Match).Select(Function(m) RowText(m.Groups(1).Value, aFields)).ToList()
    End Function

    Private Function RowText(ByVal Prefix As String, ByVal aFields As Dictionary(Of String, String)) As String
        Dim sName = Regex.Match(Html, Regex.Escape(Prefix.Replace("$", "_")) & "lblProcedure_\d+"">([^<]*)<").Groups(1).Value
        Return WebUtility.HtmlDecode(sName) & "|" & aFields(Prefix & "txtProcNickName") & "|" & aFields(Prefix & "ddlProcedureType") & "|" &
               aFields(Prefix & "txtSortOrder") & "|" & If(aFields.ContainsKey(Prefix & "chkMark"), "Y", "N")
    End Function

    ' The name prefix of the grid row that shows the procedure, for the fields of that row.
    Public Function RowOf(ByVal ProcCode As String) As String
        Return Regex.Match(Html, "name=""(grdProcedure\$ctl\d+\$)hidProcedureCode""[^>]*value=""" & ProcCode & """").Groups(1).Value
    End Function
End Class
