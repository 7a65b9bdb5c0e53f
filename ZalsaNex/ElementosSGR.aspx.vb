Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Comunes

''' <summary>
''' Shows a company's name and offers navigation from it to a set of listing and selection pages,
''' passing the company id to each target in the query string. On the first request, Page_Load reads
''' IdEmpresa and IdMetodo from the request, loads the company name once through the service
''' locator, and copies both ids into labels. On every request, including postbacks, it restores the
''' ids from those labels and rebuilds the post-back URLs of the image buttons. The link click
''' handlers run after Page_Load, so they redirect using the id it has just restored.
''' </summary>
Public Class ElementosSGR
    Inherits BasePage
    ''' <summary>
    ''' Instance fields start empty on every request, so the ids are reloaded from the labels in
    ''' each Page_Load rather than kept between postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMetodo As Integer
    ''' <summary>
    ''' Set only by the three scenario link handlers, just before it is put into the redirect URL.
    ''' </summary>
    Private idTipoEscenario As Integer

#Region "Eventos"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request, so the error control is visible only if later code
        ' in the same request shows it.
        ucErroresLN.Visible = False

        ' The query string is read only on the first request. A label's Text persists across
        ' postbacks through view state, so the labels carry the ids from then on.
        If Not IsPostBack Then
            idEmpresa = Request("IdEmpresa")
            idMetodo = Request("IdMetodo")
            ' Called once per visit. On later postbacks lblNombreEmpresa keeps the name without
            ' another service call.
            CargarNombreEmpresa(idEmpresa)
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstandar.Text = Request("IdMetodo")
        End If

        ' Runs on every request. An empty label is skipped and leaves the field at its default of
        ' 0, so the URLs below would then carry IdEmpresa=0.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdEstandar.Text = "" Then
            idMetodo = CInt(lblIdEstandar.Text)
        End If

        ' These buttons post across to the target page. The URLs are rebuilt on each load because
        ' idEmpresa is known only after the restore above.
        imgActivo.PostBackUrl = "ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa
        imgAgente.PostBackUrl = "ListarAgenteGenerador.aspx?IdEmpresa=" & idEmpresa
        imgAmenaza.PostBackUrl = "ListarAmenazas.aspx?IdEmpresa=" & idEmpresa
        imgCategoria.PostBackUrl = "ListarCategorias.aspx?IdEmpresa=" & idEmpresa
        imgControl.PostBackUrl = "ListarControles.aspx?IdEmpresa=" & idEmpresa
        imgCostoControles.PostBackUrl = "ListarCostoControles.aspx?IdEmpresa=" & idEmpresa
        ' The scenario type codes are 1 for aplicación, 2 for TI and 3 for IT. The lnkUrlEscenario
        ' handlers use the same mapping.
        imgEscenarioAplicacion.PostBackUrl = "ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & 1
        imgEscenarioIT.PostBackUrl = "ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & 3
        imgEscenarioTI.PostBackUrl = "ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & 2
        imgFrecuencia.PostBackUrl = "ListarFrecuenciaAmenaza.aspx?IdEmpresa=" & idEmpresa
        imgFrecuenciaAplicacionControl.PostBackUrl = "ListarFrecuenciaEjecucionControl.aspx?IdEmpresa=" & idEmpresa
        imgObjControl.PostBackUrl = "ListarObjetivoControl.aspx?IdEmpresa=" & idEmpresa
        imgRango.PostBackUrl = "SeleccionarTipoImpacto.aspx?IdEmpresa=" & idEmpresa
        imgVulnerabilidad.PostBackUrl = "ListarVulnerabilidades.aspx?IdEmpresa=" & idEmpresa
    End Sub
    ''' <summary>
    ''' The company is looked up through LocalizadorServicios rather than by constructing a concrete
    ''' service.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servEmpresa As IConfiguracionEmpresa
        servEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the first row only. The dataset must contain at least one row for this id, or the
        ' index fails.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' All the link handlers below redirect away with the idEmpresa that Page_Load restored earlier
    ''' in the same postback.
    ''' </summary>
    Protected Sub lnkUrlEscenarioAplicacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEscenarioAplicacion.Click
        idTipoEscenario = 1
        Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario)
    End Sub
    Protected Sub lnkUrlEscenarioTI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEscenarioTI.Click
        idTipoEscenario = 2
        Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario)
    End Sub
    Protected Sub lnkUrlEscenarioIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEscenarioIT.Click
        idTipoEscenario = 3
        Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario)
    End Sub
    Protected Sub lnkUrlCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlCategoria.Click
        Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAmenaza.Click
        Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlControl.Click
        Response.Redirect("ListarControles.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlObjControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlObjControl.Click
        Response.Redirect("ListarObjetivoControl.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlActivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlActivo.Click
        Response.Redirect("ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAgente.Click
        Response.Redirect("ListarAgenteGenerador.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlVulnerabilidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlVulnerabilidad.Click
        Response.Redirect("ListarVulnerabilidades.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlFrecuenciaAplicacionControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlFrecuenciaAplicacionControl.Click
        Response.Redirect("ListarFrecuenciaEjecucionControl.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlFrecuencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlFrecuencia.Click
        Response.Redirect("ListarFrecuenciaAmenaza.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlRango_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlRango.Click
        ' The parameter here is spelled idEmpresa in lowercase, unlike the other URLs, which use
        ' IdEmpresa.
        Response.Redirect("SeleccionarTipoImpacto.aspx?idEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkUrlCostoControles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlCostoControles.Click
        Response.Redirect("ListarCostoControles.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    ''' <summary>
    ''' Returns to the configuration page and keeps the same company id.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
