' Stand-in for the commercial Telerik UI for ASP.NET AJAX controls, which no registry serves:
' only the members that the page calls, rendered as plain HTML.

Namespace Telerik.Web.UI

    Public Enum ListBoxSelectionMode
        [Single]
        Multiple
    End Enum

    ''' <summary>
    ''' Telerik's RadListBoxSort also has a Descending value; this stub offers only None and
    ''' Ascending.
    ''' </summary>
    Public Enum RadListBoxSort
        None
        Ascending
    End Enum

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits WebControl
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadListBoxItem

        Public Text As String
        Public Value As String
        Public ImageUrl As String
        Public ToolTip As String
        Public ReadOnly Attributes As New Dictionary(Of String, String)

        Public Sub New(ByVal text As String, ByVal value As String)
            Me.Text = text
            Me.Value = value
        End Sub

    End Class

    Public Class RadListBox
        Inherits WebControl

        Public ReadOnly Items As New List(Of RadListBoxItem)
        Public Skin As String
        Public SelectionMode As ListBoxSelectionMode
        Public Sort As RadListBoxSort

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        ' Each item is kept as Text, Value, ImageUrl, ToolTip, then its attributes' names and values.
        Protected Overrides Function SaveViewState() As Object
            Dim saved As New ArrayList()
            For Each item As RadListBoxItem In Items
                Dim fields As New List(Of String) From {item.Text, item.Value, item.ImageUrl, item.ToolTip}
                For Each attribute As KeyValuePair(Of String, String) In item.Attributes
                    fields.Add(attribute.Key)
                    fields.Add(attribute.Value)
                Next
                saved.Add(fields.ToArray())
            Next
            Return New Pair(MyBase.SaveViewState(), saved)
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim state As Pair = CType(savedState, Pair)
            MyBase.LoadViewState(state.First)
            For Each fields As String() In CType(state.Second, ArrayList)
                Dim item As New RadListBoxItem(fields(0), fields(1))
                item.ImageUrl = fields(2)
                item.ToolTip = fields(3)
                For i As Integer = 4 To fields.Length - 1 Step 2
                    item.Attributes.Add(fields(i), fields(i + 1))
                Next
                Items.Add(item)
            Next
        End Sub

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadListBox RadListBox_" + Skin)
        End Sub

        ''' <summary>
        ''' Writes only a plain ul of li elements, with no client-side script; Telerik's RadListBox
        ''' renders its own nested markup and a client-side object.
        ''' </summary>
        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim shown As IEnumerable(Of RadListBoxItem) = Items
            If Sort = RadListBoxSort.Ascending Then shown = Items.OrderBy(Function(i) i.Text)

            writer.AddAttribute("role", "listbox")
            writer.AddAttribute("aria-multiselectable", (SelectionMode = ListBoxSelectionMode.Multiple).ToString().ToLower())
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each item As RadListBoxItem In shown
                writer.AddAttribute("role", "option")
                writer.AddAttribute("value", item.Value)
                If Not String.IsNullOrEmpty(item.ToolTip) Then writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip)
                For Each attribute As KeyValuePair(Of String, String) In item.Attributes
                    writer.AddAttribute(attribute.Key, attribute.Value)
                Next
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                If Not String.IsNullOrEmpty(item.ImageUrl) Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveUrl(item.ImageUrl))
                    writer.AddAttribute(HtmlTextWriterAttribute.Alt, "")
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
