' Stand-in for Telerik's AJAX controls. Postbacks here are whole-page ones: the AJAX settings are
' kept only, the panel is a plain container and the loading panel shows nothing. Alert shows its
' text in a browser alert when the page comes back.
Namespace Telerik.Web.UI

    Public Class AjaxUpdatedControl
        Public Property ControlID As String = ""
        Public Property LoadingPanelID As String = ""
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String = ""
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

        Public Sub Alert(text As String)
            Page.ClientScript.RegisterStartupScript(GetType(RadAjaxManager), "Alert", "alert(" & HttpUtility.JavaScriptStringEncode(text, True) & ");", True)
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub

    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadAjaxLoadingPanel
        Inherits RadWebControl

        Public Property EnableSkinTransparency As Boolean
        Public Property BackgroundTransparency As Integer

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub

    End Class

    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer

    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

End Namespace
