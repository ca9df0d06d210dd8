Namespace Passwordstate

    Public Class Host

        ''' <summary>
        ''' The site's hosts whose name holds HostName in any case, whose host type is named HostType
        ''' ("All Host Types" for any), and whose operating system and database server type are
        ''' among the comma-separated names given (none given: any).
        ''' </summary>
        Public Shared Function QueryHosts(ByVal Filter As String, ByVal HostName As String, ByVal HostType As String, ByVal OperatingSystems As String, ByVal DatabaseServerTypes As String, ByVal Option1 As Boolean, ByVal SiteID As Object) As DataTable
            Return Database.Query("SELECT Hosts.HostName, Hosts.HostID FROM Hosts JOIN HostTypes ON HostTypes.HostTypeID = Hosts.HostTypeID" &
                " WHERE Hosts.SiteID = @p0 AND strpos(lower(Hosts.HostName), lower(@p1)) > 0" &
                " AND (@p2 = 'All Host Types' OR HostTypes.HostType = @p2)" &
                " AND (@p3 = '' OR Hosts.OperatingSystem = ANY (string_to_array(@p3, ',')))" &
                " AND (@p4 = '' OR Hosts.DatabaseServerType = ANY (string_to_array(@p4, ',')))" &
                " ORDER BY Hosts.HostName", CInt(SiteID), HostName, HostType, OperatingSystems, DatabaseServerTypes)
        End Function

    End Class

End Namespace
