Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' Uses the settlement page as a browser does: GETs, and form posts of every field that the page
''' rendered (less disabled ones) with the changes that a user or the page's script makes, and the
''' pressed button or the __doPostBack target.
''' </summary>
Public Class Browser
    Public Const Page As String = "Insurance/AcknowledgedBatchProcessing.aspx"
    Private ReadOnly client As HttpClient
    Private query As String = ""
    Public Html As String
    Public Address As Uri

    Public Sub New(ByVal site As Site, Optional ByVal userCode As String = "CASHIER", Optional ByVal hospital As String = "H1")
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(site.BaseUrl)}
        If userCode IsNot Nothing Then Load(client.GetAsync("SignIn.aspx?UserCode=" & userCode & "&UserName=Cashier&HoCode=" & hospital))
    End Sub

    Public Function Open(Optional ByVal pageQuery As String = "") As Browser
        query = pageQuery
        Load(client.GetAsync(Page & query))
        Return Me
    End Function

    ''' <summary>Posts the form as the named submit button does; changes are name, value pairs (Nothing leaves a field out).</summary>
    Public Function Press(ByVal button As String, ByVal ParamArray changes() As String) As Browser
        Return Submit(button, "", "", changes)
    End Function

    ''' <summary>Posts the form as __doPostBack(target, argument) does.</summary>
    Public Function Raise(ByVal target As String, ByVal argument As String, ByVal ParamArray changes() As String) As Browser
        Return Submit(Nothing, target, argument, changes)
    End Function

    ''' <summary>Posts a page method as the page's script does: JSON in, JSON out.</summary>
    Public Function PageMethod(ByVal name As String, ByVal json As String) As String
        Return client.PostAsync(Page & "/" & name, New StringContent(json, Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Function Submit(ByVal button As String, ByVal target As String, ByVal argument As String, ByVal changes() As String) As Browser
        Dim form As Dictionary(Of String, String) = Fields()
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        If button IsNot Nothing Then form(button) = "1"
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then form.Remove(changes(i)) Else form(changes(i)) = changes(i + 1)
        Next
        Dim body As String = String.Join("&", form.Select(Function(f) HttpUtility.UrlEncode(f.Key) & "=" & HttpUtility.UrlEncode(f.Value)))
        Load(client.PostAsync(Page & query, New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")))
        Return Me
    End Function

    Private Sub Load(ByVal response As Threading.Tasks.Task(Of HttpResponseMessage))
        Address = response.Result.RequestMessage.RequestUri
        Html = response.Result.Content.ReadAsStringAsync().Result
        Assert.True(response.Result.IsSuccessStatusCode, Html)
    End Sub

    ''' <summary>The form's fields as the browser would post them.</summary>
    Public Function Fields(Optional ByVal withDisabled As Boolean = False) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a As Dictionary(Of String, String) = Attributes(tag.Value)
            Dim type As String = If(a.ContainsKey("type"), a("type"), "text")
            If Not a.ContainsKey("name") OrElse (a.ContainsKey("disabled") And Not withDisabled) OrElse {"submit", "button", "image"}.Contains(type) Then Continue For
            If type = "checkbox" AndAlso Not a.ContainsKey("checked") Then Continue For
            form(a("name")) = If(a.ContainsKey("value"), a("value"), If(type = "checkbox", "on", ""))
        Next
        For Each tag As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim a As Dictionary(Of String, String) = Attributes(tag.Groups(1).Value)
            Dim options As List(Of Dictionary(Of String, String)) = Regex.Matches(tag.Groups(2).Value, "<option\b[^>]*>").Cast(Of Match).Select(Function(o) Attributes(o.Value)).ToList()
            If options.Count > 0 AndAlso (withDisabled Or Not a.ContainsKey("disabled")) Then form(a("name")) = If(options.FirstOrDefault(Function(o) o.ContainsKey("selected")), options(0))("value")
        Next
        For Each tag As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            form(Attributes(tag.Groups(1).Value)("name")) = HttpUtility.HtmlDecode(tag.Groups(2).Value.TrimStart(ControlChars.Cr, ControlChars.Lf))
        Next
        Return form
    End Function

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        Return Regex.Matches(tag, "([\w$:-]+)=""([^""]*)""").Cast(Of Match).GroupBy(Function(m) m.Groups(1).Value.ToLowerInvariant()).
            ToDictionary(Function(g) g.Key, Function(g) HttpUtility.HtmlDecode(g.First().Groups(2).Value))
    End Function

    ''' <summary>The value that the field shows, disabled or not.</summary>
    Public Function Value(ByVal name As String) As String
        Dim form As Dictionary(Of String, String) = Fields(True)
        Return If(form.ContainsKey(name), form(name), Nothing)
    End Function

    ''' <summary>The text of the element with that id.</summary>
    Public Function Text(ByVal id As String) As String
        Dim m As Match = Regex.Match(Html, "id=""" & id & """[^>]*>([^<]*)<")
        Return If(m.Success, HttpUtility.HtmlDecode(m.Groups(1).Value).Trim(), Nothing)
    End Function

    ''' <summary>The messages of the ShowError calls that the page registered.</summary>
    Public Function Warnings() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('\w+','([^']*)'\)").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    ''' <summary>The bills in the grid's page on display: bill # and due amount.</summary>
    Public Function Bills() As Dictionary(Of String, String)
        Return Regex.Matches(Html, "lblOutlet[^<]*</span>\s*</td><td[^>]*>([^<]*)</td>.*?lblPatientname[^<]*</span>\s*</td><td[^>]*>([^<]*)</td>", RegexOptions.Singleline).
            Cast(Of Match).ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
    End Function

    ''' <summary>The name of a field in the grid's row (0 for the first row on display).</summary>
    Public Shared Function Row(ByVal index As Integer, ByVal field As String) As String
        Return "grdBatch$ctl" & (index + 2).ToString("00") & "$" & field
    End Function

End Class
