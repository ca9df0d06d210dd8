Namespace Passwordstate

    Public Class ResetTask

        ''' <summary>
        ''' Stores one reset task. With no host, HostID is "0" and HostName is "".
        ''' </summary>
        Public Shared Sub AddResetTask(ByVal DependencyType As String, ByVal DependencyName As String, ByVal HostID As String, ByVal HostName As String, ByVal PasswordListID As Object, ByVal PasswordID As Object, ByVal ScriptID As String, ByVal ScriptName As String, ByVal UserName As Object)
            ' The ID arguments are turned into integers here, so a text ID that is not a number,
            ' "" included, throws before the insert runs. The nine values bind to @p0 to @p8 in
            ' the column order above, and a host-less task is stored with HostID 0.
            Database.Execute("INSERT INTO ResetTasks (DependencyType, DependencyName, HostID, HostName, PasswordListID, PasswordID, ScriptID, ScriptName, UserName)" &
                " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                DependencyType, DependencyName, CInt(HostID), HostName, CInt(PasswordListID), CInt(PasswordID), CInt(ScriptID), ScriptName, CStr(UserName))
        End Sub

    End Class

End Namespace
