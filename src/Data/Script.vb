Namespace Passwordstate

    Public Class Script

        ''' <summary>
        ''' Returns every script's ID, name and description, ordered alphabetically by ScriptName.
        ''' </summary>
        Public Shared Function QueryScripts(ByVal Filter As String, ByVal Option1 As Boolean, ByVal Option2 As Boolean, ByVal Option3 As Boolean) As DataTable
            Return Database.Query("SELECT ScriptID, ScriptName, ScriptDescription FROM Scripts ORDER BY ScriptName")
        End Function

    End Class

End Namespace
