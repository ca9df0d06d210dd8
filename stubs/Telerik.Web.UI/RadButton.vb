' Stand-in for Telerik's RadButton: a plain submit button that raises Click on its own postback.
Namespace Telerik.Web.UI

    Public Class RadButton
        Inherits RadWebControl
        Implements IPostBackEventHandler

        Public Event Click As EventHandler

        Public Property Text As String = ""

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Input
            End Get
        End Property

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "submit")
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Value, Text)
            MyBase.AddAttributesToRender(writer)
        End Sub

        ''' <summary>
        ''' Raises Click without validating the page; Telerik's RadButton first validates when
        ''' CausesValidation is true.
        ''' </summary>
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
