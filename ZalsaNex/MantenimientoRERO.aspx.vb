' Acts as a menu page for one company's RERO maintenance, sending the user to listing pages that
' each receive the company id in the query string. On the first load the id comes from the request
' and is written to a label so that it survives postbacks. Every request reads the id back from
' that label before it sets the image buttons' postback URLs. Click handlers run after Load, so
' they build their redirects from the restored value.
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.Reportes
Imports Com.Alvozo.LogicaNegocio

Public Class MantenimientoRERO
    Inherits BasePage

    ''' <summary>
    ''' A new page instance is created for each request, so this field starts at 0 each time until
    ''' Page_Load fills it.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        If Not Page.IsPostBack Then

            ' Without an IdEmpresa parameter the id stays 0, the label shows "0" and the name
            ' lookup is skipped.
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If

            ' The label is the only place the id is kept between requests; the field itself is
            ' lost after each one.
            Me.lblIdEmpresa.Text = idEmpresa

        End If
        ' The label text is converted implicitly to Integer, so "15" gives 15. Non-numeric text
        ' would fail here.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        imgCategoria.PostBackUrl = "ListarCategoriasRERO.aspx?IdEmpresa=" & idEmpresa
        imgDivisas.PostBackUrl = "ListarDivisas.aspx?IdEmpresa=" & idEmpresa
        imgLineaOperativa.PostBackUrl = "ListarLineasOperativas.aspx?IdEmpresa=" & idEmpresa
        imgProductoServicio.PostBackUrl = "ListarProductosYServicios.aspx?IdEmpresa=" & idEmpresa
        imgTipoPerdida.PostBackUrl = "ListarTipoPerdida.aspx?IdEmpresa=" & idEmpresa
        imgPUC.PostBackUrl = "ListarCuentasPUC.aspx?IdEmpresa=" & idEmpresa
        imgPistasAuditoria.PostBackUrl = "RastrosCambiosRERO.aspx?IdEmpresa=" & idEmpresa

    End Sub

    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        'Se debe consultar el nombre de la Empresa referenciada
        ' Crea instancia del proxy
        Dim proxy As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Obtiene la empresa referenciada
        Dim tblEmp As DsEmpresa = proxy.CargarEmpresa(empresaId)

        ' Shows the name from the first row returned, so the id must match an existing company for
        ' row 0 to exist.
        Me.lblNombreEmpresa.Text = tblEmp.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkUrlCategoria_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCategoria.Click

        ' idEmpresa already holds the value restored from the label, because Page_Load runs before
        ' this click event.
        Dim nombreUrl As String = "ListarCategoriasRERO.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub lnkDivisas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkDivisas.Click

        Dim nombreUrl As String = "ListarDivisas.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub lnkLineaOperativa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkLineaOperativa.Click

        Dim nombreUrl As String = "ListarLineasOperativas.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub lnkProductoServicio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkProductoServicio.Click

        Dim nombreUrl As String = "ListarProductosYServicios.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub lnkTipoPerdida_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkTipoPerdida.Click

        Dim nombreUrl As String = "ListarTipoPerdida.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub lnkPUC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkPUC.Click

        Dim nombreUrl As String = "ListarCuentasPUC.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the main RERO page, keeping the same company in context.
        Response.Redirect("PaginaRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Muestra el registro de auditoria realizado al RERO, al dar clic sobre el hipervínculo
    ''' </summary>
    Protected Sub lnkUrlPistasAuditoria_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlPistasAuditoria.Click

        Dim nombreUrl As String = "RastrosCambiosRERO.aspx?IdEmpresa=" & idEmpresa

        Response.Redirect(nombreUrl)

    End Sub

End Class
