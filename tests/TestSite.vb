Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A browser's session on the running site (bash run.sh test starts it): cookies, the page's
''' form as a browser posts it, and postbacks.
''' </summary>
Public Class TestSite
    ''' <summary>
    ''' Answer records absolute URLs beginning with this address, which is why callers can strip it
    ''' from LastUrl.
    ''' </summary>
    Public Const Address As String = "http://127.0.0.1:8080"
    ''' <summary>
    ''' Callers append a patient number, e.g. Page &amp; "P0001".
    ''' </summary>
    Public Const Page As String = "/OP/PatientEditing.aspx?Pt_No="
    ''' <summary>
    ''' The client's cookie container holds the session cookie, so one instance acts as one browser
    ''' and a new instance starts signed out; HttpClientHandler follows redirects by default.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})

    ''' <summary>The address of the last answer, after redirects.</summary>
    Public Property LastUrl As String

    ''' <summary>
    ''' The stub's UserCode and HoCode post sets the session cookie in this instance's container, so
    ''' every later request on it is signed in.
    ''' </summary>
    Public Shared Function SignedIn() As TestSite
        Dim site As New TestSite
        site.Post("/Stubs/SignIn.ashx", New Dictionary(Of String, String) From {{"UserCode", "TESTER"}, {"HoCode", "H1"}})
        Return site
    End Function

    Public Function GetHtml(ByVal path As String) As String
        ' Result blocks on the async call, keeping each test synchronous.
        Return Answer(client.GetAsync(Address & path).Result)
    End Function

    Public Function Post(ByVal path As String, ByVal fields As Dictionary(Of String, String)) As String
        Return Answer(client.PostAsync(Address & path, New FormUrlEncodedContent(fields)).Result)
    End Function

    Public Function PostJson(ByVal path As String, ByVal json As String) As String
        ' The body is sent as UTF-8 text with the application/json content type.
        Return Answer(client.PostAsync(Address & path, New StringContent(json, Text.Encoding.UTF8, "application/json")).Result)
    End Function

    ''' <summary>Posts the form of html back with __EVENTTARGET target, after the changes.</summary>
    Public Function PostBack(ByVal path As String, ByVal html As String, ByVal target As String, ByVal ParamArray changes() As String) As String
        ' Start from exactly what a browser would post of this page, hidden fields included.
        Dim fields As Dictionary(Of String, String) = FormFields(html)
        ' __EVENTTARGET names the control that raised the postback, e.g. "btnSave".
        fields("__EVENTTARGET") = target
        ' changes holds name/value pairs, e.g. ("txtFirstName", "INTRUDER"); an odd count has no
        ' value for its last name and fails on changes(i + 1).
        For i As Integer = 0 To changes.Length - 1 Step 2
            fields(changes(i)) = changes(i + 1)
        Next
        Return Post(path, fields)
    End Function

    Private Function Answer(ByVal response As HttpResponseMessage) As String
        ' RequestMessage is the request that produced this response, after any redirects, so its
        ' URI is the final address.
        LastUrl = response.RequestMessage.RequestUri.ToString
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>What a browser posts of a form: enabled inputs, checked boxes, selected options.</summary>
    Public Shared Function FormFields(ByVal html As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input([^>]*)>")
            ' A tag without a type attribute counts as a text input, as in browsers.
            Dim name As String = Attribute(input.Value, "name"), type As String = If(Attribute(input.Value, "type"), "text")
            ' Inputs without a name, any tag containing "disabled=", and buttons are not posted.
            If name Is Nothing OrElse input.Value.Contains("disabled=") OrElse type = "button" Then Continue For
            If type = "checkbox" OrElse type = "radio" Then
                ' Boxes and radios are posted only when checked, with "on" when they have no
                ' value.
                If input.Value.Contains("checked=""checked""") Then fields(name) = If(Attribute(input.Value, "value"), "on")
            Else
                fields(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        ' Singleline lets (.*?) span line breaks, and being lazy it stops at the first closing
        ' tag.
        For Each list As Match In Regex.Matches(html, "<select([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim options As MatchCollection = Regex.Matches(list.Groups(2).Value, "<option([^>]*)value=""([^""]*)""")
            ' The first option whose text contains "selected" wins, else the first option; a list
            ' without options posts "".
            Dim chosen As Match = options.Cast(Of Match).FirstOrDefault(Function(o) o.Value.Contains("selected"))
            If chosen Is Nothing AndAlso options.Count > 0 Then chosen = options(0)
            fields(Attribute(list.Value, "name")) = If(chosen Is Nothing, "", WebUtility.HtmlDecode(chosen.Groups(2).Value))
        Next
        For Each area As Match In Regex.Matches(html, "<textarea([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            fields(Attribute(area.Value, "name")) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
        Return fields
    End Function

    ''' <summary>An attribute of the first tag in html, Nothing when it has none.</summary>
    Public Shared Function Attribute(ByVal html As String, ByVal name As String) As String
        ' The ^ keeps the search inside the first tag, and \s before the name stops "id" matching
        ' inside "data-id".
        Dim found As Match = Regex.Match(html, "^<[^>]*?\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The tag of the element with that id.</summary>
    Public Shared Function Tag(ByVal html As String, ByVal id As String) As String
        ' A failed match gives "", which Value then turns into Nothing because Attribute needs a
        ' leading "<".
        Return Regex.Match(html, "<(input|select|img|textarea)[^>]*\sid=""" & id & """[^>]*>").Value
    End Function

    Public Shared Function Value(ByVal html As String, ByVal id As String) As String
        Return Attribute(Tag(html, id), "value")
    End Function

    Public Shared Function Selected(ByVal html As String, ByVal id As String) As String
        Dim list As String = Regex.Match(html, "<select[^>]*\sid=""" & id & """.*?</select>", RegexOptions.Singleline).Value
        ' The option must have selected before value, exactly as written here; any other layout
        ' returns "".
        Return Regex.Match(list, "<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>The site's folder (src/).</summary>
    Public Shared ReadOnly Property SiteFolder As String
        Get
            ' Walks up from the test binary's folder until one contains src/web.config.
            Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until File.Exists(Path.Combine(folder.FullName, "src", "web.config"))
                folder = folder.Parent
            Loop
            Return Path.Combine(folder.FullName, "src")
        End Get
    End Property

    ''' <summary>Reloads the database's schema and seed, as run.sh does.</summary>
    Public Shared Sub ResetDatabase()
        ' The db folder sits beside src.
        Dim db As String = Path.Combine(SiteFolder, "..", "db")
        ' Schema then seed go in one command text, so one ExecuteNonQuery applies both in that
        ' order.
        Execute(File.ReadAllText(Path.Combine(db, "schema.sql")) & File.ReadAllText(Path.Combine(db, "seed.sql")))
    End Sub

    Public Shared Function Execute(ByVal sql As String) As Integer
        Using connection As NpgsqlConnection = Open(), command As New NpgsqlCommand(sql, connection)
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first column of each row, as text.</summary>
    Public Shared Function Rows(ByVal sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using connection As NpgsqlConnection = Open(), command As New NpgsqlCommand(sql, connection), reader As NpgsqlDataReader = command.ExecuteReader()
            While reader.Read()
                ' SQL NULL comes back as Nothing; other values go through ToString.
                result.Add(If(reader.IsDBNull(0), Nothing, reader(0).ToString))
            End While
        End Using
        Return result
    End Function

    Private Shared Function Open() As NpgsqlConnection
        Dim config As XDocument = XDocument.Load(Path.Combine(SiteFolder, "web.config"))
        ' The connection string is the web.config entry named CAS, so tests use the site's own
        ' database; First throws if that entry is absent.
        Dim connection As New NpgsqlConnection(config.Descendants("add").First(Function(a) CStr(a.Attribute("name")) = "CAS").Attribute("connectionString").Value)
        ' The connection is returned open; callers' Using blocks close it.
        connection.Open()
        Return connection
    End Function
End Class
