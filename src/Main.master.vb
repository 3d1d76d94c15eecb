' Before the panel bar renders, every item that has child items and is collapsed gets expanded, so
' nested entries show.
Imports Telerik.Web.UI

Public Class Main
    Inherits System.Web.UI.MasterPage

    Private Sub ProgressPanelBar_PreRender(sender As Object, e As EventArgs) Handles ProgressPanelBar.PreRender
        For Each item As RadPanelItem In ProgressPanelBar.GetAllItems()
            If item.Items.Count > 0 AndAlso Not item.Expanded Then
                item.Expanded = True
            End If
        Next
    End Sub

End Class
