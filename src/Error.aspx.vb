' Waits three seconds on each page load, then writes the current time, in long format, into the
' page's label.
Imports System.Threading

Public Class _Error
    Inherits System.Web.UI.Page

    Public Shadows ReadOnly Property Master() As Main
        Get
            Return CType(MyBase.Master, Main)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Thread.Sleep(3000)
        ExceptionLabel.Text = DateTime.Now.ToLongTimeString
    End Sub

End Class
