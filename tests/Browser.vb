' Uses the served site as a browser does: keeps the session cookie, reads the page's form and posts its fields back.
Public Class Browser

    Private Shared ReadOnly Root As String = "http://127.0.0.1:" & Environment.GetEnvironmentVariable("PORT")
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
    Private Path As String
    Public Page As String
    Public Location As String

    ' Signs in through the stand-in with session values such as "HostPermissions=True".
    Public Sub SignIn(ParamArray Values() As String)
        Open("/signin.ashx?UserID=tester&" & String.Join("&", Values))
    End Sub

    Public Sub Open(Path As String)
        Me.Path = Path
        Receive(Client.GetAsync(Root & Path).Result)
    End Sub

    ' Posts the form back as __doPostBack(EventTarget) does, with changed fields given as "Name=Value".
    Public Sub PostBack(EventTarget As String, ParamArray Changes() As String)
        Dim Fields = Form()
        Fields("__EVENTTARGET") = EventTarget
        For Each Change In Changes
            Fields(Change.Split("="c)(0)) = Change.Substring(Change.IndexOf("="c) + 1)
        Next
        Receive(Client.PostAsync(Root & Path, New FormUrlEncodedContent(Fields)).Result)
    End Sub

    Private Sub Receive(Response As HttpResponseMessage)
        Location = If(Response.Headers.Location Is Nothing, "", Response.Headers.Location.OriginalString)
        Page = Response.Content.ReadAsStringAsync().Result
    End Sub

    ' What the browser posts: enabled inputs (radios only when checked), the selected or else first option of each list, text areas.
    Public Function Form() As Dictionary(Of String, String)
        Dim Fields As New Dictionary(Of String, String)
        For Each Input As Match In Regex.Matches(Page, "<input [^>]*>")
            If Attribute(Input.Value, "name") IsNot Nothing AndAlso Attribute(Input.Value, "disabled") Is Nothing AndAlso
               (Attribute(Input.Value, "type") <> "radio" OrElse Attribute(Input.Value, "checked") IsNot Nothing) Then
                Fields(Attribute(Input.Value, "name")) = If(Attribute(Input.Value, "value"), "")
            End If
        Next
        For Each List As Match In Regex.Matches(Page, "<select name=""([^""]*)""[\s\S]*?</select>")
            Dim Selected = Regex.Match(List.Value, "<option value=""([^""]*)"" selected")
            Fields(List.Groups(1).Value) = If(Selected.Success, WebUtility.HtmlDecode(Selected.Groups(1).Value), Options(List.Groups(1).Value)(0))
        Next
        For Each Area As Match In Regex.Matches(Page, "<textarea [^>]*name=""([^""]*)""[^>]*>\r?\n?([\s\S]*?)</textarea>")
            Fields(Area.Groups(1).Value) = WebUtility.HtmlDecode(Area.Groups(2).Value)
        Next
        Return Fields
    End Function

    Public Function Options(Name As String) As String()
        Dim List = Regex.Match(Page, "<select name=""" & Name & """[\s\S]*?</select>").Value
        Return Regex.Matches(List, "<option value=""([^""]*)""").Cast(Of Match).Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToArray()
    End Function

    ' The start tag of the element with this id.
    Public Function Element(Id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Page, "<[^<>]*\bid=""" & Id & """[^<>]*>").Value)
    End Function

    Public Shared Function Attribute(Tag As String, Name As String) As String
        Dim Found = Regex.Match(Tag, "\b" & Name & "=""([^""]*)""")
        Return If(Found.Success, WebUtility.HtmlDecode(Found.Groups(1).Value), Nothing)
    End Function

End Class
