' What a user does on the Add Credential page, a test each, then the rules that it rests on.
<Collection("Site")>
Public Class AddCredentialTests
    ''' <summary>
    ''' The shared fixture of the "Site" collection, used to seed rows and to read the database
    ''' directly.
    ''' </summary>
    Private ReadOnly site As Site

    Private Shared ReadOnly Sites As String = "INSERT INTO Sites VALUES (1, 'London'), (2, 'New York')"
    ''' <summary>
    ''' London (site 1) holds four hosts whose names differ in case, so matching and sorting must
    ''' ignore case; New York (site 2) holds only a Firewall running FortiOS, so choosing it visibly
    ''' changes every list.
    ''' </summary>
    Private Shared ReadOnly Hosts As String = "INSERT INTO Hosts VALUES " &
        "(1, 'LON-WEB01', 1, 'Server', 'Windows'), (2, 'lon-web02', 1, 'Server', 'Linux'), (3, 'LON-DB01', 1, 'Database', 'Windows'), " &
        "(4, 'LON-DEV05', 1, 'Workstation', 'Linux'), (5, 'NY-WEB01', 2, 'Firewall', 'FortiOS')"
    ''' <summary>
    ''' Passwords 7 and 8 belong to list 1 and 9 to list 2; the search keys in later tests are built
    ''' from these IDs and the list path plus user name.
    ''' </summary>
    Private Shared ReadOnly Passwords As String = "INSERT INTO PasswordLists VALUES (1, 'Infra\London', 'folder.png'), (2, 'Infra\New York', 'folder.png'); " &
        "INSERT INTO Passwords VALUES (7, 1, 'Domain admin', 'administrator'), (8, 1, 'SQL sa', 'sa'), (9, 2, 'Root', 'root')"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from this seed, and Seed
    ''' empties the tables first, so rows saved or inserted by one test never reach the next.
    ''' </summary>
    Public Sub New(site As Site)
        Me.site = site
        site.Seed(Sites, Hosts, Passwords)
    End Sub

    ''' <summary>
    ''' Counts an element as shown when its exact id attribute appears anywhere in the markup,
    ''' hidden or not.
    ''' </summary>
    Private Shared Function Shown(page As PageSession, id As String) As Boolean
        Return page.Html.Contains("id=""" & id & """")
    End Function

    ''' <summary>
    ''' An element counts as selected when it is present and not the first child of a hidden div,
    ''' which is the exact markup the page emits for an unselected page view.
    ''' </summary>
    Private Shared Function Selected(page As PageSession, id As String) As Boolean
        Return Shown(page, id) AndAlso Not page.Html.Contains("<div style=""display: none;""><div id=""" & id & """")
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheFormWithListsFromTheDatabase()
        Dim page As New PageSession
        Assert.Contains("Add Remote Session Credential", page.Html)
        Assert.Contains(">Query Properties</a>", page.Html)
        Assert.Contains(">Query Results</a>", page.Html)
        ' None of the expected lists holds Firewall or FortiOS, so on first load the check boxes
        ' carry only site 1's values.
        Assert.Equal({"London", "New York"}, page.Options("Sites"))
        Assert.Equal({"Database", "Server", "Workstation"}, page.CheckBoxes("HostTypes"))
        Assert.Equal({"Linux", "Windows"}, page.CheckBoxes("OperatingSystems"))
        Assert.Contains(">Save</a>", page.Html)
        Assert.Contains(">Cancel</a>", page.Html)
    End Sub

    <Fact>
    Public Sub ChoosingASiteRefillsHostTypesAndSystemsWithThatSitesValues()
        ' Sends the dropdown's auto-postback: the target names the control and the changed field
        ' carries the new site ID.
        Dim page = New PageSession().Post("Sites", "", "Sites", "2")
        Assert.Equal({"Firewall"}, page.CheckBoxes("HostTypes"))
        Assert.Equal({"FortiOS"}, page.CheckBoxes("OperatingSystems"))
    End Sub

    <Fact>
    Public Sub ChoosingTheConnectionTypeShowsItsNoteOnly()
        ' The "$2" suffix names the radio item that raised the postback, while the posted field
        ' value decides which radio is checked.
        Dim page = New PageSession().Post("RemoteConnectionType$2", "", "RemoteConnectionType", "Teamviewer")
        Assert.True(Shown(page, "TeamviewerAlert") And Not Shown(page, "SQLServerAlert"))
        page.Post("RemoteConnectionType$5", "", "RemoteConnectionType", "SQL")
        Assert.True(Shown(page, "SQLServerAlert") And Not Shown(page, "TeamviewerAlert"))
        page.Post("RemoteConnectionType$0", "", "RemoteConnectionType", "RDP")
        Assert.False(Shown(page, "SQLServerAlert") Or Shown(page, "TeamviewerAlert"))
    End Sub

    <Fact>
    Public Sub TheChosenTabSelectsItsPageViewAndSurvivesPostbacks()
        Dim page As New PageSession
        Assert.True(Selected(page, "CredentialDetailsPage") And Not Selected(page, "QueryResultsTab"))
        ' Argument "1" picks the second tab. Description is posted as well, so the check on the
        ' last lines can prove typed text survives the later postbacks.
        page.Post("RadTabStrip1", "1", "Description", "kept")
        Assert.True(Selected(page, "QueryResultsTab") And Not Selected(page, "CredentialDetailsPage"))
        ' A site change is a different postback, and the chosen tab must still hold afterwards.
        page.Post("Sites", "", "Sites", "2")
        Assert.True(Selected(page, "QueryResultsTab"))
        Assert.Contains("value=""kept""", page.Post("RadTabStrip1", "0").Html)
        Assert.True(Selected(page, "CredentialDetailsPage"))
    End Sub

    <Fact>
    Public Sub QueryHostsListsTheMatchingHosts()
        Dim page As New PageSession
        ' The grid stays empty until QueryButton is posted.
        Assert.Empty(page.GridHosts())
        ' "web" finds both London web hosts whatever their case; NY-WEB01 is left out because site
        ' 1 is still chosen.
        page.Post("QueryButton", "", "HostName", "web")
        Assert.Equal({"LON-WEB01", "lon-web02"}, page.GridHosts())
    End Sub

    <Fact>
    Public Sub HostsMatchTheSiteNameListsTypesAndSystemsIgnoringCase()
        ' Posts QueryButton from a fresh page with the given field changes and returns the host
        ' names in grid order.
        Dim query = Function(changes() As String) New PageSession().Post("QueryButton", "", changes).GridHosts()
        ' With no filters, all four London hosts come back in name order ignoring case.
        Assert.Equal({"LON-DB01", "LON-DEV05", "LON-WEB01", "lon-web02"}, query({}))
        ' Each comma-separated pattern is trimmed, and a host matches if any pattern matches, so
        ' the two web hosts and LON-DB01 are listed.
        Assert.Equal({"LON-DB01", "LON-WEB01", "lon-web02"}, query({"HostName", " WEB , db01 "}))
        Assert.Equal({"LON-DB01", "LON-DEV05"}, query({"HostNameExclude", "Web"}))
        ' The leading "|" makes Post send an empty value before each chosen one. Type Server or
        ' Database plus Windows leaves out lon-web02, which runs Linux.
        Assert.Equal({"LON-DB01", "LON-WEB01"}, query({"HostTypes", "|Server|Database", "OperatingSystems", "|Windows"}))
        ' With site 2 chosen and no name filter, only the New York host matches.
        Assert.Equal({"NY-WEB01"}, New PageSession().Post("Sites", "", "Sites", "2").Post("QueryButton", "").GridHosts())
    End Sub

    <Fact>
    Public Sub TheHostNameHeaderSortsBothWays()
        Dim page = New PageSession().Post("QueryButton", "", "HostName", "lon")
        ' The first header click sorts ascending ignoring case, and the second reverses it.
        Assert.Equal({"LON-DB01", "LON-DEV05", "LON-WEB01", "lon-web02"}, page.Post("RadGrid1", "HostName").GridHosts())
        Assert.Equal({"lon-web02", "LON-WEB01", "LON-DEV05", "LON-DB01"}, page.Post("RadGrid1", "HostName").GridHosts())
        ' A postback with no target must keep the descending order, so the sort state survives
        ' round trips.
        Assert.Equal({"lon-web02", "LON-WEB01", "LON-DEV05", "LON-DB01"}, page.Post("", "").GridHosts())
    End Sub

    Private Shared Function Found(page As PageSession) As String()
        ' The keys are JSON inside an attribute, so quotes arrive as entities and are decoded
        ' here.
        Return Regex.Matches(page.Html, "data-item=""([^""]*)""").Cast(Of Match)().Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub SearchingListsTheMatchingPasswordsWithTheirKeys()
        ' "london\" matches the path of both London passwords without regard to case, but not root
        ' in New York.
        Dim page = New PageSession().Post("RadSearchBox1", "", "RadSearchBox1", "london\")
        ' IDs are posted as JSON strings, and the path's backslashes are doubled by JSON escaping.
        Assert.Equal({"{""PasswordListID"":""1"",""PasswordID"":""7"",""TreePathUserName"":""Infra\\London\\administrator""}",
                      "{""PasswordListID"":""1"",""PasswordID"":""8"",""TreePathUserName"":""Infra\\London\\sa""}"}, Found(page))
        ' The visible text is the path and user name, followed by the title in parentheses padded
        ' with non-breaking spaces.
        Assert.Contains("Infra\London\sa&nbsp;(&nbsp;SQL sa &nbsp;)", page.Html)
        Assert.Empty(Found(page.Post("RadSearchBox1", "", "RadSearchBox1", "nowhere")))
    End Sub

    <Fact>
    Public Sub SearchingListsAtMostTwentyPasswords()
        ' The first insert adds svc7, svc8 and svc9 to list 2, leaving six passwords. The
        ' self-join then yields 36 rows, cut to 30, so 33 list-2 rows match "New York\svc", more
        ' than the cap.
        site.Query("INSERT INTO Passwords (PasswordListID, Title, UserName) SELECT 2, 'Service', 'svc' || PasswordID FROM Passwords; " &
                   "INSERT INTO Passwords (PasswordListID, Title, UserName) SELECT 2, 'Service', 'svc' FROM Passwords, Passwords LIMIT 30")
        Assert.Equal(20, Found(New PageSession().Post("RadSearchBox1", "", "RadSearchBox1", "NEW YORK\SVC")).Length)
    End Sub

    ''' <summary>
    ''' Columns are read in a fixed order so a saved row can be compared as one joined string.
    ''' </summary>
    Private Function Stored() As DataTable
        Return site.Query("SELECT Description, HostNameMatch, HostNameExclude, SiteID, HostTypes, OperatingSystems, ConnectionType, PasswordListID, PasswordID FROM RemoteSessionCredentials")
    End Function

    <Fact>
    Public Sub SaveStoresTheCredentialRuleAndReturnsToAFreshForm()
        ' SSH is chosen through its own radio postback before the save.
        Dim page = New PageSession().Post("RemoteConnectionType$1", "", "RemoteConnectionType", "SSH")
        ' HostName is stored as HostNameMatch, the checked types are stored comma-joined, and
        ' SiteID is 1 because the site was never changed.
        page.Post("SaveButton", "", "Description", "Linux web", "HostName", "web", "HostNameExclude", "02", "HostTypes", "|Server|Workstation",
                  "OperatingSystems", "|Linux", "PasswordListID", "1", "PasswordID", "8", "TreePathUserName", "Infra\London\sa")
        ' A 302 is seen here, not followed, because the session's client does not follow
        ' redirects.
        Assert.Equal(HttpStatusCode.Found, page.Response.StatusCode)
        ' Single also asserts that exactly one row was written.
        Assert.Equal("Linux web|web|02|1|Server,Workstation|Linux|SSH|1|8", String.Join("|", Stored().Rows.Cast(Of DataRow)().Single().ItemArray))
    End Sub

    <Fact>
    Public Sub CancelStoresNothingAndReturnsToAFreshForm()
        ' Filled-in fields, including a linked credential, must not be stored on cancel.
        Dim page = New PageSession().Post("CancelButton", "", "Description", "Not kept", "PasswordListID", "1", "PasswordID", "8")
        Assert.Equal(HttpStatusCode.Found, page.Response.StatusCode)
        Assert.Equal(0, Stored().Rows.Count)
    End Sub

    <Fact>
    Public Sub SaveRefusesAnEmptyDescriptionAndAMissingCredential()
        Dim page = New PageSession().Post("SaveButton", "", "Description", "", "PasswordListID", "1", "PasswordID", "8")
        ' A refused save answers 200 with no redirect.
        Assert.Equal(HttpStatusCode.OK, page.Response.StatusCode)
        Assert.Contains("RequiredFieldValidator1.isvalid = ""False""", page.Html)
        ' The description is now filled, but both credential IDs are empty, so the page answers
        ' with an alert instead.
        page.Post("SaveButton", "", "Description", "No credential", "PasswordListID", "", "PasswordID", "")
        Assert.Equal(HttpStatusCode.OK, page.Response.StatusCode)
        Assert.Contains("alert('Please link a credential before saving.')", page.Html)
        Assert.Equal(0, Stored().Rows.Count)
    End Sub
End Class
