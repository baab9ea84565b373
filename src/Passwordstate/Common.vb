Namespace Passwordstate

    Public Class Common

        ' Sends a visitor who has not signed in to the sign-in page, which returns to Path afterwards.
        Public Shared Sub QuerySessionStatus(Path As String)
            If HttpContext.Current.Session("UserID") Is Nothing Then
                HttpContext.Current.Response.Redirect("/signin.ashx?ReturnUrl=" & HttpUtility.UrlEncode(Path))
            End If
        End Sub

        Public Shared Function ReturnCSSStyling() As String
            Return "<link href=""/css/site.css"" rel=""stylesheet"" type=""text/css"" />"
        End Function

        ' Runs SQL on the hosts database with Values bound to its ? parameters in order; returns the rows it selects.
        Friend Shared Function Query(SQL As String, ParamArray Values() As Object) As DataTable
            Using Connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("HostsDatabase").ConnectionString), Command As New SqliteCommand(SQL, Connection)
                For Each Value In Values
                    Command.Parameters.Add(New SqliteParameter With {.Value = Value})
                Next
                Connection.Open()
                Dim DT As New DataTable
                DT.Load(Command.ExecuteReader())
                Return DT
            End Using
        End Function

    End Class

End Namespace
