' Stands in for the Telerik.Web.UI control library, which can't be had here. The panel bar builds
' one item per node of its hierarchical data source and renders them as nested lists; an item's
' children are rendered only while it is expanded.

Public Class RadPanelBar
    Inherits HierarchicalDataBoundControl

    Private ReadOnly _items As New List(Of RadPanelItem)

    Public Function GetAllItems() As List(Of RadPanelItem)
        Dim all As New List(Of RadPanelItem)
        AddAll(_items, all)
        Return all
    End Function

    Private Shared Sub AddAll(items As List(Of RadPanelItem), all As List(Of RadPanelItem))
        For Each item As RadPanelItem In items
            all.Add(item)
            AddAll(item.Items, all)
        Next
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' The items are not kept in view state, so they are bound again on every request.
        RequiresDataBinding = True
    End Sub

    Protected Overrides Sub PerformDataBinding()
        _items.Clear()
        AddItems(GetData("").Select(), _items)
    End Sub

    Private Shared Sub AddItems(nodes As IHierarchicalEnumerable, items As List(Of RadPanelItem))
        For Each node As Object In nodes
            Dim data As IHierarchyData = nodes.GetHierarchyData(node)
            Dim navigate As INavigateUIData = CType(node, INavigateUIData)
            Dim item As New RadPanelItem With {.Text = navigate.Name, .NavigateUrl = navigate.NavigateUrl}
            If data.HasChildren Then AddItems(data.GetChildren(), item.Items)
            items.Add(item)
        Next
    End Sub

    Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
        Get
            Return HtmlTextWriterTag.Div
        End Get
    End Property

    Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
        RenderItems(writer, _items)
    End Sub

    Private Shared Sub RenderItems(writer As HtmlTextWriter, items As List(Of RadPanelItem))
        writer.RenderBeginTag(HtmlTextWriterTag.Ul)
        For Each item As RadPanelItem In items
            writer.RenderBeginTag(HtmlTextWriterTag.Li)
            If String.IsNullOrEmpty(item.NavigateUrl) Then
                writer.RenderBeginTag(HtmlTextWriterTag.Span)
            Else
                writer.AddAttribute(HtmlTextWriterAttribute.Href, item.NavigateUrl)
                writer.RenderBeginTag(HtmlTextWriterTag.A)
            End If
            writer.WriteEncodedText(item.Text)
            writer.RenderEndTag()
            If item.Expanded AndAlso item.Items.Count > 0 Then RenderItems(writer, item.Items)
            writer.RenderEndTag()
        Next
        writer.RenderEndTag()
    End Sub
End Class

Public Class RadPanelItem
    Public Property Text As String
    Public Property NavigateUrl As String
    Public ReadOnly Property Items As New List(Of RadPanelItem)
    Public Property Expanded As Boolean
End Class
