Imports System.Web.UI
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class hosts_hosts_edit
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If not Page.IsPostBack Then

            ' Runs before any control is filled, passing this page's own path.
            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine + Common.ReturnCSSStyling()

            ' The next steps run in a fixed order. Sites must be filled before PopulateFields
            ' selects the host's site. PopulateFields stores the host's type and operating system
            ' in the session. Both lists are then filled, and those session values select the
            ' current entries.
            HostName.Focus()

            QuerySites()

            PopulateFields()

            QueryHostTypes()
            QueryOperatingSystems()

            HostTypes.SelectedValue = Session("HostType")
            OperatingSystems.SelectedValue = Session("OperatingSystem")
            
            ' The three checks below work independently, and each one disables Save. When more
            ' than one applies, the impersonation tooltip replaces the permission tooltip. The
            ' passive-node check leaves any earlier tooltip in place.
            If Session("HostPermissions") = False Then
                SaveButton.ToolTip = "You can not been given access to this feature."
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If
            
            If Session("ImpersonatingUser") = "True" Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
                SaveButton.ToolTip = "You cannot use this feature when impersonating another user's account."
            End If
            
            If Session("PassiveNode") = True
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If

        End If

    End Sub

    Sub QuerySites()

        ' A one-element array holding an empty string is the filter argument for the site query.
        Dim StringArray(0) as string ' To avoid a Code Analysis warning
        StringArray(0) =  "" 

        Dim dt As DataTable = SiteLocation.QuerySiteLocations(StringArray)
        Dim count As Integer = 0

        For Each dr As DataRow In dt.Rows
            Dim cbi As New RadComboBoxItem()
            cbi.Text = dr("SiteLocation").ToString()
            cbi.Value = dr("SiteID")
            ' Each row goes in at the next index, so the list keeps the query's row order.
            Sites.Items.Insert(count, cbi)
            count = count + 1
        Next
        
        Dim NewItem as New RadComboBoxItem
        
        NewItem.Text = "Internal"
        NewItem.Value = "0"
        NewItem.Selected = True
        ' "Internal" with value "0" goes ahead of every queried site and starts out selected. For
        ' example, rows A (5) and B (7) produce Internal(0), A(5), B(7). PopulateFields later
        ' replaces this selection with the host's stored SiteID.
        Sites.Items.Insert(0, NewItem)
        
        Sites.DataBind()     

        dt.Dispose()

    End Sub

    Protected Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click

        ' Leaving the page clears the host type and operating system that Page_Load stored in the
        ' session.
        Session("HostType") = ""
        Session("OperatingSystem") = ""

        ' Only an exact NavFrom of "HostScreen" returns to the single-host page. A missing or
        ' different value goes to the host list.
        If Request.QueryString("NavFrom") = "HostScreen"
            Response.Redirect("/hosts/host.aspx")
        Else
            Response.Redirect("/hosts/viewhosts.aspx")
        End If

    End Sub

    Sub PopulateFields()

        ' The host is looked up by HostID and SiteID from the query string. With no rows, every
        ' field stays blank and the session values are left untouched. With several rows, the last
        ' row wins.
        Dim DT As DataTable = Host.QueryHosts(Request.QueryString("HostID"), "", "", "", "", False, Request.QueryString("SiteID"))
        For Each DR As DataRow In DT.Rows

            HostName.Text = DR("HostName").ToString()
            Title.Text = DR("Title").ToString()
            Tag.Text = DR("Tag").ToString()
            Session("HostType") = DR("HostType")
            Session("OperatingSystem") = DR("OperatingSystem")
            Sites.SelectedValue = DR("SiteID").ToString()
            ' The stored server type must match an item value, because the found item is used
            ' directly.
            DatabaseServerType.FindItemByValue(DR("DatabaseServerType").ToString).Selected = True
            SQLInstanceName.Text = DR("SQLInstanceName").ToString()
            DatabasePortNumber.Text = DR("DatabasePortNumber").ToString()
            RemoteConnectionType.SelectedValue = DR("RemoteConnectionType")
            RemoteConnectionPortNumber.Text = DR("RemoteConnectionPortNumber").ToString()
            RemoteConnectionParameters.Text = DR("RemoteConnectionParameters").ToString()
            ' Hour and minute are padded to two digits, so a stored 7 is selected as "07".
            HeartbeatHour.SelectedValue = DR("HeartbeatHour").ToString().PadLeft(2,"0"c)
            HeartbeatMinute.SelectedValue = DR("HeartbeatMinute").ToString().PadLeft(2,"0"c)
            InternalIP.Text = DR("InternalIP").ToString()
            ExternalIP.Text = DR("ExternalIP").ToString()
            MACAddress.Text = DR("MACAddress").ToString()
            VirtualMachine.SelectedValue = DR("VirtualMachine").ToString()
            ' An empty stored type falls back to a VirtualMachineType value held in the session.
            If DR("VirtualMachineType").ToString() = ""
                VirtualMachineType.SelectedValue = Session("VirtualMachineType")
            Else
                VirtualMachineType.SelectedValue = DR("VirtualMachineType").ToString()
            End If
            Notes.Text = DR("Notes").ToString()
            
            ' This matches VirtualMachine_SelectedIndexChanged, so a non-virtual host starts with
            ' the type list disabled.
            If DR("VirtualMachine").ToString() = "False"
                VirtualMachineType.Enabled = False
            End If
            
            If DR("RemoteConnectionType").ToString() = "Telnet"
                TelnetAlert.Visible = True
            End If
            
            ' Teamviewer overrides the stored port with "0" and locks the field, the same as
            ' choosing Teamviewer in RemoteConnectionType_SelectedIndexChanged.
            If DR("RemoteConnectionType").ToString() = "Teamviewer"
                RemoteConnectionPortNumber.Text = "0"
                RemoteConnectionPortNumber.Enabled = False
            End If
            
            SessionRecording.SelectedValue = DR("SessionRecording").ToString()
            
        Next

    End Sub

    ''' <summary>
    ''' Only the value "True" enables the type list. Any other value disables it.
    ''' </summary>
    Private Sub VirtualMachine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles VirtualMachine.SelectedIndexChanged
        
        If VirtualMachine.SelectedValue = "True"
            VirtualMachineType.Enabled = True
        Else
            VirtualMachineType.Enabled = False
        End If
        
    End Sub

    Sub QueryHostTypes()

        Dim Count As Integer = 0
        Dim DT As DataTable

        Dim StringArray(0) as string ' To avoid a Code Analysis warning
        StringArray(0) =  "" 

        DT = Passwordstate.HostType.QueryHostTypes(StringArray)

        ' The redirect passes False, so the response is not ended. DT is still disposed, and
        ' Page_Load goes on to the operating-system query.
        If DT.Rows.Count = 0
            System.Web.HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod().Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each DR As DataRow In DT.Rows
                Dim Item As New RadComboBoxItem()
                ' Text and value are both the type name, so the name stored in the session can
                ' select the item.
                Item.Text = DR("HostType").ToString()
                Item.Value = DR("HostType").ToString()
                HostTypes.Items.Insert(Count, Item)
                Count = Count + 1
            Next
        End If
        
        DT.Dispose()

    End Sub

    Sub QueryOperatingSystems()

        Dim Count As Integer = 0
        Dim DT As DataTable

        DT = Passwordstate.OperatingSystem.QueryOperatingSystems("", "")

        If DT.Rows.Count = 0
            System.Web.HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod().Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each DR As DataRow In DT.Rows
                Dim Item As New RadComboBoxItem()
                Item.Text = DR("OperatingSystem").ToString()
                Item.Value = DR("OperatingSystem").ToString()
                ' An operating system is listed when its host type matches either the combo's
                ' current selection or the type stored in the session. For example, if the session
                ' holds "Linux", Linux systems are listed on first load.
                If HostTypes.SelectedValue = DR("HostType").ToString() Or DR("HostType").ToString() = Session("HostType") 
                    OperatingSystems.Items.Insert(Count, Item)
                    Count = Count + 1
                End If
            Next
        End If
        
        DT.Dispose()

    End Sub

    Protected Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        ' Oracle needs both a service name and a port. PostgreSQL needs only a database name in
        ' the instance field. In either case an alert is shown and nothing is saved.
        If DatabaseServerType.SelectedValue = "Oracle" And (SQLInstanceName.Text = "" Or DatabasePortNumber.Text = "")
            Dim myScript = "alert('You must specify a Service Name and Port Number for Oracle database servers.');"
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", myScript, True)
        ElseIf DatabaseServerType.SelectedValue = "PostgreSQL" And SQLInstanceName.Text = "" 
            Dim myScript = "alert('You must specify a PostgreSQL database name in Database Instance field.');"
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "OpenWindow", myScript, True)
        Else
            
            ' Every field's current value is written back against the HostID from the query
            ' string.
            Host.UpdateHost(Request.QueryString("HostID"), HostName.Text, HostTypes.SelectedValue, OperatingSystems.SelectedValue, DatabaseServerType.SelectedValue, SQLInstanceName.Text, DatabasePortNumber.Text, RemoteConnectionType.SelectedValue, RemoteConnectionPortNumber.Text, RemoteConnectionParameters.Text, Tag.Text, HeartbeatHour.SelectedValue, HeartbeatMinute.SelectedValue, Sites.SelectedValue, InternalIP.Text, ExternalIP.Text, MACAddress.Text, VirtualMachine.SelectedValue, VirtualMachineType.SelectedValue, Notes.Text, Title.Text, SessionRecording.SelectedValue)

            ' The session is cleared and the page redirects, the same as in CancelButton_Click.
            Session("HostType") = ""
            Session("OperatingSystem") = ""

            If Request.QueryString("NavFrom") = "HostScreen"
                Response.Redirect("/hosts/host.aspx")
            Else
                Response.Redirect("/hosts/viewhosts.aspx")
            End If
        End If
    End Sub

    Protected Sub RemoteConnectionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RemoteConnectionType.SelectedIndexChanged

        ' Each known type sets its default port. A value not listed here keeps the current port
        ' text and alert state.
        If RemoteConnectionType.SelectedValue = "RDP"
            RemoteConnectionPortNumber.Text = "3389"
            TelnetAlert.Visible = False
        End If
        If RemoteConnectionType.SelectedValue = "SSH"
            RemoteConnectionPortNumber.Text = "22"
            TelnetAlert.Visible = False
        End If
        If RemoteConnectionType.SelectedValue = "Telnet"
            RemoteConnectionPortNumber.Text = "23"
            TelnetAlert.Visible = True
        End If
        If RemoteConnectionType.SelectedValue = "VNC"
            RemoteConnectionPortNumber.Text = "5901"
            TelnetAlert.Visible = False
        End If
        ' This final If/Else re-enables the port for every type except Teamviewer. For example,
        ' switching from Teamviewer to SSH gives an editable "22".
        If RemoteConnectionType.SelectedValue = "Teamviewer"
            RemoteConnectionPortNumber.Text = "0"
            TelnetAlert.Visible = False
            RemoteConnectionPortNumber.Enabled = False
        Else
            RemoteConnectionPortNumber.Enabled = True
        End If

    End Sub

    Protected Sub HostTypes_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles HostTypes.SelectedIndexChanged

        ' The session type is cleared, so the filter in QueryOperatingSystems matches only the new
        ' selection. The items are cleared first, because the query inserts without removing old
        ' entries.
        Session("HostType") = ""
        OperatingSystems.Items.Clear()
        QueryOperatingSystems()

    End Sub

End Class
