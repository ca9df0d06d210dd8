Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' A session with no signed-in user, as after a time-out, is sent to the session expired
        ''' page and the request ends there.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal PagePath As String)
            Dim Context As HttpContext = HttpContext.Current
            If Context.Session("TreePathUserName") Is Nothing Then
                Context.Session("FunctionCall") = "Page = " & PagePath & ", Method = QuerySessionStatus"
                Context.Response.Redirect("/error/sessionexpired.aspx", True)
            End If
        End Sub

        ''' <summary>
        ''' The site's own styling, from the CSSStyling setting, as a style element for the page head.
        ''' </summary>
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & ConfigurationManager.AppSettings("CSSStyling") & "</style>"
        End Function

    End Class

End Namespace
