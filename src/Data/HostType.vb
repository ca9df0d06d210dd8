Namespace Passwordstate

    Public Class HostType

        ''' <summary>
        ''' Returns every host type with its ID, ordered alphabetically by HostType.
        ''' </summary>
        Public Shared Function QueryHostTypes(ByVal Values As String()) As DataTable
            Return Database.Query("SELECT HostTypeID, HostType FROM HostTypes ORDER BY HostType")
        End Function

    End Class

End Namespace
