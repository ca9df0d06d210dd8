' Stand-in for Telerik's tab strip and multi-page: the tabs render as plain text, and the multi-page
' shows only its selected page view.
Namespace Telerik.Web.UI

    Public Enum TabStripOrientation
        HorizontalTop
    End Enum

    Public Class RadTab
        Inherits Control

        Public Property Text As String = ""

    End Class

    Public Class RadTabCollection
        Inherits Collection(Of RadTab)
    End Class

    Public Class RadTabStrip
        Inherits RadWebControl

        Public Property Orientation As TabStripOrientation
        Public Property SelectedIndex As Integer
        ''' <summary>
        ''' Only stored here; in Telerik, clicking a tab selects the matching page view of that
        ''' multi-page, which these plain-text tabs cannot do.
        ''' </summary>
        Public Property MultiPageID As String = ""
        Public Property CausesValidation As Boolean = True
        Public ReadOnly Property Tabs As New RadTabCollection

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each tab As RadTab In Tabs
                writer.RenderBeginTag(HtmlTextWriterTag.Strong)
                writer.WriteEncodedText(tab.Text)
                writer.RenderEndTag()
            Next
        End Sub

    End Class

    Public Class RadPageView
        Inherits Control
    End Class

    Public Class RadMultiPage
        Inherits WebControl

        Public Property SelectedIndex As Integer

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Dim Index As Integer = 0
            For Each child As Control In Controls
                If TypeOf child IsNot RadPageView Then
                    child.RenderControl(writer)
                Else
                    If Index = SelectedIndex Then child.RenderControl(writer)
                    Index += 1
                End If
            Next
        End Sub

    End Class

End Namespace
