' Stand-in for the Telerik Web UI controls: the base of the stand-in controls that take a Skin.
' The skin name is kept and not applied.
Namespace Telerik.Web.UI

    Public Class RadWebControl
        Inherits WebControl

        Public Property Skin As String = ""

    End Class

End Namespace
