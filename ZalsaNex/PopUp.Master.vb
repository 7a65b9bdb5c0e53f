''' <summary>
''' A master page whose load handler is empty, so it adds no behavior of its own.
''' </summary>
Public Class PopUp
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
