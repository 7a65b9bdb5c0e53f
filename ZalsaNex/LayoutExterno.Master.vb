''' <summary>
''' On each load, the master page writes today's date into lblHora.
''' </summary>
Public Class LayoutExterno
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        obtenerFechaSistema()
    End Sub

    Protected Sub obtenerFechaSistema()
        Dim fechahora As Object
        fechahora = Date.Today()


        ' The Date held as Object is converted to text here, formatted by the current culture.
        lblHora.Text = fechahora
    End Sub
End Class
