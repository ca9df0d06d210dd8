<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The page's jobs and the rules they rest on, each through the page in its host with a new session,
''' on the rows of data.sql.
''' </summary>
Public Class LinkScriptPageTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so the database is reset before every test.
    ''' Parallel runs are off for the assembly, so no test sees another's rows.
    ''' </summary>
    Public Sub New()
        TestDatabase.Reset()
    End Sub

    ''' <summary>
    ''' Gives the display texts in page order; for a check box or radio group, Browser.Choices gives
    ''' the value as the text.
    ''' </summary>
    Private Shared Function Texts(Page As Browser, Name As String) As String()
        Return Page.Choices(Name).Select(Function(c) c.Text).ToArray()
    End Function

    ''' <summary>
    ''' Each call opens its own signed-in session, so filters from one search never carry into the
    ''' next.
    ''' </summary>
    Private Shared Function Search(ParamArray Changes As String()) As String()
        Dim Page As New Browser()
        Page.Post("SearchButton", Changes)
        Return Texts(Page, "SearchResultsListBox")
    End Function

    <Fact>
    Public Sub OpeningThePageShowsThePasswordStylingScriptsHostTypesAndOperatingSystems()
        Dim Page As New Browser()
        ' A direct 200 response shows the page did not redirect to an error page.
        Assert.Equal(HttpStatusCode.OK, Page.Response.StatusCode)
        ' The query's title R%26D%20%22Prod%22 decodes to R&D "Prod", and the page must show & and
        ' " as &amp; and &quot;.
        Assert.Contains("To link the password <strong>'R&amp;D &quot;Prod&quot;'</strong>", Page.Html)
        ' The CSSStyling setting must land inside the head; (?s:.*) lets the match span the lines
        ' in between.
        Assert.Matches("<head[^>]*>(?s:.*)<style type=""text/css"">body \{ font-family: Arial, sans-serif; font-size: 12px; \}</style>(?s:.*)</head>", Page.Html)
        ' The leading "" is the empty option the combo box renders while no script is selected.
        Assert.Equal({"", "Custom Post Reset Script", "Reset Windows COM+ Component Password", "Reset Windows IIS Application Pool Password", "Reset Windows Scheduled Task Password", "Reset Windows Service Password"}, Texts(Page, "Scripts"))
        ' Each script option carries its ID as value and its description as title.
        Assert.Matches("<option value=""1"" title=""Resets the account of a Windows service"">\s*Reset Windows Service Password", Page.Html)
        Assert.Equal({"All Host Types", "Database Server", "Linux", "Windows"}, Texts(Page, "HostTypes"))
        Assert.Equal({"All Host Types"}, Page.Chosen("HostTypes"))
        Assert.Equal({"Debian 12", "Ubuntu 22.04", "Windows Server 2019"}, Texts(Page, "OperatingSystems"))
    End Sub

    <Fact>
    Public Sub ChoosingAHostTypeListsOnlyItsOperatingSystems()
        Dim Page As New Browser()
        ' Posting value 2 as target HostTypes acts as choosing that type, which the assertion
        ' shows is Linux.
        Page.Post("HostTypes", "HostTypes", "2")
        Assert.Equal({"Linux"}, Page.Chosen("HostTypes"))
        Assert.Equal({"Debian 12", "Ubuntu 22.04"}, Texts(Page, "OperatingSystems"))
    End Sub

    <Fact>
    Public Sub ChoosingAWindowsResetScriptSetsTheDependencyType()
        Dim Page As New Browser()
        ' Choosing script 3 must select the matching radio button of the dependency type group.
        Page.Post("Scripts", "Scripts", "3")
        Assert.Equal({"IIS Application Pool"}, Page.Chosen("DependencyType"))
    End Sub

    <Fact>
    Public Sub ChoosingADependencyTypeChoosesItsScript()
        Dim Page As New Browser()
        ' The target names one radio button of the group, and the posted value must select the
        ' script that matches it.
        Page.Post("DependencyType_3", "DependencyType", "Scheduled Task")
        Assert.Equal({"Reset Windows Scheduled Task Password"}, Page.Chosen("Scripts"))
    End Sub

    <Fact>
    Public Sub SearchingListsTheMatchingHostsInPlaceOfEarlierResults()
        Dim Page As New Browser()
        ' 'app' matches APP01 and APP02 whatever the case; their values are host IDs 13 and 14.
        Page.Post("SearchButton", "HostName", "app")
        Assert.Equal({("13", "APP01"), ("14", "APP02")}, Page.Choices("SearchResultsListBox").Select(Function(c) (c.Value, c.Text)))
        ' A second search replaces the earlier results instead of adding to them.
        Page.Post("SearchButton", "HostName", "PG")
        Assert.Equal({"PG01"}, Texts(Page, "SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub MovingHostsAppliesThemAndTakesThemBack()
        Dim Page As New Browser()
        ' An empty HostName matches every host of the site, because PostgreSQL's strpos with an
        ' empty needle returns 1.
        Page.Post("SearchButton")
        ' An empty target plus the posted GrantViewButton field makes ASP.NET raise that button's
        ' Click. Hosts 13 and 11 move across.
        Page.Post("", "GrantViewButton", ">>", "SearchResultsListBox", "13", "SearchResultsListBox", "11")
        Assert.Equal({"APP01", "WEB01"}, Texts(Page, "SelectedHostsListBox"))
        Assert.Equal({"APP02", "ORA01", "PG01", "SQL01", "web02"}, Texts(Page, "SearchResultsListBox"))
        Page.Post("", "RevokeViewButton", "<<", "SelectedHostsListBox", "11", "SelectedHostsListBox", "13")
        Assert.Empty(Texts(Page, "SelectedHostsListBox"))
        ' Taking both hosts back restores all seven names to the search results.
        Assert.Equal({"APP01", "APP02", "ORA01", "PG01", "SQL01", "WEB01", "web02"}, Texts(Page, "SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub SavingStoresOneResetTaskPerAppliedHost()
        Dim Page As New Browser()
        Page.Post("SearchButton", "HostName", "web")
        Page.Post("", "GrantViewButton", ">>", "SearchResultsListBox", "11", "SearchResultsListBox", "12")
        Page.Post("Scripts", "Scripts", "1")
        ' Script 1 is chosen and the name is posted with the Save click, so both reach the saved
        ' rows.
        Page.Post("SaveButton", "DependencyName", "Spooler")
        Assert.Equal(HttpStatusCode.Found, Page.Response.StatusCode)
        Assert.EndsWith("viewdependencies.aspx?NavFrom=list", Page.Location)
        ' Each row joins its fields with |: type, name, host ID and name, list 3 and password 7
        ' from the session, script 1, and user alice.
        Assert.Equal({"Windows Service|Spooler|11|WEB01|3|7|1|Reset Windows Service Password|alice",
                      "Windows Service|Spooler|12|web02|3|7|1|Reset Windows Service Password|alice"}, TestDatabase.ResetTasks())
    End Sub

    <Fact>
    Public Sub CancellingGoesBackAndStoresNothing()
        Dim Page As New Browser()
        Page.Post("Scripts", "Scripts", "5")
        ' Cancel after choosing a script still redirects to the same place and writes no row.
        Page.Post("CancelButton")
        Assert.Equal(HttpStatusCode.Found, Page.Response.StatusCode)
        Assert.EndsWith("viewdependencies.aspx?NavFrom=list", Page.Location)
        Assert.Empty(TestDatabase.ResetTasks())
    End Sub

    <Fact>
    Public Sub EnterInTheHostNameBoxSearchesThroughTheSearchButtonsHref()
        Dim Page As New Browser()
        ' The search link's href holds a __doPostBack call; replaying its target and argument
        ' posts what pressing Enter would.
        Dim Href As String = Page.Attribute(Page.Tags().Single(Function(t) Page.Attribute(t, "id") = "SearchButton"), "href")
        Dim PostBack As Match = Regex.Match(Href, "^javascript:__doPostBack\('([^']*)','([^']*)'\)$")
        Page.Post(PostBack.Groups(1).Value, "__EVENTARGUMENT", PostBack.Groups(2).Value, "HostName", "sql")
        Assert.Equal({"SQL01"}, Texts(Page, "SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub OperatingSystemsLeaveOutWindows2003AndListEachNameOnce()
        ' Adds a Windows Server 2019 row under host type 1; that type's list must still show this
        ' one name once.
        TestDatabase.Execute("INSERT INTO OperatingSystems (HostTypeID, OperatingSystem) VALUES (1, 'Windows Server 2019')")
        Dim Page As New Browser()
        Page.Post("HostTypes", "HostTypes", "1")
        Assert.Equal({"Windows Server 2019"}, Texts(Page, "OperatingSystems"))
    End Sub

    <Fact>
    Public Sub SearchFiltersByNameTypeOperatingSystemsAndDatabaseTypesWithinTheSite()
        ' The mixed-case 'wEb' shows that name matching ignores case.
        Assert.Equal({"WEB01", "web02"}, Search("HostName", "wEb"))
        Assert.Equal({"ORA01", "PG01", "SQL01"}, Search("HostTypes", "3"))
        ' Two operating systems posted under one name widen the match: hosts with either one are
        ' listed.
        Assert.Equal({"APP01", "APP02", "ORA01", "PG01"}, Search("OperatingSystems", "Debian 12", "OperatingSystems", "Ubuntu 22.04"))
        Assert.Equal({"ORA01", "PG01"}, Search("DatabaseServerType", "PostgreSQL", "DatabaseServerType", "Oracle"))
    End Sub

    <Fact>
    Public Sub SaveChecksItsInputAndStoresIgnoreAndHostlessTasks()
        Dim Page As New Browser()
        Page.Post("SaveButton")
        ' Saving with no script chosen only shows an alert.
        Assert.Contains("alert(""You must first select a Password Reset Script before you can continue."");", Page.Html)
        Page.Post("Scripts", "Scripts", "2")
        ' With a script chosen but an empty dependency name, Save alerts again, and neither
        ' attempt writes a row.
        Page.Post("SaveButton")
        Assert.Contains("alert(""You have not specified the name of the Dependency."");", Page.Html)
        Assert.Empty(TestDatabase.ResetTasks())

        Page.Post("SearchButton", "HostName", "WEB01")
        Page.Post("", "GrantViewButton", ">>", "SearchResultsListBox", "11")
        ' The Ignore type stores an empty type and name, as the second expected row shows.
        Page.Post("SaveButton", "DependencyType", "Ignore", "DependencyName", "Spooler")
        ' A new browser starts a new session, so this task has no applied hosts and is stored with
        ' host 0 and an empty host name.
        Page = New Browser()
        Page.Post("Scripts", "Scripts", "4")
        Page.Post("SaveButton", "DependencyName", "Catalog")
        Assert.Equal({"COM+ Component|Catalog|0||3|7|4|Reset Windows COM+ Component Password|alice",
                      "||11|WEB01|3|7|2|Reset Windows Scheduled Task Password|alice"}, TestDatabase.ResetTasks())
    End Sub

    <Fact>
    Public Sub OnAPassiveNodeSaveIsDisabledAndStoresNothing()
        ' PassiveNode=True reaches the session through SignInStandIn on the first request.
        Dim Page As New Browser(Browser.SignedIn & "&PassiveNode=True")
        Page.Post("Scripts", "Scripts", "5")
        ' A disabled SaveButton renders with no href.
        Assert.Null(Page.Attribute(Page.Tags().Single(Function(t) Page.Attribute(t, "id") = "SaveButton"), "href"))
        ' Posting its target anyway must still store nothing.
        Page.Post("SaveButton")
        Assert.Empty(TestDatabase.ResetTasks())
    End Sub

    <Fact>
    Public Sub NoHostTypesRedirectsToRecordNotFound()
        ' With no host types left, opening the page must redirect to record-not-found.
        TestDatabase.Execute("DELETE FROM HostTypes")
        Dim Page As New Browser()
        Assert.Equal(HttpStatusCode.Found, Page.Response.StatusCode)
        Assert.EndsWith("/error/recordnotfound.aspx", Page.Location)
    End Sub

    <Fact>
    Public Sub ASessionWithNoSignedInUserRedirectsToSessionExpired()
        ' The query has no TreePathUserName, so the session has no signed-in user.
        Dim Page As New Browser("SiteID=1&NavFrom=list")
        Assert.Equal(HttpStatusCode.Found, Page.Response.StatusCode)
        Assert.EndsWith("/error/sessionexpired.aspx", Page.Location)
    End Sub

End Class
