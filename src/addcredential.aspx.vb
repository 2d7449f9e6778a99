' The code-behind of the Add Credential page: the page class ASP.remotesessionlauncher_addcredential_aspx
' (addcredential.aspx.designer.vb) builds the controls and inherits this class, which handles their events.

Partial Public Class remotesessionlauncher_addcredential
    Inherits System.Web.UI.Page

    Protected WithEvents litHead As Literal
    Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As HtmlHead
    Protected WithEvents RadScriptManager1 As Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As Image
    Protected WithEvents RadTabStrip1 As Telerik.Web.UI.RadTabStrip
    Protected WithEvents Label2 As Label
    Protected WithEvents Description As TextBox
    Protected WithEvents Label5 As Label
    Protected WithEvents HostName As TextBox
    Protected WithEvents Label7 As Label
    Protected WithEvents HostNameExclude As TextBox
    Protected WithEvents Label12 As Label
    Protected WithEvents Sites As Telerik.Web.UI.RadComboBox
    Protected WithEvents Label1 As Label
    Protected WithEvents HostTypes As Telerik.Web.UI.RadComboBox
    Protected WithEvents Label3 As Label
    Protected WithEvents OperatingSystems As Telerik.Web.UI.RadComboBox
    Protected WithEvents Label6 As Label
    Protected WithEvents RemoteConnectionType As RadioButtonList
    Protected WithEvents Label4 As Label
    Protected WithEvents PasswordRequired As HtmlGenericControl
    Protected WithEvents RadSearchBox1 As Telerik.Web.UI.RadSearchBox
    Protected WithEvents LinkPasswordTable As HtmlTable
    Protected WithEvents AlertImage As Image
    Protected WithEvents TeamviewerAlert As HtmlGenericControl
    Protected WithEvents Image1 As Image
    Protected WithEvents SQLServerAlert As HtmlGenericControl
    Protected WithEvents CredentialDetailsPage As Telerik.Web.UI.RadPageView
    Protected WithEvents QueryButton As LinkButton
    Protected WithEvents RadGrid1 As Telerik.Web.UI.RadGrid
    Protected WithEvents QueryResultsTab As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage1 As Telerik.Web.UI.RadMultiPage
    Protected WithEvents SaveButton As LinkButton
    Protected WithEvents CancelButton As LinkButton
    Protected WithEvents RadAjaxLoadingPanel1 As Telerik.Web.UI.RadAjaxLoadingPanel
    Protected WithEvents MainPanel As Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents RequiredFieldValidator1 As RequiredFieldValidator
    Protected WithEvents ValidationSummary1 As ValidationSummary
    ''' <summary>
    ''' These hold the linked credential. SaveButton_Click stores PasswordListID and PasswordID, and
    ''' it refuses to save while PasswordID is empty.
    ''' </summary>
    Protected WithEvents PasswordListID As TextBox
    Protected WithEvents PasswordID As TextBox
    Protected WithEvents TreePathUserName As TextBox
    Protected WithEvents form1 As HtmlForm

    ' Runs one statement on the database named in web.config; values go in as @p0, @p1, ...
    Private Function RunSql(sql As String, ParamArray values() As Object) As DataTable
        ' Each call opens and closes its own connection. The provider comes from the ProviderName
        ' of the RemoteSessionLauncher connection string, so the SQL text has to suit that
        ' database. Any %NAME% parts of the connection string are replaced by environment variable
        ' values before it is used.
        Dim setting = ConfigurationManager.ConnectionStrings("RemoteSessionLauncher")
        Dim factory = DbProviderFactories.GetFactory(setting.ProviderName)
        Using connection = factory.CreateConnection()
            connection.ConnectionString = Environment.ExpandEnvironmentVariables(setting.ConnectionString)
            Using command = connection.CreateCommand()
                command.CommandText = sql
                ' Parameters are numbered by argument position, so the first extra argument is
                ' @p0, and the SQL must use exactly these names. With no extra arguments, no
                ' parameters are added.
                For index = 0 To values.Length - 1
                    Dim parameter = command.CreateParameter()
                    parameter.ParameterName = "@p" & index
                    parameter.Value = values(index)
                    command.Parameters.Add(parameter)
                Next
                connection.Open()
                Dim table As New DataTable
                ' ExecuteReader is used for every statement, including the INSERT in
                ' SaveButton_Click, whose returned table is not used.
                Using reader = command.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Using
    End Function

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The search box is bound on every request, postbacks included, because DataSource is not
        ' kept between requests and a search is answered after Load from this table.
        ' TreePathUserName joins the list's tree path and the user name with a backslash, so tree
        ' path Servers\Web and user admin give Servers\Web\admin. The || operator must be string
        ' concatenation in the configured database.
        RadSearchBox1.DataSource = RunSql("SELECT p.PasswordListID, p.PasswordID, p.Title, l.TreePath || '\' || p.UserName AS TreePathUserName, l.ImageFileName " &
            "FROM Passwords p JOIN PasswordLists l ON l.PasswordListID = p.PasswordListID ORDER BY TreePathUserName")
        RadSearchBox1.DataTextField = "TreePathUserName"
        RadSearchBox1.DataValueField = "PasswordID"
        ' Sites and the filter lists are bound only on the first request. After that their items
        ' and checks come back from view state and post data, so Load does not reset the user's
        ' choices.
        If Not IsPostBack Then
            Sites.DataSource = RunSql("SELECT SiteID, SiteLocation FROM Sites ORDER BY SiteLocation")
            Sites.DataTextField = "SiteLocation"
            Sites.DataValueField = "SiteID"
            Sites.DataBind()
            If Sites.Items.Count > 0 Then Sites.SelectedIndex = 0
            FillHostFilters()
        End If
    End Sub

    ' Each host filter list and the Hosts column whose values it lists.
    Private Function HostFilters() As Tuple(Of Telerik.Web.UI.RadComboBox, String)()
        ' Item2 goes into the SQL text as a column name, not as a parameter, so it has to stay a
        ' column name written here. FillHostFilters and MatchingHosts both walk these pairs.
        Return {Tuple.Create(HostTypes, "HostType"), Tuple.Create(OperatingSystems, "OperatingSystem")}
    End Function

    ' Host Type(s) and Operating System(s) list the values found among the chosen site's hosts.
    Private Sub FillHostFilters()
        For Each pair In HostFilters()
            ' DISTINCT with ORDER BY 1 returns each non-empty value once, sorted. NULL values fail
            ' the <> '' test and are left out as well. DataBind replaces the items, so checks made
            ' for the previous site are lost.
            pair.Item1.DataSource = RunSql("SELECT DISTINCT " & pair.Item2 & " AS Value FROM Hosts WHERE SiteID = @p0 AND " & pair.Item2 & " <> '' ORDER BY 1", Sites.SelectedValue)
            pair.Item1.DataTextField = "Value"
            pair.Item1.DataValueField = "Value"
            pair.Item1.DataBind()
        Next
    End Sub

    Private Sub Sites_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sites.SelectedIndexChanged
        FillHostFilters()
    End Sub

    Private Sub RemoteConnectionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RemoteConnectionType.SelectedIndexChanged
        ' The comparison is exact, so only the values Teamviewer and SQL show their notes; any
        ' other choice hides both.
        TeamviewerAlert.Visible = RemoteConnectionType.SelectedValue = "Teamviewer"
        SQLServerAlert.Visible = RemoteConnectionType.SelectedValue = "SQL"
    End Sub

    Private Sub QueryButton_Click(sender As Object, e As EventArgs) Handles QueryButton.Click
        ' Rebind makes the grid raise NeedDataSource, so the results follow the filter fields as
        ' they are at this click.
        RadGrid1.Rebind()
    End Sub

    Private Sub RadGrid1_NeedDataSource(sender As Object, e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        RadGrid1.DataSource = MatchingHosts()
    End Sub

    ' The hosts of the chosen site whose name contains any Include value (all when none) and no Exclude value,
    ' of a checked host type and operating system (any when none is checked); case is ignored.
    Private Function MatchingHosts() As DataTable
        ' @p0 is always the site. The parameter function appends a value and returns its
        ' placeholder, so placeholders are numbered in call order. For example, Include "web, db",
        ' Exclude "test" and checked host type Server give @p1 web, @p2 db, @p3 test and @p4
        ' Server. The SQL becomes SiteID = @p0 AND (name contains @p1 OR name contains @p2) AND
        ' name lacks @p3 AND HostType IN (@p4).
        Dim values As New List(Of Object) From {Sites.SelectedValue}
        Dim parameter = Function(value As Object) As String
                            values.Add(value)
                            Return "@p" & (values.Count - 1)
                        End Function
        Dim sql = "SELECT HostID, HostName FROM Hosts WHERE SiteID = @p0"
        ' ToList runs the Select exactly once. Left lazy, both Count and String.Join would call
        ' the parameter function, adding every value twice and shifting the numbers. instr(...) >
        ' 0 means the lowered name contains the lowered value.
        Dim include = SplitList(HostName.Text).Select(Function(value) "instr(lower(HostName), lower(" & parameter(value) & ")) > 0").ToList()
        If include.Count > 0 Then sql &= " AND (" & String.Join(" OR ", include) & ")"
        ' Each Exclude value adds its own AND, so a name containing any one of them is dropped.
        For Each value In SplitList(HostNameExclude.Text)
            sql &= " AND instr(lower(HostName), lower(" & parameter(value) & ")) = 0"
        Next
        For Each pair In HostFilters()
            ' ToList is needed here for the same reason as above. A list with nothing checked adds
            ' no condition, so any value of that column passes.
            Dim checkedValues = pair.Item1.CheckedItems.Select(Function(item) parameter(item.Value)).ToList()
            If checkedValues.Count > 0 Then sql &= " AND " & pair.Item2 & " IN (" & String.Join(", ", checkedValues) & ")"
        Next
        Return RunSql(sql & " ORDER BY HostName", values.ToArray())
    End Function

    Private Shared Function SplitList(text As String) As IEnumerable(Of String)
        ' Splits on commas, trims each part and drops empty parts: "web, ,db," gives web and db,
        ' and empty text gives nothing.
        Return text.Split(","c).Select(Function(value) value.Trim()).Where(Function(value) value <> "")
    End Function

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        If Not IsValid Then Return
        ' No row is inserted; the registered alert runs when the page reloads in the browser.
        If PasswordID.Text = "" Then
            ClientScript.RegisterStartupScript(Me.GetType(), "NoCredential", "alert('Please link a credential before saving.');", True)
            Return
        End If
        ' Checked values are joined with bare commas, such as Server,Workstation. With none
        ' checked, an empty string is stored.
        Dim checkedText = Function(list As Telerik.Web.UI.RadComboBox) String.Join(",", list.CheckedItems.Select(Function(item) item.Value))
        ' The nine values fill @p0 to @p8 in the order listed. The include and exclude texts are
        ' stored as typed, not split.
        RunSql("INSERT INTO RemoteSessionCredentials (Description, HostNameMatch, HostNameExclude, SiteID, HostTypes, OperatingSystems, ConnectionType, PasswordListID, PasswordID) " &
            "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
            Description.Text, HostName.Text, HostNameExclude.Text, Sites.SelectedValue, checkedText(HostTypes), checkedText(OperatingSystems),
            RemoteConnectionType.SelectedValue, PasswordListID.Text, PasswordID.Text)
        ' Redirecting to the same path ends this request and reloads the page with a GET. The form
        ' starts empty, and refreshing the browser does not post the save again.
        Response.Redirect(Request.Path)
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Response.Redirect(Request.Path)
    End Sub
End Class
