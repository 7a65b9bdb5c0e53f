''' <summary>
''' On first load only, copies Session value paginaVolver into lblVolver, or hides btnVolver when it
''' is absent; the label keeps the value across postbacks. The click redirects there, sending values
''' starting with "/Reportes" (first nine characters), such as /Reportes/Menu.aspx, through
''' ResolveClientUrl and others unchanged.
''' </summary>
Public Class Reportes
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Session("paginaVolver")) Then
                lblVolver.Text = CType(Session("paginaVolver"), String)
            Else
                btnVolver.Visible = False
            End If

        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        'Si se esta llamando el reporte desde un control del usuario
        Dim subCadena = Left(lblVolver.Text, 9)
        If subCadena = "/Reportes" Then
            Response.Redirect(ResolveClientUrl(lblVolver.Text))
        Else
            Response.Redirect(lblVolver.Text)
        End If
    End Sub

End Class
