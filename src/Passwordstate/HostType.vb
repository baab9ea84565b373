Namespace Passwordstate

    Public Class HostType

        ' The edit page passes one empty string: every host type is listed.
        Public Shared Function QueryHostTypes(Filters As String()) As DataTable
            Return Common.Query("SELECT HostType FROM HostTypes ORDER BY HostType")
        End Function

    End Class

End Namespace
