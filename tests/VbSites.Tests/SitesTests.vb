''' <summary>
''' The Visual Basic sites (001-004) as start.sh serves them.
''' </summary>
Public Class SitesTests
    ''' <summary>
    ''' Every page URL is this base, then the site folder, then "/WebForm1.aspx", so the trailing
    ''' slash is required.
    ''' </summary>
    Private Const Base As String = "http://127.0.0.1:8080/"
    Private Shared ReadOnly Client As New HttpClient()

    Private Shared Function GetPage(site As String) As Task(Of String)
        Return Client.GetStringAsync(Base & site & "/WebForm1.aspx")
    End Function

    ' Clicks the button: posts the page back with its own hidden fields and the given ones.
    Private Shared Async Function PostBack(site As String, button As String, ParamArray fields() As KeyValuePair(Of String, String)) As Task(Of String)
        ' Hidden inputs are found only when their attributes come in the order type, name, id,
        ' value. The button gets the value "x" so the server treats it as clicked. The caller's
        ' fields are appended last.
        Dim form = Regex.Matches(Await GetPage(site), "<input type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""").
            Select(Function(m) KeyValuePair.Create(m.Groups(1).Value, m.Groups(2).Value)).
            Append(KeyValuePair.Create(button, "x")).Concat(fields)
        ' FormUrlEncodedContent encodes the values, so text such as "a < b" reaches the server
        ' unescaped.
        Dim response = Await Client.PostAsync(Base & site & "/WebForm1.aspx", New FormUrlEncodedContent(form))
        ' A non-success status throws here, which fails the calling test.
        Return Await response.EnsureSuccessStatusCode().Content.ReadAsStringAsync()
    End Function

    ' The label's content as the page sends it.
    Private Shared Function Label(html As String, id As String) As String
        ' The lazy match with Singleline stops at the first closing span after the id. A label
        ' that isn't found yields an empty string.
        Return Regex.Match(html, "<span id=""" & id & """>(.*?)</span>", RegexOptions.Singleline).Groups(1).Value
    End Function

    ' What the page should say of the group, from the groups that id lists for this user.
    Private Shared Function Membership(group As String) As String
        Dim id = Process.Start(New ProcessStartInfo("id", "-Gn") With {.RedirectStandardOutput = True})
        ' Split() with no arguments splits on whitespace, so a group name must match a whole token
        ' exactly, backslash included.
        Return If(id.StandardOutput.ReadToEnd().Split().Contains(group), "所属しています", "所属していません")
    End Function

    <Theory>
    <InlineData("001_B30121ID")>
    <InlineData("004_B30111identity")>
    Public Async Function ShowsTheIdentityAndItsGroups(site As String) As Task
        Dim page = Await GetPage(site)
        Assert.Equal(Environment.UserName, Label(page, "Label3"))
        ' A missing Label5 also gives an empty string, so this fails in that case too.
        Assert.NotEqual("", Label(page, "Label5"))
        Assert.Equal(Membership("builtin\Administrators"), Label(page, "Label7"))
        Assert.Equal(Membership("builtin\Users"), Label(page, "Label9"))
    End Function

    <Fact>
    Public Async Function GreetsTheTypedNameHtmlEncoded() As Task
        Dim page = Await PostBack("002_konchiha", "Button1", KeyValuePair.Create("TextBox1", "a < b & ""c"""))
        ' Each of <, & and the quotes must come back as an entity, so the raw input can't be
        ' echoed.
        Assert.Equal("こんにちは、a &lt; b &amp; &quot;c&quot; さん！", Label(page, "Label2"))
        page = Await PostBack("002_konchiha", "Button1", KeyValuePair.Create("TextBox1", ""))
        ' An empty name leaves only the space before さん.
        Assert.Equal("こんにちは、 さん！", Label(page, "Label2"))
    End Function

    <Fact>
    Public Async Function ParentShowsTheIdentity() As Task
        Dim page = Await GetPage("003_B30131Parent1")
        Assert.Equal(Environment.UserName, Label(page, "Label3"))
        Assert.NotEqual("", Label(page, "Label5"))
    End Function
End Class
