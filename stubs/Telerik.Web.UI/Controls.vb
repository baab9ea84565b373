' Stand-in for the Telerik.Web.UI controls that edit.aspx uses; no package registry here serves them.
' The containers only hold their children; RadComboBox renders a select list and keeps its items in view state.

Namespace Telerik.Web.UI

    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>
    ''' Adds nothing to ScriptManager here, whereas Telerik's RadScriptManager can also combine and
    ''' serve its controls' scripts.
    ''' </summary>
    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits Control
    End Class

    Public Class RadAjaxPanel
        Inherits Control
    End Class

    Public Class RadTabStrip
        Inherits Control
    End Class

    Public Class RadMultiPage
        Inherits Control
    End Class

    Public Class RadPageView
        Inherits Control
    End Class

    Public Class RadComboBoxItem
        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property Selected As Boolean
    End Class

    Public Class RadComboBoxItemCollection
        Inherits Collection(Of RadComboBoxItem)
    End Class

    ''' <summary>
    ''' Carries no data here, whereas Telerik's event arguments expose the new and old Text and
    ''' Value of the combo box.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RadComboBoxSelectedIndexChangedEventHandler(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs)

    <ParseChildren(True), PersistChildren(False)>
    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged As RadComboBoxSelectedIndexChangedEventHandler

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property Items As New RadComboBoxItemCollection

        Public Property AutoPostBack As Boolean

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Select)
        End Sub

        ' The value of the first selected item; empty while no item is selected.
        Public Property SelectedValue As String
            Get
                Dim Item = Items.FirstOrDefault(Function(i) i.Selected)
                Return If(Item Is Nothing, "", Item.Value)
            End Get
            Set(value As String)
                For Each Item In Items
                    Item.Selected = (Item.Value = value)
                Next
            End Set
        End Property

        Public Function FindItemByValue(value As String) As RadComboBoxItem
            Return Items.FirstOrDefault(Function(i) i.Value = value)
        End Function

        Protected Overrides Function SaveViewState() As Object
            Return New Pair(MyBase.SaveViewState(), Items.Select(Function(i) New Triplet(i.Text, i.Value, i.Selected)).ToArray())
        End Function

        Protected Overrides Sub LoadViewState(state As Object)
            Dim Saved = DirectCast(state, Pair)
            MyBase.LoadViewState(Saved.First)
            Items.Clear()
            For Each Item As Triplet In Saved.Second
                Items.Add(New RadComboBoxItem With {.Text = Item.First, .Value = Item.Second, .Selected = Item.Third})
            Next
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            If AutoPostBack Then
                writer.AddAttribute(HtmlTextWriterAttribute.Onchange, Page.ClientScript.GetPostBackEventReference(Me, ""))
            End If
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each Item In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, Item.Value)
                If Item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(Item.Text)
                writer.RenderEndTag()
            Next
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim Posted = postCollection(postDataKey)
            If Posted Is Nothing OrElse Posted = SelectedValue Then Return False
            SelectedValue = Posted
            Return AutoPostBack
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub

    End Class

End Namespace
