Namespace Passwordstate

    Public Class Host

        ' The edit page picks one host by HostID and SiteID and leaves the other filters blank.
        Public Shared Function QueryHosts(HostID As String, Filter1 As String, Filter2 As String, Filter3 As String, Filter4 As String, Filter5 As Boolean, SiteID As String) As DataTable
            ' QueryHosts ignores all five filters and matches on both HostID and SiteID, so
            ' opening a host with a SiteID other than its stored one gives an empty table.
            Return Common.Query("SELECT * FROM Hosts WHERE HostID = ? AND SiteID = ?", HostID, SiteID)
        End Function

        ''' <summary>
        ''' Every column is overwritten from its argument, empty strings included, so a caller must
        ''' pass the current value of any field it does not mean to change.
        ''' </summary>
        Public Shared Sub UpdateHost(HostID As String, HostName As String, HostType As String, OperatingSystem As String, DatabaseServerType As String, SQLInstanceName As String, DatabasePortNumber As String, RemoteConnectionType As String, RemoteConnectionPortNumber As String, RemoteConnectionParameters As String, Tag As String, HeartbeatHour As String, HeartbeatMinute As String, SiteID As String, InternalIP As String, ExternalIP As String, MACAddress As String, VirtualMachine As String, VirtualMachineType As String, Notes As String, Title As String, SessionRecording As String)
            ' The values are bound in the order of the ? marks, so HostID comes last to match the
            ' WHERE clause. An UPDATE returns no rows, and a HostID with no row changes nothing
            ' and raises no error.
            Common.Query("UPDATE Hosts SET HostName = ?, HostType = ?, OperatingSystem = ?, DatabaseServerType = ?, SQLInstanceName = ?, DatabasePortNumber = ?, RemoteConnectionType = ?, RemoteConnectionPortNumber = ?, RemoteConnectionParameters = ?, Tag = ?, HeartbeatHour = ?, HeartbeatMinute = ?, SiteID = ?, InternalIP = ?, ExternalIP = ?, MACAddress = ?, VirtualMachine = ?, VirtualMachineType = ?, Notes = ?, Title = ?, SessionRecording = ? WHERE HostID = ?",
                HostName, HostType, OperatingSystem, DatabaseServerType, SQLInstanceName, DatabasePortNumber, RemoteConnectionType, RemoteConnectionPortNumber, RemoteConnectionParameters, Tag, HeartbeatHour, HeartbeatMinute, SiteID, InternalIP, ExternalIP, MACAddress, VirtualMachine, VirtualMachineType, Notes, Title, SessionRecording, HostID)
        End Sub

    End Class

End Namespace
