' Stand-in for Telerik's RadListBox: a plain multiple <select> whose items and selection are kept in
' view state. Adding an item that belongs to another list box moves it out of that box.
Namespace Telerik.Web.UI

    Public Enum ListBoxSelectionMode
        [Single]
        Multiple
    End Enum

    Public Enum RadListBoxSort
        None
        Ascending
    End Enum

    Public Class RadListBoxItem

        Friend Owner As RadListBox

        Public Property Text As String
        Public Property Value As String
        Public Property Selected As Boolean
        Public Property ImageUrl As String = ""

        Public Sub New(text As String, value As String)
            Me.Text = text
            Me.Value = value
        End Sub

    End Class

    Public Class RadListBoxItemCollection
        Inherits Collection(Of RadListBoxItem)

        Private ReadOnly Owner As RadListBox

        Friend Sub New(owner As RadListBox)
            Me.Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadListBoxItem)
            If item.Owner IsNot Nothing Then item.Owner.Items.Remove(item)
            MyBase.InsertItem(index, item)
            item.Owner = Owner
        End Sub

        Friend Sub SortByText()
            CType(Items, List(Of RadListBoxItem)).Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
        End Sub

    End Class

    Public Class RadListBox
        Inherits RadWebControl
        Implements IPostBackDataHandler

        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean = True
        Public Property SelectionMode As ListBoxSelectionMode
        Public Property Sort As RadListBoxSort
        Public ReadOnly Property Items As New RadListBoxItemCollection(Me)

        ''' <summary>
        ''' Always sorts ascending by text whatever Sort holds; Telerik's SortItems follows the Sort
        ''' property.
        ''' </summary>
        Public Sub SortItems()
            Items.SortByText()
        End Sub

        Public Sub ClearSelection()
            For Each item As RadListBoxItem In Items
                item.Selected = False
            Next
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim State As New ArrayList
            For Each item As RadListBoxItem In Items
                State.Add(New Object() {item.Text, item.Value, item.Selected, item.ImageUrl})
            Next
            Return New Pair(MyBase.SaveViewState(), State)
        End Function

        Protected Overrides Sub LoadViewState(savedState As Object)
            Dim State As Pair = CType(savedState, Pair)
            MyBase.LoadViewState(State.First)
            Items.Clear()
            For Each Values As Object() In CType(State.Second, ArrayList)
                Items.Add(New RadListBoxItem(Values(0), Values(1)) With {.Selected = Values(2), .ImageUrl = Values(3)})
            Next
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ' A list with nothing selected posts nothing, so the page is asked to hand over the post
            ' data always.
            Page.RegisterRequiresPostBack(Me)
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim Posted As String() = If(postCollection.GetValues(postDataKey), New String() {})
            For Each item As RadListBoxItem In Items
                item.Selected = Posted.Contains(item.Value)
            Next
            Return False
        End Function

        ''' <summary>
        ''' Empty, and LoadPostData always returns False, so a changed selection raises no event;
        ''' Telerik's list box raises SelectedIndexChanged.
        ''' </summary>
        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Size, "15")
            If SelectionMode = ListBoxSelectionMode.Multiple Then writer.AddAttribute(HtmlTextWriterAttribute.Multiple, "multiple")
            If AutoPostBack Then writer.AddAttribute(HtmlTextWriterAttribute.Onchange, Page.ClientScript.GetPostBackEventReference(Me, ""))
            writer.RenderBeginTag(HtmlTextWriterTag.Select)
            For Each item As RadListBoxItem In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                If item.ImageUrl <> "" Then writer.AddStyleAttribute(HtmlTextWriterStyle.BackgroundImage, ResolveUrl(item.ImageUrl))
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
