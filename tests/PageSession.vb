' Uses the Doctor Profile page of the started site as its script does: it keeps the form's
' fields and sends each postback as a partial (UpdatePanel) postback.
Public Class PageSession
    Public Const PageAddress As String = "http://127.0.0.1:8080/PP/DrProfile.aspx"
    Public Shared ReadOnly Client As New HttpClient()
    Private ReadOnly _fields As New Dictionary(Of String, String)

    ' The page, or after a postback the panels that it sent.
    Public Property Html As String
    ' The scripts that the last postback registered to run.
    Public Property StartupScripts As String = ""

    Public Shared Function Open() As PageSession
        Dim session As New PageSession With {.Html = Client.GetStringAsync(PageAddress).Result}
        session.ReadFields()
        Return session
    End Function

    ' Sets the field, when one is given, and posts back for the control target.
    Public Sub PostBack(ByVal target As String, Optional ByVal field As String = Nothing, Optional ByVal value As String = Nothing)
        If field IsNot Nothing Then _fields(field) = value
        Dim form As New Dictionary(Of String, String)(_fields)
        form("ScriptManager1") = "UpdatePanle1|" & target
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = ""
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, PageAddress) With {.Content = New FormUrlEncodedContent(form)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim answer As String = Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
        Html = ""
        StartupScripts = ""
        ' The answer is a row of "length|type|id|content|".
        Dim position As Integer = 0
        While position < answer.Length
            Dim parts() As String = answer.Substring(position).Split(New Char() {"|"c}, 4)
            Dim content As String = parts(3).Substring(0, CInt(parts(0)))
            Select Case parts(1)
                Case "updatePanel" : Html &= content
                Case "hiddenField" : _fields(parts(2)) = content
                Case "scriptStartupBlock" : StartupScripts &= content
                Case "error" : Throw New InvalidOperationException(content)
            End Select
            position += parts(0).Length + parts(1).Length + parts(2).Length + content.Length + 4
        End While
        ReadFields()
    End Sub

    Public Function Field(ByVal name As String) As String
        Return _fields(name)
    End Function

    ' The options of a list, as "value:text".
    Public Function Options(ByVal name As String) As String()
        Return Regex.Matches(SelectHtml(name), "<option[^>]*value=""([^""]*)"">([^<]*)<").Cast(Of Match)().
            Select(Function(m) m.Groups(1).Value & ":" & m.Groups(2).Value).ToArray()
    End Function

    Public ReadOnly Property ImageUrl As String
        Get
            Return Regex.Match(Html, "<img id=""Image1"" src=""([^""]*)""").Groups(1).Value
        End Get
    End Property

    Public ReadOnly Property Message As String
        Get
            Return Regex.Match(Html, "id=""divmessage""[^>]*>([^<]*)<").Groups(1).Value.Trim()
        End Get
    End Property

    ' Reads the form's fields as a browser would post them.
    Private Sub ReadFields()
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim name As Match = Regex.Match(input.Value, "name=""([^""]*)""")
            If name.Success AndAlso Regex.IsMatch(input.Value, "type=""(hidden|text)""") Then
                _fields(name.Groups(1).Value) = System.Web.HttpUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]*)""")
            Dim chosen As Match = Regex.Match(SelectHtml(list.Groups(1).Value), "<option selected=""selected"" value=""([^""]*)""")
            _fields(list.Groups(1).Value) = If(chosen.Success, chosen.Groups(1).Value, Options(list.Groups(1).Value)(0).Split(":"c)(0))
        Next
        Dim text As Match = Regex.Match(Html, "<textarea[^>]*name=""([^""]*)""[^>]*>\r?\n?([^<]*)</textarea>")
        If text.Success Then _fields(text.Groups(1).Value) = System.Web.HttpUtility.HtmlDecode(text.Groups(2).Value)
    End Sub

    Private Function SelectHtml(ByVal name As String) As String
        Return Regex.Match(Html, "<select name=""" & name & """.*?</select>", RegexOptions.Singleline).Value
    End Function
End Class
