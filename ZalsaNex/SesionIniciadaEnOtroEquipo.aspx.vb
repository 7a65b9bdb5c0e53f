' A page whose load handler is empty, so it only shows its markup.
Public Partial Class SesionIniciadaEnOtroEquipo
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
