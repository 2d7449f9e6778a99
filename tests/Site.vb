' Starts the site with the README's start command on ports and a database file of its own, and talks to the
' page as a browser does: it keeps the form's fields (__VIEWSTATE, __EVENTVALIDATION, ...) and posts them back.
Imports System.Diagnostics
Imports System.IO

''' <summary>
''' One instance is shared by every test class in the "Site" collection; it starts the server once
''' and stops it on Dispose.
''' </summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' The port must match the PORT value given to start.sh below.
    ''' </summary>
    Public Const Url As String = "http://127.0.0.1:18080/remotesessionlauncher/addcredential.aspx"
    Private ReadOnly server As Process
    Private ReadOnly database As String

    Public Sub New()
        ' The repository root is taken as the first ancestor of the test output directory that
        ' holds start.sh.
        Dim root = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(root.FullName, "start.sh"))
            root = root.Parent
        Loop
        database = Path.Combine(root.FullName, "src", "App_Data", "tests.db")
        ' The file is deleted before start so each run begins without rows left from an earlier
        ' run.
        File.Delete(database)
        ' UseShellExecute must be False both to redirect output and to set environment variables.
        Dim start As New ProcessStartInfo("bash", "start.sh") With {.WorkingDirectory = root.FullName, .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("PORT") = "18080"
        start.EnvironmentVariables("FASTCGI_PORT") = "19000"
        start.EnvironmentVariables("LAUNCHER_DB") = "tests.db"
        server = Process.Start(start)
        ' Blocks until the script writes its first line, then polls the page.
        server.StandardOutput.ReadLine()
        Dim waited = Stopwatch.StartNew()
        ' Polls every half second for up to 120 seconds. Refused connections surface from Result
        ' as AggregateException and are swallowed, and a non-success status also retries.
        Do
            Try
                Using client As New HttpClient
                    If client.GetAsync(Url).Result.IsSuccessStatusCode Then Exit Do
                End Using
            Catch ex As AggregateException
            End Try
            If waited.Elapsed.TotalSeconds > 120 Then Throw New TimeoutException("The site did not start at " & Url)
            Threading.Thread.Sleep(500)
        Loop
    End Sub

    ' Empties every table, then runs the given statements.
    Public Sub Seed(ParamArray statements() As String)
        ' Child rows go before the tables they reference. The last DELETE already ends with ";",
        ' so the joined statements follow directly.
        Query("DELETE FROM RemoteSessionCredentials; DELETE FROM Passwords; DELETE FROM PasswordLists; DELETE FROM Hosts; DELETE FROM Sites;" & String.Join(";", statements))
    End Sub

    ''' <summary>
    ''' Opens a fresh SQLite connection on each call and runs the whole text as one command.
    ''' Statements that return no rows give an empty table.
    ''' </summary>
    Public Function Query(sql As String) As DataTable
        Using connection = Common.DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
            connection.ConnectionString = "Data Source=" & database & ";Version=3"
            connection.Open()
            Using command = connection.CreateCommand()
                command.CommandText = sql
                Dim table As New DataTable
                table.Load(command.ExecuteReader())
                Return table
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Sends SIGTERM, waits up to 20 seconds for the server to exit, then removes the test
        ' database.
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit(20000)
        File.Delete(database)
    End Sub
End Class

''' <summary>
''' Ties the "Site" name to the fixture, so classes marked Collection("Site") share one Site and do
''' not run in parallel with each other.
''' </summary>
<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

Public Class PageSession
    ''' <summary>
    ''' Redirects are not followed, so tests can see the 302 that Save and Cancel return.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
    Public Property Html As String
    Public Property Response As HttpResponseMessage

    Public Sub New()
        client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/5.0 (X11; Linux x86_64) AppleWebKit/537.36 (KHTML, like Gecko) Chrome/120.0 Safari/537.36")
        ' Each session starts with a GET, and the returned Html is the state that later posts read
        ' their fields from.
        Response = client.GetAsync(Site.Url).Result
        Html = Response.Content.ReadAsStringAsync().Result
    End Sub

    ' The fields that the browser would post: text and hidden inputs, checked boxes and radios, chosen options.
    Public Function Fields() As List(Of KeyValuePair(Of String, String))
        Dim result As New List(Of KeyValuePair(Of String, String))
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            ' Reads one double-quoted attribute preceded by a space; a missing attribute gives an
            ' empty string.
            Dim attribute = Function(name As String) WebUtility.HtmlDecode(Regex.Match(input.Value, " " & name & "=""([^""]*)""").Groups(1).Value)
            Dim kind = attribute("type")
            If attribute("name") = "" OrElse kind = "button" Then Continue For
            ' Unchecked boxes and radios are left out, as a browser leaves them out.
            If (kind = "checkbox" OrElse kind = "radio") AndAlso Not input.Value.Contains("checked=") Then Continue For
            result.Add(New KeyValuePair(Of String, String)(attribute("name"), attribute("value")))
        Next
        For Each list As Match In Regex.Matches(Html, "<select [^>]*name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            ' Only the option marked selected is posted; if none is marked, an empty value is
            ' sent.
            Dim chosen = Regex.Match(list.Groups(2).Value, "<option value=""([^""]*)"" selected")
            result.Add(New KeyValuePair(Of String, String)(list.Groups(1).Value, chosen.Groups(1).Value))
        Next
        Return result
    End Function

    ' Posts the form back as __doPostBack(target, argument) does, with the named fields set to new values.
    Public Function Post(target As String, argument As String, ParamArray changes() As String) As PageSession
        ' Old event fields are dropped because target and argument are added afresh below;
        ' __EVENTVALIDATION must be kept for the server to accept the post.
        Dim form = Fields().Where(Function(field) Not field.Key.StartsWith("__EVENT") OrElse field.Key = "__EVENTVALIDATION").ToList()
        ' Changes come as name and value pairs. Each value is split on "|" so one name can post
        ' several values, and an empty value still posts once.
        For index = 0 To changes.Length - 1 Step 2
            Dim name = changes(index)
            form.RemoveAll(Function(field) field.Key = name)
            For Each value In changes(index + 1).Split("|"c)
                form.Add(New KeyValuePair(Of String, String)(name, value))
            Next
        Next
        form.Add(New KeyValuePair(Of String, String)("__EVENTTARGET", target))
        form.Add(New KeyValuePair(Of String, String)("__EVENTARGUMENT", argument))
        Response = client.PostAsync(Site.Url, New FormUrlEncodedContent(form)).Result
        Html = Response.Content.ReadAsStringAsync().Result
        ' Returns the same session so posts can be chained.
        Return Me
    End Function

    Public Function Options(name As String) As String()
        Dim list = Regex.Match(Html, "<select [^>]*name=""" & name & """[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        ' Returns each option's visible text, trimmed.
        Return Regex.Matches(list, "<option[^>]*>\s*([^<]*?)\s*</option>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Public Function CheckBoxes(name As String) As String()
        ' Relies on the page writing type, name and value in exactly this order.
        Return Regex.Matches(Html, "<input type=""checkbox"" name=""" & name & """ value=""([^""]*)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Public Function GridHosts() As String()
        ' Takes the trimmed text that follows each row's HostImage_N image in its cell.
        Return Regex.Matches(Html, "HostImage_\d+""[^>]*/>\s*([^<]*?)\s*</td>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function
End Class
