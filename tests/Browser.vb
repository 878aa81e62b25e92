''' <summary>Drives the running site (./run.sh test) as a browser does: sign-in, GET, postback with the form's fields.</summary>
Public Class Browser
    Public Const Site As String = "http://127.0.0.1:8080/"
    Public Const PagePath As String = "EMR/DentalOrderingMaster.aspx"
    ''' <summary>
    ''' This is the site folder, two levels above the folder of the test binaries. The tests read
    ''' uploaded pictures and the log file from here to check what the site wrote to disk.
    ''' </summary>
    Public Shared ReadOnly SiteDir As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "site"))
    Private ReadOnly client As HttpClient
    Public Html As String

    Public Sub New(Optional ByVal user As String = "TESTER")
        ' The cookie container keeps the session cookie that sign-in sets. Every later request of
        ' this Browser therefore runs in the same session, under the same user code. BaseAddress
        ' resolves the relative paths against Site.
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(Site)}
        ' Sign-in redirects to the page and HttpClient follows the redirect, so Html starts out as
        ' the page's first GET output.
        Html = client.GetStringAsync("SignIn.aspx?user=" & user).Result
    End Sub

    ''' <summary>The form's fields as the browser would post them: inputs with a value, the selected option of each select.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        ' Only hidden and text inputs are collected. Buttons stay out, so a postback names only
        ' the control the test picks. An input with no value posts as an empty string, and values
        ' are HTML-decoded as a browser would send them.
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name As String = Attr(m.Value, "name"), type As String = Attr(m.Value, "type")
            If name IsNot Nothing AndAlso (type = "hidden" OrElse type = "text") Then form(name) = WebUtility.HtmlDecode(If(Attr(m.Value, "value"), ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim chosen As Match = Regex.Match(m.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            ' If no option carries selected, the first option is posted, as a browser does. With
            ' no options at all, the select posts an empty string.
            If Not chosen.Success Then chosen = Regex.Match(m.Groups(2).Value, "<option value=""([^""]*)""")
            form(m.Groups(1).Value) = chosen.Groups(1).Value
        Next
        Return form
    End Function

    ''' <summary>Posts the form back with __EVENTTARGET (or a clicked image button's name), the given fields changed, and an optional file.</summary>
    Public Function PostBack(ByVal target As String, ParamArray changes As String()) As String
        Return PostBackFile(target, Nothing, Nothing, changes)
    End Function

    Public Function PostBackFile(ByVal target As String, ByVal fileName As String, ByVal file As Byte(), ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Fields()
        ' Names with "$" (controls inside a repeater) and imgotheradvice are posted as image
        ' buttons, which ASP.NET recognises by their name.x and name.y click coordinates. Every
        ' other target is raised through __EVENTTARGET.
        If target.Contains("$") OrElse target = "imgotheradvice" Then
            form(target & ".x") = "5" : form(target & ".y") = "5"
        Else
            form("__EVENTTARGET") = target
        End If
        ' The changes are name/value pairs, applied over the page's own fields so that they win.
        ' For example, ("txtToothNo", "8") posts 8 as the tooth number.
        For i As Integer = 0 To changes.Length - 1 Step 2
            form(changes(i)) = changes(i + 1)
        Next
        Dim content As New MultipartFormDataContent()
        For Each f In form
            content.Add(New StringContent(f.Value), f.Key)
        Next
        If file IsNot Nothing Then content.Add(New ByteArrayContent(file), "ImageUpload", fileName)
        Dim response As HttpResponseMessage = client.PostAsync(PagePath, content).Result
        ' Html is replaced before the status check, so the following Fields and Value calls read
        ' the page that was just returned.
        Html = response.Content.ReadAsStringAsync().Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return Html
    End Function

    Public Function Post(ByVal path As String, ByVal json As String) As String
        Return Regex.Unescape(client.PostAsync(path, New StringContent(json, Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result)
    End Function

    ''' <summary>The value of a field of the page, by name.</summary>
    Public Function Value(ByVal name As String) As String
        Dim v As String = Nothing
        ' Returns Nothing when the page has no field of that name.
        Return If(Fields().TryGetValue(name, v), v, Nothing)
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        ' The attribute must be preceded by whitespace and double-quoted. For example, name
        ' matches in <input name="a"> but not in data-name="a", where a hyphen comes before it.
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, m.Groups(1).Value, Nothing)
    End Function

    ''' <summary>Rows of a query on the site's database.</summary>
    Public Shared Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Dim dt As New DataTable
        ' Goes straight to the site's database, bypassing the page, so tests can seed rows and
        ' check what the page stored.
        Using con As New NpgsqlConnection("Host=127.0.0.1;Port=5432;Database=dental;Username=dental;Password=dental")
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    ' Parameters use the same @p0, @p1 naming as the site's Db. Values are passed
                    ' exactly as given.
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                dt.Load(cmd.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function
End Class
