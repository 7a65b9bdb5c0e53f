Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Reportes

Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

''' <summary>
''' Shows one company's inherent-risk profile grouped by category, either for all processes or for
''' one process type, as a grid with a chart report beside it. On the first request Page_Load reads
''' IdEmpresa and IdTipoProceso from the query string and copies them into the labels lblIdEmpresa
''' and lblIdTipoProceso. On every later request it reads them back from those labels, because the
''' three fields start at zero again on each request. The field vistaRiesgo is 1 for the general
''' view and 2 for the per-process-type view, and it chooses both the data query and the target URLs
''' used when navigating away. Binding the grid triggers RowDataBound, which sets the header
''' captions and hides the zero counts, and RowCommand turns a click on a count into a redirect to
''' the loss-range detail page.
''' </summary>
Public Class ConsolidadoPerfilDeRiesgoInherentePorCategoria
    Inherits BasePage

    ''' <summary>
    ''' Zero until Page_Load sets it from the query string or from lblIdEmpresa.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    ''' <summary>
    ''' 1 means the general view for all processes; 2 means the view filtered by one process type.
    ''' </summary>
    Dim vistaRiesgo As Integer

    ''' <summary>
    ''' Evento Page_Load del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Creada el 02 de Marzo de 2011</remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The data is queried and bound only on the first request; on postbacks the grid keeps its
        ' rows through view state.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdTipoProceso")) Then

                ' The query value is converted implicitly to Integer, so a value that is not
                ' numeric throws here.
                idTipoProceso = Request("IdTipoProceso")

                vistaRiesgo = 2

                ' Runs before ConsultarPerfilDeRiesgoInherentePorCategoria, which reads
                ' idTipoProceso and vistaRiesgo to choose its query.
                Me.CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If


            If Not IsNothing(Request("IdEmpresa")) Then

                idEmpresa = Request("IdEmpresa")

                CargarNombreEmpresa(idEmpresa)

                Me.ConsultarPerfilDeRiesgoInherentePorCategoria(idEmpresa)

            End If

            ' A missing parameter leaves its field at 0, so the label stores "0" instead of
            ' staying empty. For example, a request with only IdEmpresa=3 stores "3" and "0".
            Me.lblIdEmpresa.Text = idEmpresa
            Me.lblIdTipoProceso.Text = idTipoProceso

        End If

        ' Restores the company id on every request, including postbacks, so the button handlers
        ' and the header binding see the right value.
        If lblIdEmpresa.Text <> "" Then

            idEmpresa = lblIdEmpresa.Text

        End If

        If lblIdTipoProceso.Text <> "" Then

            idTipoProceso = lblIdTipoProceso.Text

            ' "0" is what the first request stores when IdTipoProceso was absent, so it means the
            ' general view. Any other value, such as "5", selects the per-type view and its
            ' breadcrumb labels.
            If lblIdTipoProceso.Text <> "0" Then

                vistaRiesgo = 2

                lblRutaPerfilRITPCategoria.Visible = True
                lblPasoTipoProceso.Visible = True

            Else
                vistaRiesgo = 1

                lblRutaPerfilRICategoria.Visible = True
                lblPasoGeneral.Visible = True

            End If

        Else

            ' Reached only when the label text is empty; it falls back to the general view.
            vistaRiesgo = 1

            lblRutaPerfilRICategoria.Visible = True
            lblPasoGeneral.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Método que retorna el nombre del tipo proceso
    ''' </summary>
    ''' <param name="idTipoProceso"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)

        Dim cnfgTipoProceso As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsTipoProceso As DsTipoMacroproceso = cnfgTipoProceso.CargarTipoMacroproceso(idTipoProceso)

        ' Reads row 0 of the result, so an id that returns no rows throws.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & dsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO

        lblNombreTipoProceso.Visible = True
    End Sub

    ''' <summary>
    ''' Método que retorna el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim cnfgEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = cnfgEmpresa.CargarEmpresa(IdEmpresa)

        ' Like the process-type lookup, this assumes the company query returns at least one row.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Método que carga el Gridview con información del nivel inherente para cada proceso
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ConsultarPerfilDeRiesgoInherentePorCategoria(ByVal idEmpresa As Integer)

        Dim consolidadoRI As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        'Se cargan los datos del perfil de riesgo inherente

        Dim dsPerfilRiesgo As DsRangoPeridaPerfil

        ' Depends on vistaRiesgo having been set by Page_Load before this call.
        If vistaRiesgo = 1 Then
            dsPerfilRiesgo = consolidadoRI.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(idEmpresa)
        Else
            dsPerfilRiesgo = consolidadoRI.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)
        End If

        gvPerfilRiesgoPorCategoria.DataSource = dsPerfilRiesgo
        ' Binding raises RowDataBound for the header row and for each data row.
        gvPerfilRiesgoPorCategoria.DataBind()

        ' Passes the same company and process type to the chart report, so the chart and the grid
        ' show the same data. In the general view idTipoProceso is 0.
        Dim reporteGraficaRiesgoPorSubcategoria As ReporteGraficaPerfilRIPorCategoria = Me.rvReporteGraficaPerfilRIPorCategoria.Report

        reporteGraficaRiesgoPorSubcategoria.IdEmpresa = idEmpresa
        reporteGraficaRiesgoPorSubcategoria.IdTipoProceso = idTipoProceso

    End Sub

    ''' <summary>
    ''' Permite obtener los estudios de pérdida de cada proceso
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvPerfilRiesgoPorProceso_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRiesgoPorCategoria.RowCommand

        'Se toma la fila del botón que fue dado click
        Dim commandArgument As Object = e.CommandArgument
        Dim botonOpcion As LinkButton = CType(e.CommandSource, LinkButton)
        Dim gvRow As GridViewRow = CType(botonOpcion.NamingContainer, GridViewRow)

        Dim lblIdEstudioA As Label
        Dim lblIdEstudioB As Label
        Dim lblIdEstudioC As Label
        Dim lblIdEstudioG As Label

        Dim idEstudio As Integer

        Try

            ' Each command name picks the hidden label in the clicked row that holds the id for
            ' that level: A for muy alto, G for grave, B for alto, C for aceptable. An
            ' unrecognised command leaves idEstudio at 0.
            Select Case e.CommandName
                Case "VERMUYALTO"
                    lblIdEstudioA = CType(gvRow.FindControl("lblIdEstudioA"), Label)
                    idEstudio = lblIdEstudioA.Text
                Case "VERGRAVE"
                    lblIdEstudioG = CType(gvRow.FindControl("lblIdEstudioG"), Label)
                    idEstudio = lblIdEstudioG.Text
                Case "VERALTO"
                    lblIdEstudioB = CType(gvRow.FindControl("lblIdEstudioB"), Label)
                    idEstudio = lblIdEstudioB.Text
                Case "VERACEPTABLE"
                    lblIdEstudioC = CType(gvRow.FindControl("lblIdEstudioC"), Label)
                    idEstudio = lblIdEstudioC.Text

            End Select

            If vistaRiesgo = 1 Then
                ' The label's id is sent as IdCategoria and the command argument as IdNivel. For
                ' example, VERGRAVE with lblIdEstudioG set to "7" in the general view goes to
                ' ...?IdCategoria=7&IdNivel=<argument>.
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdCategoria=" & idEstudio & "&IdNivel=" & commandArgument)
            Else
                ' The per-type view also passes the process type on, so the detail page keeps the
                ' same filter.
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdCategoria=" & idEstudio & "&IdNivel=" & commandArgument & "&IdTipoProceso=" & idTipoProceso)
            End If

        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' Volver
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If vistaRiesgo = 1 Then
            ' claseRiesgo is always 1 on both return URLs; only the presence of IdTipoProceso
            ' differs between the two views.
            Response.Redirect("ConsolidadoRIPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoRIPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    ''' <summary>
    ''' Realiza la redireccion que visualiza el reporte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' IdTipoProceso is always appended, and in the general view its value is 0.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReportePerfilRIPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
    End Sub

    ''' <summary>
    ''' Cambia el nombre de las columnas en el grilla en tiempo de ejecucion.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvPerfilRiesgoPorCategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvPerfilRiesgoPorCategoria.RowDataBound

        ' Each count control in a data row is shown only when its total is greater than zero.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblTotalAmenazasMuyAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasMuyAlto"), Label)
            lblTotalAmenazasMuyAlto.Visible = (e.Row.DataItem("totalAmenazasMuyAlto") > 0)

            Dim lnkVerGrave As LinkButton = CType(e.Row.FindControl("lnkVerGrave"), LinkButton)
            lnkVerGrave.Visible = (e.Row.DataItem("totalAmenazasGrave") > 0)

            Dim lblTotalAmenazasAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasAlto"), Label)
            lblTotalAmenazasAlto.Visible = (e.Row.DataItem("totalAmenazasAlto") > 0)

            Dim lblTotalAmenazasAceptable As Label = CType(e.Row.FindControl("lblTotalAmenazasAceptable"), Label)
            lblTotalAmenazasAceptable.Visible = (e.Row.DataItem("totalAmenazasAceptable") > 0)
        ElseIf e.Row.RowType = DataControlRowType.Header Then

            Dim cnfgRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Dim dsRiesgosInherente As DsRiesgoInherente

            dsRiesgosInherente = cnfgRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)

            ' Header cells 3 to 6 take the descriptions of the first four inherent-risk rows for
            ' the company, in the order they are returned. Fewer than four rows throws here.
            e.Row.Cells(3).Text = CType(dsRiesgosInherente.TblRiesgoInherente.Rows(0)("descripcion"), String)
            e.Row.Cells(4).Text = CType(dsRiesgosInherente.TblRiesgoInherente.Rows(1)("descripcion"), String)
            e.Row.Cells(5).Text = CType(dsRiesgosInherente.TblRiesgoInherente.Rows(2)("descripcion"), String)
            e.Row.Cells(6).Text = CType(dsRiesgosInherente.TblRiesgoInherente.Rows(3)("descripcion"), String)

        End If

    End Sub

End Class
