Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Etapa7
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Usuarios
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI

''' <summary>
''' Lets the user pick one element of a risk study (a critical category, area, scenario or control,
''' or an organizational area and then one of its offices) and redirects to the matching report. On
''' the first load, the query string values IdEstudio, VistaReporte and TipoPlan decide which list
''' fills which dropdown. The ids are then written into labels, because each request gets a new page
''' instance whose fields start at zero, and the end of Page_Load reloads them from those labels on
''' every request. btnAceptar_Click builds the report URL from vistaReporte and from whether
''' lblTipoPlan has text. btnVolver_Click returns to the report menu for stage seven, five or two.
''' In view 4 the office is chosen through drpAreas_SelectedIndexChanged and the grid checkbox
''' handler.
''' </summary>
Public Class SeleccionElementoParaVerReporte
    Inherits BasePage

    ''' <summary>
    ''' These fields only live for one request, so click handlers depend on Page_Load having
    ''' restored them from the label texts first.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioCategoria As Integer
    Private idEstudioArea As Integer
    Private idEstudioEscenario As Integer
    ''' <summary>
    ''' Views are 1 categories, 2 areas, 3 scenarios, 4 organizational areas with offices, and 5
    ''' controls; any other value leaves every list unfilled.
    ''' </summary>
    Private vistaReporte As Integer
    Private tipoPlan As Integer
    Private idEstudioControl As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Without IdEstudio, idEstudio and idEmpresa stay 0, and the list queries below run
            ' with 0.
            If Not IsNothing(Request("IdEstudio")) Then
                ' Implicit string to Integer conversion, so a non-numeric value throws here.
                idEstudio = Request("IdEstudio")
                ' ObtenerIdEmpresa also writes lblIdEmpresa itself, before the assignment at the
                ' end of this block repeats it.
                idEmpresa = ObtenerIdEmpresa(idEstudio)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If


            If Not IsNothing(Request("VistaReporte")) Then
                vistaReporte = Request("VistaReporte")
                If vistaReporte = 1 Then
                    LlenarDatosCategorias(idEstudio)

                ElseIf vistaReporte = 2 Then
                    LlenarDatosAreas(idEstudio)

                ElseIf vistaReporte = 3 Then
                    LlenarDatosEscenarios(idEstudio)
                ElseIf vistaReporte = 4 Then
                    ' Only view 4 is keyed by company rather than study, so it needs the idEmpresa
                    ' derived from IdEstudio above. It swaps which dropdown is visible.
                    LlenarDatosAreaOficinas(idEmpresa)
                    drpAreas.Visible = True
                    drpElemento.Visible = False
                ElseIf vistaReporte = 5 Then
                    'Controles ver reporte
                    ConsultarControlesEstudio(idEstudio)
                    ' This marker sends btnVolver_Click back to the stage five menu, but only when
                    ' lblTipoPlan is empty.
                    lblVolver.Text = "Etapa5"

                End If
            End If
            ' Any TipoPlan value makes btnAceptar_Click use the stage seven monitoring reports and
            ' btnVolver_Click use the stage seven menu.
            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
                lblTipoPlan.Text = tipoPlan
            End If

            ' Missing parameters are stored as "0", not "", so the restore checks below still find
            ' text in these labels.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblVistaReporte.Text = vistaReporte
        End If



        ' Runs on every request. Because Load fires before control events, the click handlers see
        ' these restored values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblVistaReporte.Text <> "" Then
            vistaReporte = lblVistaReporte.Text
        End If
        ' lblTipoPlan is only filled when TipoPlan was given, so on requests without it tipoPlan
        ' stays 0.
        If lblTipoPlan.Text <> "" Then
            tipoPlan = lblTipoPlan.Text
        End If


    End Sub


    ''' <summary>
    ''' Takes the company id from the first row of the loaded study, so the study must exist. The
    ''' value goes through the label text and is converted back to Integer on return.
    ''' </summary>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer

        Dim sge = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds = sge.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = ds.TblEstudio(0).idEmpresa
        Return lblIdEmpresa.Text

    End Function

    ''' <summary>
    ''' Loads the same study a second time to show its name and its company name.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sge = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds = sge.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Text is the category description and value is idEstudioCategoria, which btnAceptar_Click
    ''' later reads from SelectedValue.
    ''' </summary>
    Private Sub LlenarDatosCategorias(ByVal idEstudio As Integer)
        Dim sge = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        Dim etapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)

        Dim ds = sge.ConsultarCategoriasCriticasPorEstudio(idEstudio)
        drpElemento.DataSource = ds
        drpElemento.DataTextField = ds.TblEstudioCategoria.descripcionCategoriaColumn.ColumnName
        drpElemento.DataValueField = ds.TblEstudioCategoria.idEstudioCategoriaColumn.ColumnName
        drpElemento.DataBind()
        WebCambios.adicionaVacioADropDown(drpElemento)
    End Sub

    ''' <summary>
    ''' Same binding pattern as categories, with the scenario description as text and
    ''' idEstudioEscenario as value.
    ''' </summary>
    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)
        Dim sge = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Dim etapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim ds = sge.ConsultarEscenariosPorIdEstudio(idEstudio)

        drpElemento.DataSource = ds
        drpElemento.DataTextField = ds.TblEstudioEscenario.descripcionEscenarioColumn.ColumnName
        drpElemento.DataValueField = ds.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpElemento.DataBind()
        WebCambios.adicionaVacioADropDown(drpElemento)
    End Sub

    ''' <summary>
    ''' Binds the study's areas, with the area name as text and idEstudioArea as value.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEstudio As Integer)
        Dim sge = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Dim etapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim ds = sge.ConsultarAreasPorIdEstudio(idEstudio)

        drpElemento.DataSource = ds
        drpElemento.DataTextField = ds.TblEstudioArea.nombreAreaColumn.ColumnName
        drpElemento.DataValueField = ds.TblEstudioArea.idEstudioAreaColumn.ColumnName
        drpElemento.DataBind()
        WebCambios.adicionaVacioADropDown(drpElemento)

    End Sub

    ''' <summary>
    ''' Fills drpAreas, not drpElemento, with the company's organizational areas. The selected
    ''' idArea is what drpAreas_SelectedIndexChanged uses to look up offices.
    ''' </summary>
    Private Sub LlenarDatosAreaOficinas(ByVal idEmpresa As Integer)

        Dim ace As IConfiguracionEmpresa
        ace = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dst As DsAreaOrganizacional
        dst = ace.ConsultarAreas(idEmpresa)

        drpAreas.DataSource = dst
        drpAreas.DataTextField = dst.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreas.DataValueField = dst.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreas.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreas)

    End Sub

    ''' <summary>
    ''' The value field is idEstudioControl, which either branch of btnAceptar_Click sends to the
    ''' stage five report as IdEstudioControl.
    ''' </summary>
    Protected Sub ConsultarControlesEstudio(ByVal idEstudio As Integer)

        Dim ise As ISistemaGestionRiesgosEtapaCinco
        ise = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        Dim ds As DsAlcanceControles = ise.ConsultarControlesDeEstudioManejoDeEstados(idEstudio, False)

        drpElemento.DataSource = ds
        drpElemento.DataTextField = ds.TblControlAmenazaObjetivo.descripcionControlColumn.ColumnName
        drpElemento.DataValueField = ds.TblControlAmenazaObjetivo.idEstudioControlColumn.ColumnName
        drpElemento.DataBind()
        WebCambios.adicionaVacioADropDown(drpElemento)

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' And is not short-circuited; the handler only stops when both dropdowns have an empty
        ' selection.
        If drpElemento.SelectedValue = "" And drpAreas.SelectedValue = "" Then
            Exit Sub
        End If

        ' With a plan type, views 1 to 3 go to stage seven history reports with TipoMonitoreo set
        ' to PlanDeImplementacion, and view 5 goes to the stage five controls report. View 4 has
        ' no branch here, so nothing happens.
        If lblTipoPlan.Text <> "" Then
            If vistaReporte = 1 Then   'Categorías de riesgo 
                idEstudioCategoria = drpElemento.SelectedValue
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorCategoriasDeRiesgo.aspx?" + "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioCategoria=" & idEstudioCategoria & "&TipoMonitoreo=" & TipoMontoreo.PlanDeImplementacion)
            ElseIf vistaReporte = 2 Then   'Areas 
                idEstudioArea = drpElemento.SelectedValue
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorAreas.aspx?" + "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioArea=" & idEstudioArea & "&TipoMonitoreo=" & TipoMontoreo.PlanDeImplementacion)

            ElseIf vistaReporte = 3 Then   ' Escenarios
                idEstudioEscenario = drpElemento.SelectedValue
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorEscenarios.aspx?" + "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioEscenario=" & idEstudioEscenario & "&TipoMonitoreo=" & TipoMontoreo.PlanDeImplementacion)

            ElseIf vistaReporte = 5 Then
                'controles monitoreo
                idEstudioControl = drpElemento.SelectedValue
                Response.Redirect("../Reportes/Etapa5/ReporteEspecificacionDeControles.aspx?" + "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioControl=" & idEstudioControl)
            End If
        Else
            ' Without a plan type, views other than 5 share one stage two report. The selected id
            ' is sent as IdEstudioRelacionado, and VistaReporte tells which kind of element it is.
            Dim idEstudioRelacionado As Integer

            idEstudioRelacionado = drpElemento.SelectedValue

            If vistaReporte = 5 Then
                Response.Redirect("../Reportes/Etapa5/ReporteEspecificacionDeControles.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString() + "&IdEstudioControl=" + idEstudioRelacionado.ToString)
            Else
                Response.Redirect("../Reportes/Etapa2/ReporteRiesgoInherentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioRelacionado=" & idEstudioRelacionado & "&VistaReporte=" & vistaReporte)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: a plan type wins over the Etapa5 marker, and stage two is the fallback.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblTipoPlan.Text <> "" Then
            Response.Redirect("ReportesManualEtapaSiete.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf lblVolver.Text = "Etapa5" Then
            Response.Redirect("ReportesManualEtapaCinco.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        Else
            Response.Redirect("ReportesManualEtapaDos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If


    End Sub

    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreas.SelectedIndexChanged

        ' Hidden first so a previous area's grid or message does not stay visible when the new
        ' lookup shows nothing.
        lblNoOficina.Visible = False
        gvOficinas.Visible = False

        If drpAreas.SelectedValue = "" Then
            Exit Sub
        End If

        Dim ace As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim idArea As Integer = drpAreas.SelectedValue
        Dim ds As DsOficina
        ds = ace.ConsultarOficinas(idArea)

        ' The whole result is judged by its first row. For example, if an area has two offices and
        ' the first has creadaPorUsuario False, only the no-office label appears, even if the
        ' second office is True.
        If ds.Tables(0).Rows.Count > 0 Then
            If ds.TblOficina(0).creadaPorUsuario = True Then
                gvOficinas.DataSource = ds
                gvOficinas.DataBind()
                gvOficinas.Visible = True
            Else

                lblNoOficina.Visible = True
            End If
        Else
            lblNoOficina.Visible = True
        End If


    End Sub

    Protected Sub chkSeleccionarOficina_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim chkSelected As CheckBox = sender
        ' The checkbox sits inside a grid row, so NamingContainer gives that row, and the office
        ' id is read from the row's lblIdOficina.
        Dim row As GridViewRow = CType(chkSelected.NamingContainer, GridViewRow)
        Dim lblIdOficina As Label = row.FindControl("lblIdOficina")
        ' Unchecking does nothing. The first checked box redirects straight away, so only one
        ' office is ever reported.
        If chkSelected.Checked Then
            Dim idOficina As Integer = lblIdOficina.Text
            Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorOficinas.aspx?" + "IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdOficina=" & idOficina & "&TipoMonitoreo=" & TipoMontoreo.PlanDeImplementacion)
        End If
    End Sub
End Class
