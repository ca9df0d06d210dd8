' Stand-in for Telerik's RadComboBox: a plain <select>, or one check box per item when CheckBoxes is
' on. Items, the selection and the checks are kept in view state; a postback that changes the
' selection raises SelectedIndexChanged.
Namespace Telerik.Web.UI

    Public Enum RadComboBoxFilter
        None
        Contains
    End Enum

    Public Enum RadComboBoxSort
        None
        Ascending
    End Enum

    ''' <summary>
    ''' Carries no data in this stub; Telerik's version gives the old and new text and value.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class RadComboBoxItem
        Inherits Control

        Private _Selected As Boolean
        Friend Owner As RadComboBox

        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ToolTip As String = ""
        Public Property Checked As Boolean

        ''' <summary>
        ''' At most one item of a box is selected: selecting one takes the selection from the others.
        ''' </summary>
        Public Property Selected As Boolean
            Get
                Return _Selected
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then
                    For Each item As RadComboBoxItem In Owner.Items
                        item._Selected = False
                    Next
                End If
                _Selected = value
            End Set
        End Property

    End Class

    Public Class RadComboBoxItemCollection
        Inherits Collection(Of RadComboBoxItem)

        Private ReadOnly Owner As RadComboBox

        Friend Sub New(owner As RadComboBox)
            Me.Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadComboBoxItem)
            MyBase.InsertItem(index, item)
            item.Owner = Owner
            ' An item that comes in selected takes the selection from the others.
            item.Selected = item.Selected
        End Sub

        Friend Sub SortByText()
            CType(Items, List(Of RadComboBoxItem)).Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
        End Sub

    End Class

    Public Class RadComboBox
        Inherits RadWebControl
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs)

        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean = True
        Public Property CheckBoxes As Boolean
        ''' <summary>
        ''' MaxHeight, DropDownWidth and NoWrap are stored and never rendered; in Telerik they size
        ''' the drop-down and stop its items wrapping.
        ''' </summary>
        Public Property MaxHeight As Unit
        Public Property DropDownWidth As Unit
        Public Property NoWrap As Boolean
        ''' <summary>
        ''' Filter, MarkFirstMatch and AllowCustomText are only stored, because this box takes no
        ''' typed text; Telerik's box takes typing, and Contains narrows the list to matching items.
        ''' </summary>
        Public Property Filter As RadComboBoxFilter
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean
        ''' <summary>
        ''' Never shown here; Telerik shows it in the box while nothing is selected.
        ''' </summary>
        Public Property EmptyMessage As String = ""
        ''' <summary>
        ''' Only stored: this stub has no data binding, while Telerik fills Items from a data source
        ''' through it.
        ''' </summary>
        Public Property DataTextField As String = ""
        Public Property Sort As RadComboBoxSort
        Public ReadOnly Property Items As New RadComboBoxItemCollection(Me)

        Public ReadOnly Property SelectedItem As RadComboBoxItem
            Get
                Return Items.FirstOrDefault(Function(item) item.Selected)
            End Get
        End Property

        Public ReadOnly Property SelectedValue As String
            Get
                Return If(SelectedItem Is Nothing, "", SelectedItem.Value)
            End Get
        End Property

        Public ReadOnly Property CheckedItems As IList(Of RadComboBoxItem)
            Get
                Return Items.Where(Function(item) item.Checked).ToList()
            End Get
        End Property

        Public Function FindItemByText(text As String) As RadComboBoxItem
            Return Items.FirstOrDefault(Function(item) item.Text = text)
        End Function

        ''' <summary>
        ''' Always sorts ascending by text in the current culture whatever Sort holds; Telerik's
        ''' SortItems follows Sort.
        ''' </summary>
        Public Sub SortItems()
            Items.SortByText()
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim State As New ArrayList
            For Each item As RadComboBoxItem In Items
                State.Add(New Object() {item.Text, item.Value, item.ToolTip, item.Selected, item.Checked})
            Next
            Return New Pair(MyBase.SaveViewState(), State)
        End Function

        Protected Overrides Sub LoadViewState(savedState As Object)
            Dim State As Pair = CType(savedState, Pair)
            MyBase.LoadViewState(State.First)
            Items.Clear()
            For Each Values As Object() In CType(State.Second, ArrayList)
                Items.Add(New RadComboBoxItem With {.Text = Values(0), .Value = Values(1), .ToolTip = Values(2), .Selected = Values(3), .Checked = Values(4)})
            Next
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ' Unticked boxes post nothing, so the page is asked to hand over the post data always.
            If CheckBoxes Then Page.RegisterRequiresPostBack(Me)
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim Posted As String() = If(postCollection.GetValues(postDataKey), New String() {})
            If CheckBoxes Then
                For Each item As RadComboBoxItem In Items
                    item.Checked = Posted.Contains(item.Value)
                Next
                Return False
            End If
            Dim Before As RadComboBoxItem = SelectedItem
            Dim After As RadComboBoxItem = Items.FirstOrDefault(Function(item) Posted.Contains(item.Value))
            If After Is Before Then Return False
            If After Is Nothing Then Before.Selected = False Else After.Selected = True
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            Dim PostBack As String = If(AutoPostBack, Page.ClientScript.GetPostBackEventReference(Me, ""), Nothing)
            AddAttributesToRender(writer)
            If CheckBoxes Then
                writer.RenderBeginTag(HtmlTextWriterTag.Div)
                For Each item As RadComboBoxItem In Items
                    writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                    writer.AddStyleAttribute(HtmlTextWriterStyle.WhiteSpace, "nowrap")
                    writer.RenderBeginTag(HtmlTextWriterTag.Label)
                    writer.AddAttribute(HtmlTextWriterAttribute.Type, "checkbox")
                    writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
                    writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                    If item.Checked Then writer.AddAttribute(HtmlTextWriterAttribute.Checked, "checked")
                    If PostBack IsNot Nothing Then writer.AddAttribute(HtmlTextWriterAttribute.Onclick, PostBack)
                    writer.RenderBeginTag(HtmlTextWriterTag.Input)
                    writer.RenderEndTag()
                    writer.WriteEncodedText(item.Text)
                    writer.RenderEndTag()
                    writer.Write(" ")
                Next
            Else
                writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
                If PostBack IsNot Nothing Then writer.AddAttribute(HtmlTextWriterAttribute.Onchange, PostBack)
                writer.RenderBeginTag(HtmlTextWriterTag.Select)
                ' An empty choice stands first while nothing is selected.
                If SelectedItem Is Nothing Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Value, "")
                    writer.RenderBeginTag(HtmlTextWriterTag.Option)
                    writer.RenderEndTag()
                End If
                For Each item As RadComboBoxItem In Items
                    writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                    writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                    If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                    writer.RenderBeginTag(HtmlTextWriterTag.Option)
                    writer.WriteEncodedText(item.Text)
                    writer.RenderEndTag()
                Next
            End If
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
