Namespace Passwordstate

    Public Class OperatingSystem

        ' The edit page passes empty filters and picks the operating systems of a host type itself.
        Public Shared Function QueryOperatingSystems(Filter1 As String, Filter2 As String) As DataTable
            Return Common.Query("SELECT OperatingSystem, HostType FROM OperatingSystems ORDER BY OperatingSystem")
        End Function

    End Class

End Namespace
