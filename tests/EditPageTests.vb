' One test a job of the edit-host page, served by fastcgi-mono-server4 behind nginx with a fresh database (see test.sh).
Public Class EditPageTests

    ''' <summary>
    ''' The tests read and write the served site's database file directly, not through its pages.
    ''' </summary>
    Private Shared ReadOnly Database As String = "Data Source=" & Environment.GetEnvironmentVariable("SITE") & "/App_Data/hosts.db"

    ''' <summary>
    ''' Binds Values to the ? marks in order, as Common.Query does. For a batch such as "INSERT ...;
    ''' SELECT last_insert_rowid()", the INSERT yields no result set, so the table holds the single
    ''' row of the SELECT.
    ''' </summary>
    Private Shared Function Query(SQL As String, ParamArray Values() As Object) As DataTable
        Using Connection As New SqliteConnection(Database), Command As New SqliteCommand(SQL, Connection)
            For Each Value In Values
                Command.Parameters.Add(New SqliteParameter With {.Value = Value})
            Next
            Connection.Open()
            Dim Rows As New DataTable
            Rows.Load(Command.ExecuteReader())
            Return Rows
        End Using
    End Function

    ' The form field of each Hosts column whose name differs.
    Private Shared ReadOnly FieldOf As New Dictionary(Of String, String) From {{"HostType", "HostTypes"}, {"OperatingSystem", "OperatingSystems"}, {"SiteID", "Sites"}}

    ''' <summary>
    ''' Gives the form field for a column, for example "SiteID" gives "Sites" and "HostName" stays
    ''' "HostName".
    ''' </summary>
    Private Shared Function Field(Column As String) As String
        Return If(FieldOf.ContainsKey(Column), FieldOf(Column), Column)
    End Function

    ' Adds a Windows host, with the schema's defaults but for the given columns, and returns the path of its edit page.
    Private Shared Function AddHost(Optional Values As Dictionary(Of String, String) = Nothing) As String
        ' Given Values replace these keys or are added to them, so a test only names what it
        ' checks.
        Dim Columns As New Dictionary(Of String, String) From {{"HostName", "web01"}, {"HostType", "Windows"}, {"OperatingSystem", "Windows Server 2022"}, {"SiteID", "0"}}
        For Each Value In If(Values, New Dictionary(Of String, String))
            Columns(Value.Key) = Value.Value
        Next
        ' With no Values this runs "INSERT INTO Hosts (HostName, HostType, OperatingSystem,
        ' SiteID) VALUES (?, ?, ?, ?)". A Dictionary enumerates Keys and Values in the same order,
        ' so each value lands in its column.
        Dim HostID = Query("INSERT INTO Hosts (" & String.Join(", ", Columns.Keys) & ") VALUES (" & String.Join(", ", Columns.Select(Function(c) "?")) & "); SELECT last_insert_rowid()", Columns.Values.ToArray()).Rows(0)(0)
        ' The path carries the stored SiteID because QueryHosts finds a host only when both HostID
        ' and SiteID match.
        Return "/edit.aspx?HostID=" & HostID & "&SiteID=" & Columns("SiteID")
    End Function

    Private Shared Function AddSite(Name As String) As String
        Return Query("INSERT INTO SiteLocations (SiteLocation) VALUES (?); SELECT last_insert_rowid()", Name).Rows(0)(0).ToString()
    End Function

    ''' <summary>
    ''' Takes the digits after "HostID=" in an edit path. Rows(0) throws if the host no longer
    ''' exists.
    ''' </summary>
    Private Shared Function Row(Path As String) As DataRow
        Return Query("SELECT * FROM Hosts WHERE HostID = ?", Regex.Match(Path, "HostID=(\d+)").Groups(1).Value).Rows(0)
    End Function

    ''' <summary>
    ''' Browser.SignIn always sends UserID=tester, so even with no values the session counts as
    ''' signed in.
    ''' </summary>
    Private Shared Function SignedIn(ParamArray SessionValues() As String) As Browser
        Dim Browser As New Browser
        Browser.SignIn(SessionValues)
        Return Browser
    End Function

    <Fact>
    Public Sub OpensAStoredHostAfterSigningIn()
        Dim SiteID = AddSite("Berlin")
        Dim Stored As New Dictionary(Of String, String) From {
            {"HostName", "web01"}, {"Title", "Web server"}, {"Tag", "web"}, {"SiteID", SiteID}, {"HostType", "Linux"}, {"OperatingSystem", "Ubuntu"},
            {"DatabaseServerType", "MySQL"}, {"SQLInstanceName", "main"}, {"DatabasePortNumber", "3306"}, {"RemoteConnectionType", "Telnet"},
            {"RemoteConnectionPortNumber", "2323"}, {"RemoteConnectionParameters", "-l root"}, {"HeartbeatHour", "07"}, {"HeartbeatMinute", "05"},
            {"InternalIP", "10.0.0.5"}, {"ExternalIP", "203.0.113.5"}, {"MACAddress", "00:11:22:33:44:55"}, {"VirtualMachine", "True"},
            {"VirtualMachineType", "KVM"}, {"Notes", "In rack 4"}, {"SessionRecording", "True"}}
        Dim Path = AddHost(Stored)
        Dim Browser As New Browser
        Browser.Open(Path)
        ' The ReturnUrl holds the encoded page path without its query, so the test opens Path
        ' again after signing in.
        Assert.Equal("/signin.ashx?ReturnUrl=%2fedit.aspx", Browser.Location)

        Browser.SignIn()
        Browser.Open(Path)
        Dim Form = Browser.Form()
        For Each Column In Stored
            ' Each stored column must come back in the form under its field name, for example
            ' SiteID under "Sites".
            Assert.Equal(Column.Value, Form(Field(Column.Key)))
        Next
        Assert.Equal("0", Browser.Options("Sites")(0))
        Assert.Contains(SiteID, Browser.Options("Sites"))
        ' Only the operating systems of the host's type, Linux, are listed, not Windows Server
        ' 2022.
        Assert.Equal({"Debian", "Red Hat Enterprise Linux", "Ubuntu"}, Browser.Options("OperatingSystems"))
        Assert.Contains("TelnetAlert", Browser.Page)
    End Sub

    <Fact>
    Public Sub SaveNeedsHostPermissionsAndNoImpersonationOrPassiveNode()
        Dim Path = AddHost()
        ' Each case gives the session values, the expected end of the save link's class, and its
        ' expected title (Nothing means no title).
        Dim Cases = {({"HostPermissions=True"}, "stLink2", Nothing),
                     ({"HostPermissions=False"}, "stLink2_Disabled", "You can not been given access to this feature."),
                     ({"HostPermissions=True", "ImpersonatingUser=True"}, "stLink2_Disabled", "You cannot use this feature when impersonating another user's account."),
                     ({"HostPermissions=True", "PassiveNode=True"}, "stLink2_Disabled", Nothing)}
        For Each SessionValues In Cases
            Dim Browser = SignedIn(SessionValues.Item1)
            Browser.Open(Path)
            Dim SaveButton = Browser.Element("SaveButton")
            ' EndsWith allows other classes before the one that marks the link as enabled or
            ' disabled.
            Assert.EndsWith(SessionValues.Item2, Browser.Attribute(SaveButton, "class"))
            Assert.Equal(SessionValues.Item3, Browser.Attribute(SaveButton, "title"))
            ' Only the enabled link carries an href.
            Assert.Equal(SessionValues.Item2 = "stLink2", SaveButton.Contains("href="))
        Next
    End Sub

    <Fact>
    Public Sub ChangingTheHostTypeListsItsOperatingSystems()
        Dim Browser = SignedIn()
        Browser.Open(AddHost())
        ' Posting HostTypes as the event target with a new value stands in for the select's
        ' auto-postback on change.
        Browser.PostBack("HostTypes", "HostTypes=Linux")
        Assert.Equal({"Debian", "Red Hat Enterprise Linux", "Ubuntu"}, Browser.Options("OperatingSystems"))
    End Sub

    <Fact>
    Public Sub VirtualMachineTypeIsEnabledForVirtualMachinesOnly()
        Dim Browser = SignedIn()
        Browser.Open(AddHost())
        Assert.Contains("disabled", Browser.Element("VirtualMachineType_0"))
        ' The event target names the clicked radio item while the posted field keeps the list's
        ' name. Item 0 carries True and item 1 carries False.
        Browser.PostBack("VirtualMachine$0", "VirtualMachine=True")
        Assert.DoesNotContain("disabled", Browser.Element("VirtualMachineType_0"))
        Browser.PostBack("VirtualMachine$1", "VirtualMachine=False")
        Assert.Contains("disabled", Browser.Element("VirtualMachineType_0"))
    End Sub

    <Fact>
    Public Sub RemoteConnectionTypeSetsItsPort()
        Dim Browser = SignedIn()
        Browser.Open(AddHost())
        ' Each tuple gives the connection type, the port the page should fill in, and whether the
        ' Telnet alert should show. Only Teamviewer disables the port.
        For Each Connection In {("Telnet", "23", True), ("Teamviewer", "0", False), ("SSH", "22", False)}
            Browser.PostBack("RemoteConnectionType", "RemoteConnectionType=" & Connection.Item1)
            Dim Port = Browser.Element("RemoteConnectionPortNumber")
            Assert.Equal(Connection.Item2, Browser.Attribute(Port, "value"))
            Assert.Equal(Connection.Item1 = "Teamviewer", Port.Contains("disabled"))
            Assert.Equal(Connection.Item3, Browser.Page.Contains("TelnetAlert"))
        Next
    End Sub

    <Fact>
    Public Sub SaveWritesEveryFieldThenReturnsToTheHostList()
        Dim SiteID = AddSite("Paris")
        Dim Path = AddHost()
        Dim Browser = SignedIn("HostPermissions=True")
        Browser.Open(Path)
        ' Switches to Linux first so that Debian is among the listed options. The combo box's
        ' SelectedValue setter selects only matching items, so a value that is not listed would
        ' leave nothing selected.
        Browser.PostBack("HostTypes", "HostTypes=Linux")
        Dim Edited As New Dictionary(Of String, String) From {
            {"HostName", "db01"}, {"Title", "Database"}, {"Tag", "db"}, {"HostType", "Linux"}, {"OperatingSystem", "Debian"}, {"SiteID", SiteID},
            {"DatabaseServerType", "PostgreSQL"}, {"SQLInstanceName", "sales"}, {"DatabasePortNumber", "5432"}, {"RemoteConnectionType", "SSH"},
            {"RemoteConnectionPortNumber", "2222"}, {"RemoteConnectionParameters", "-A"}, {"HeartbeatHour", "23"}, {"HeartbeatMinute", "59"},
            {"InternalIP", "10.0.0.9"}, {"ExternalIP", "203.0.113.9"}, {"MACAddress", "AA:BB:CC:DD:EE:FF"}, {"VirtualMachine", "True"},
            {"VirtualMachineType", "Xen"}, {"Notes", "Moved"}, {"SessionRecording", "True"}}
        ' Enables VirtualMachineType first. Form() skips disabled inputs, so the field would not
        ' be posted otherwise.
        Browser.PostBack("VirtualMachine$0", "VirtualMachine=True")
        Browser.PostBack("RemoteConnectionType", "RemoteConnectionType=SSH")
        Browser.PostBack("SaveButton", Edited.Select(Function(c) Field(c.Key) & "=" & c.Value).ToArray())
        ' Without NavFrom, a save returns to the host list.
        Assert.Equal("/hosts/viewhosts.aspx", Browser.Location)
        Dim Saved = Row(Path)
        For Each Column In Edited
            ' Compares as text, so stored values such as VirtualMachine must read back exactly as
            ' posted, for example "True".
            Assert.Equal(Column.Value, Saved(Column.Key).ToString())
        Next

        ' The save moved the host to the new site, so the SiteID in the path must change for
        ' QueryHosts to find it again. NavFrom=HostScreen makes the page return to host.aspx.
        Browser.Open(Path.Replace("SiteID=0", "SiteID=" & SiteID) & "&NavFrom=HostScreen")
        Browser.PostBack("SaveButton")
        Assert.Equal("/hosts/host.aspx", Browser.Location)
    End Sub

    <Fact>
    Public Sub SaveRefusesOracleWithoutServiceNameOrPortAndPostgreSQLWithoutDatabase()
        Dim Path = AddHost()
        Dim Browser = SignedIn("HostPermissions=True")
        For Each Refused In {({"DatabaseServerType=Oracle", "SQLInstanceName=orcl", "DatabasePortNumber="}, "alert('You must specify a Service Name and Port Number for Oracle database servers.');"),
                             ({"DatabaseServerType=PostgreSQL", "SQLInstanceName=", "DatabasePortNumber=5432"}, "alert('You must specify a PostgreSQL database name in Database Instance field.');")}
            ' Reopens the page for each case so the form starts from the stored row.
            Browser.Open(Path)
            Browser.PostBack("SaveButton", Refused.Item1.Concat({"HostName=changed"}).ToArray())
            ' A refused save gives no redirect; the page comes back with the alert script instead.
            Assert.Equal("", Browser.Location)
            Assert.Contains(Refused.Item2, Browser.Page)
            ' The HostName change posted alongside the refused fields must not be stored.
            Assert.Equal("web01", Row(Path)("HostName"))
        Next
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        Dim Path = AddHost()
        Dim Browser = SignedIn("HostPermissions=True")
        Browser.Open(Path)
        Browser.PostBack("CancelButton", "HostName=changed")
        Assert.Equal("/hosts/viewhosts.aspx", Browser.Location)
        ' With NavFrom=HostScreen, cancel returns to host.aspx instead of the host list.
        Browser.Open(Path & "&NavFrom=HostScreen")
        Browser.PostBack("CancelButton", "HostName=changed")
        Assert.Equal("/hosts/host.aspx", Browser.Location)
        Assert.Equal("web01", Row(Path)("HostName"))
    End Sub

    <Fact>
    Public Sub NoHostTypesLeadsToRecordNotFound()
        Dim Path = AddHost()
        Dim HostTypes = Query("SELECT HostType FROM HostTypes")
        ' With no host types stored, the page is expected to redirect to the record-not-found page
        ' instead of showing the form.
        Query("DELETE FROM HostTypes")
        Try
            Dim Browser = SignedIn()
            Browser.Open(Path)
            Assert.Equal("/error/recordnotfound.aspx", Browser.Location)
        Finally
            For Each HostType As DataRow In HostTypes.Rows
                Query("INSERT INTO HostTypes VALUES (?)", HostType(0))
            Next
        End Try
    End Sub

End Class
