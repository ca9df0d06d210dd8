Namespace Passwordstate

    Public Class OperatingSystem

        ''' <summary>
        ''' The operating systems of one host type, or of every host type when HostTypeID is "",
        ''' ordered by name so that equal names stand together.
        ''' </summary>
        Public Shared Function QueryOperatingSystems(ByVal HostTypeID As String, ByVal Filter As String) As DataTable
            If HostTypeID = "" Then
                Return Database.Query("SELECT OperatingSystem FROM OperatingSystems ORDER BY OperatingSystem")
            End If
            Return Database.Query("SELECT OperatingSystem FROM OperatingSystems WHERE HostTypeID = @p0 ORDER BY OperatingSystem", CInt(HostTypeID))
        End Function

    End Class

End Namespace
