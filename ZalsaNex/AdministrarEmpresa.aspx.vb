''' <summary>
''' Shows a company's name and sends the user on to that company's configuration pages, putting the
''' company id in each target's query string. The id comes from the query string on the first
''' request and is kept in a label across postbacks. It is read back into a field on every load,
''' because the field does not survive between requests. Image buttons post straight to their
''' targets, while the link and back buttons redirect from click handlers, which run after Page_Load
''' has restored the id.
''' </summary>
Public Class AdministrarEmpresa
    Inherits BasePage

    ''' <summary>
    ''' Stays 0 when neither the query string nor the label supplies an id.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The query string value is converted implicitly to Integer, so text that is not
            ' numeric throws here.
            idEmpresa = Request("IdEmpresa")
            CargarNombreEmpresa(idEmpresa)
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        ' On postback the field starts at 0 again, so the label is its only source: a first
        ' request with IdEmpresa=7 leaves "7" in the label, and a later click then redirects with
        ' 7.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        ' Set on every load, postbacks included, so each image button always carries the current
        ' id.
        Me.imgMacroproceso.PostBackUrl = "ListarMacroprocesos.aspx?IdEmpresa=" & idEmpresa

        Me.imgZona.PostBackUrl = "ListarZonas.aspx?IdEmpresa=" & idEmpresa

        Me.imgArea.PostBackUrl = "ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa

        Me.imgCargo.PostBackUrl = "ListarCargos.aspx?IdEmpresa=" & idEmpresa

        Me.imgFuncionario.PostBackUrl = "ListarFuncionario.aspx?IdEmpresa=" & idEmpresa

        Me.imgTipoProceso.PostBackUrl = "ListarTiposProceso.aspx?IdEmpresa=" & idEmpresa

        Me.imgProceso.PostBackUrl = "ListarProcesos.aspx?IdEmpresa=" & idEmpresa

        Me.imgConfiguraCorreo.PostBackUrl = "ConfiguracionCorreo.aspx?IdEmpresa=" & idEmpresa
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
               Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' Only the first row is read, so the call needs at least one row back for the id.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Relies on Page_Load having already run for this postback and filled idEmpresa from the
    ''' label.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlMacroproceso_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlMacroproceso.Click
        Response.Redirect("ListarMacroprocesos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlZonaGeografica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlZonaGeografica.Click
        Response.Redirect("ListarZonas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlCargo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCargo.Click
        Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlFuncionario_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlFuncionario.Click
        Response.Redirect("ListarFuncionario.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkTipoProceso_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkTipoProceso.Click
        Response.Redirect("ListarTiposProceso.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlProceso_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlProceso.Click
        Response.Redirect("ListarProcesos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlArea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlArea.Click
        Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Private Sub lnkConfiguracionCorreo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkConfiguracionCorreo.Click
        Response.Redirect("ConfiguracionCorreo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
