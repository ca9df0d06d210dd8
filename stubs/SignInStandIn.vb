' Stand-in for the full program's sign-in and the password's own page, which fill the session before
' they send the user to this page. On the first request of a new session it copies those values from
' the query string into the session; a value that the query string lacks stays unset.
Public Class SignInStandIn
    Implements IHttpModule

    Private Shared ReadOnly SessionNames As String() = {"TreePathUserName", "SiteID", "PasswordListID", "PasswordID", "Title", "PassiveNode"}

    Public Sub Init(application As HttpApplication) Implements IHttpModule.Init
        AddHandler application.PostAcquireRequestState, AddressOf CopyQueryString
    End Sub

    Private Sub CopyQueryString(sender As Object, e As EventArgs)
        Dim Context As HttpContext = CType(sender, HttpApplication).Context
        If Context.Session Is Nothing OrElse Not Context.Session.IsNewSession Then Return
        For Each Name As String In SessionNames
            If Context.Request.QueryString(Name) IsNot Nothing Then Context.Session(Name) = Context.Request.QueryString(Name)
        Next
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub

End Class
