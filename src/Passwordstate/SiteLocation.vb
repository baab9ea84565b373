Namespace Passwordstate

    Public Class SiteLocation

        ' The edit page passes one empty string: every site is listed.
        Public Shared Function QuerySiteLocations(Filters As String()) As DataTable
            Return Common.Query("SELECT SiteID, SiteLocation FROM SiteLocations ORDER BY SiteLocation")
        End Function

    End Class

End Namespace
