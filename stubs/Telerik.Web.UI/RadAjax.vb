' Stands in for the Telerik.Web.UI control library, which can't be had here. These controls are
' built on System.Web's own: postbacks stay full page posts, and the loading panel named by an
' ajax panel is shown while the form submits.

Public Class RadCodeBlock
    Inherits Control
End Class

Public Class RadScriptManager
    Inherits Control
End Class

Public Class RadAjaxLoadingPanel
    Inherits Panel

    Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
        ' Hidden until an ajax panel that names it shows it.
        writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
        MyBase.AddAttributesToRender(writer)
    End Sub
End Class

Public Class RadAjaxPanel
    Inherits Panel

    Public Property LoadingPanelID As String

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        Dim loadingPanel As Control = NamingContainer.FindControl(LoadingPanelID)
        If loadingPanel IsNot Nothing Then
            Page.ClientScript.RegisterOnSubmitStatement(GetType(RadAjaxPanel), ClientID,
                "document.getElementById('" & loadingPanel.ClientID & "').style.display = '';")
        End If
    End Sub
End Class
