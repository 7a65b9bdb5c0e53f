Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo

Imports AuditConsolidadoRiesgo = Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports AuditConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.Configuracion

Imports Rep = Com.Alvozo.Reportes

''' <summary>
''' Shows residual-risk totals grouped by risk category for one company, either across the whole
''' company or narrowed to one process type, together with two chart reports and links to related
''' pages. On the first load it reads IdEmpresa and IdTipoProceso from the request, fills the name
''' labels, binds the grid through one of two query methods, and copies the raw ids into hidden
''' labels. On every request, postbacks included, Page_Load rebuilds the integer fields from those
''' labels, because fields start over with each request. All event handlers and redirects depend on
''' that rebuild. Wherever the process-type label is not empty, the code takes the process-type
''' branch instead of the general one.
''' </summary>
Public Class ConsolidadoRRPorCategoria
    Inherits BasePage

    ''' <summary>
    ''' Each request starts these at zero. They are set from the request on the first load and from
    ''' the hidden labels on postbacks, so they stay zero when the matching id was never supplied.
    ''' </summary>
    Dim idEmpresa, idTipoProceso As Integer
    ''' <summary>
    ''' Sent unchanged to the selection page by btnVolver_Click.
    ''' </summary>
    Private claseRiesgo As Integer = 2
    ''' <summary>
    ''' Stays 1 in the general view. Page_Load sets it to 2 when a process type is present, and
    ''' btnVolver_Click sends it back to the selection page.
    ''' </summary>
    Private vistaRiesgo As Integer = 1

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Request(...) looks in the query string, form, cookies and server variables.
            ' Assigning its text to an Integer relies on implicit conversion, so a non-numeric
            ' value throws here.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")

                ConsultarNombreTipoProceso(idTipoProceso)
            End If

            ' The labels keep the raw ids between postbacks. A missing parameter leaves the label
            ' text empty, and that empty text is what later selects the general branch.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")

            ' The label decides the branch, not the integer. For example, "?IdEmpresa=5" runs the
            ' general query with company 5, while "?IdEmpresa=5&IdTipoProceso=3" runs the
            ' process-type query.
            If lblIdTipoProceso.Text <> "" Then

                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)
                lblRutaTP.Visible = True
                lblPasoTP.Visible = True


            Else

                ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True

            End If


        End If

        ' Runs on every request, before any control event handler. For example, a label holding
        ' "3" restores idTipoProceso = 3 and switches vistaRiesgo to 2.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)
            vistaRiesgo = 2
        End If

        ' The returned list is not used here. The call matters only for its side effect on
        ' ControlesExcluidosReadOnly.
        habilitarControles()

    End Sub

    ''' <summary>
    ''' Expects the session to hold a Sesion object under DATOS_SESION and fails if it is absent.
    ''' For profile 6 it adds btnPerfilRiesgo to the BasePage list ControlesExcluidosReadOnly, then
    ''' returns that list.
    ''' </summary>
    Public Function habilitarControles()
        Dim misesion As Sesion
        misesion = Session(WebCambios.DATOS_SESION)

        If misesion.IdPerfil = 6 Then

            ControlesExcluidosReadOnly.Add(Me.btnPerfilRiesgo)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Takes the name from the first row only, so an empty result table throws an index error.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim objConfiguracionEmpresa As AuditConfiguracionEmpresa.IConfiguracionEmpresa
        objConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim objDsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        objDsEmpresa = objConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = objDsEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub

    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim objConfiguracionEmpresa As AuditConfiguracionEmpresa.IConfiguracionEmpresa
        objConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim objDSTipoMacroproceso As Com.Alvozo.LogicaNegocio.DsTipoMacroproceso
        objDSTipoMacroproceso = objConfiguracionEmpresa.CargarTipoMacroproceso(idTipoProceso)

        ' Builds text such as "<resource text>:  3-<type name>" from the first row of the returned
        ' table.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " & objDSTipoMacroproceso.TblTipoMacroproceso(0).IDTIPOMACRO & "-" & objDSTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO

    End Sub

    ''' <summary>
    ''' Binds the grid first. The chart reports are set up only when at least one category row comes
    ''' back: the consolidated chart gets the company id and is shown, while the total-threats chart
    ''' is set up but left hidden. With no rows it shows the no-processes message and hides both
    ''' chart links.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Integer)

        Dim objConsolidadoRiesgoResidual As AuditConsolidadoRiesgo.IConsolidadoRiesgoResidual
        objConsolidadoRiesgoResidual = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As LogicaNegocio.DsCategoriaRiesgo
        ds = objConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)

        gvRRGeneralCategoria.DataSource = ds
        gvRRGeneralCategoria.DataBind()

        If ds.TblCategoriaRiesgo.Count > 0 Then

            Dim ReporteGraficaConsolidadoGralRRCategoria As Rep.ReporteGraficaConsolidadoGralRRCategoria
            ReporteGraficaConsolidadoGralRRCategoria = rvReporteGraficaConsolidadoGralRRCategoria.Report
            ReporteGraficaConsolidadoGralRRCategoria.IdEmpresa = idEmpresa
            rvReporteGraficaConsolidadoGralRRCategoria.Visible = True


            Dim ReporteGraficaTotalAmenazasGralRRCategoria As Rep.ReporteGraficaTotalAmenazasGralRRCategoria
            ReporteGraficaTotalAmenazasGralRRCategoria = rvReporteGraficaTotalAmenazasGralRRCategoria.Report
            ReporteGraficaTotalAmenazasGralRRCategoria.IdEmpresa = idEmpresa

        Else
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the general query, except that both reports also receive the process-type id.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer)

        Dim objConsolidadoRiesgoResidual As AuditConsolidadoRiesgo.IConsolidadoRiesgoResidual
        objConsolidadoRiesgoResidual = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As LogicaNegocio.DsCategoriaRiesgo
        ds = objConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)

        gvRRGeneralCategoria.DataSource = ds
        gvRRGeneralCategoria.DataBind()

        If ds.TblCategoriaRiesgo.Count > 0 Then

            Dim ReporteGraficaConsolidadoTipoProcesoRRCategoria As Rep.ReporteGraficaConsolidadoTipoProcesoRRCategoria
            ReporteGraficaConsolidadoTipoProcesoRRCategoria = rvReporteGraficaConsolidadoTipoProcesoRRCategoria.Report
            ReporteGraficaConsolidadoTipoProcesoRRCategoria.IdEmpresa = idEmpresa
            ReporteGraficaConsolidadoTipoProcesoRRCategoria.IdTipoMacroproceso = idTipoProceso
            rvReporteGraficaConsolidadoTipoProcesoRRCategoria.Visible = True


            Dim ReporteGraficaTotalAmenazasTipoProcesoRRCategoria As Rep.ReporteGraficaTotalAmenazasTipoProcesoRRCategoria
            ReporteGraficaTotalAmenazasTipoProcesoRRCategoria = rvReporteGraficaTotalAmenazasTipoProcesoRRCategoria.Report
            ReporteGraficaTotalAmenazasTipoProcesoRRCategoria.IdEmpresa = idEmpresa
            ReporteGraficaTotalAmenazasTipoProcesoRRCategoria.IdTipoMacroproceso = idTipoProceso

        Else
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' CommandArgument is converted to an Integer here. The redirect passes on the ids that
    ''' Page_Load restored, and adds IdTipoProceso only in the process-type view.
    ''' </summary>
    Protected Sub gvRRGeneralCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRRGeneralCategoria.RowCommand

        If e.CommandName = "VER" Then

            Dim idCategoriaRiesgo As Integer = e.CommandArgument

            If lblIdTipoProceso.Text <> "" Then
                Response.Redirect("ConsolidadoRRPorCategoriaAndProceso.aspx?IdEmpresa=" & idEmpresa & "&IdCategoriaRiesgo=" & idCategoriaRiesgo & "&IdTipoProceso=" & idTipoProceso)
            Else
                Response.Redirect("ConsolidadoRRPorCategoriaAndProceso.aspx?IdEmpresa=" & idEmpresa & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Queries and rebinds again, then forces the consolidated chart visible and the threats chart
    ''' hidden. These settings come after the query method, so they override whatever visibility it
    ''' set.
    ''' </summary>
    Protected Sub lnkRR_Click(sender As Object, e As EventArgs) Handles lnkRR.Click

        If lblIdTipoProceso.Text <> "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)
            rvReporteGraficaConsolidadoTipoProcesoRRCategoria.Visible = True
            rvReporteGraficaTotalAmenazasTipoProcesoRRCategoria.Visible = False
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)
            rvReporteGraficaConsolidadoGralRRCategoria.Visible = True
            rvReporteGraficaTotalAmenazasGralRRCategoria.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of lnkRR_Click: after rebinding, it hides the consolidated chart and shows the
    ''' total-threats chart for the active view.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(sender As Object, e As EventArgs) Handles lnkTotalAmenazas.Click

        If lblIdTipoProceso.Text <> "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)
            rvReporteGraficaConsolidadoTipoProcesoRRCategoria.Visible = False
            rvReporteGraficaTotalAmenazasTipoProcesoRRCategoria.Visible = True
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)
            rvReporteGraficaConsolidadoGralRRCategoria.Visible = False
            rvReporteGraficaTotalAmenazasGralRRCategoria.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Opens the risk-profile page with the same company id, adding the process-type id only when
    ''' one is active.
    ''' </summary>
    Protected Sub btnPerfilRiesgo_Click(sender As Object, e As EventArgs) Handles btnPerfilRiesgo.Click

        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorCategoriaPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorCategoriaPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Opens the printable report page, passing the ids in the same way as the other redirects.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoria.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the selection page. For example, in a process-type view it sends
        ' vistaRiesgo=2 and claseRiesgo=2.
        Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & claseRiesgo)
    End Sub
End Class
