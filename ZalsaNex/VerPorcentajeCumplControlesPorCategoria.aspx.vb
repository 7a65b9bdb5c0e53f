' Shows per-category control-compliance percentages for an audit plan, with the findings for a
' selected category. On first load, the company and plan ids come from the query string. The page
' looks up the plan's study, asks the audit service to compute the per-category figures, and then
' binds the results to a grid and a chart report. The ids are copied into labels so that postback
' handlers and the two redirect buttons can recover them after the page fields reset.
Imports System.Web.UI.WebControls
Imports System.Resources
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Public Class VerPorcentajeCumplControlesPorCategoria
    Inherits BasePage

    ''' <summary>
    ''' Page fields are recreated on every request. Page_Load refills them from the query string on
    ''' first load and from the labels on postback, before any event handler runs.
    ''' </summary>
    Dim idEmpresa, idPlanAuditoria, idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request, so only errors raised during the current request are shown.
        ucErroresLN.Visible = False  '''Invisible el control de errores

        If Not IsPostBack Then

            '''Permite obtener valor idEmpresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the query-string value is not numeric.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ' Label text persists across postbacks, which is how the id is restored further
                ' down in Page_Load.
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            '''Permite obtener el valor de idPlanAuditoria
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                ' Order matters below: the study id is needed for the calculation, and the
                ' calculation runs before the query, so the grid binds after the service has
                ' computed values for this plan and study.
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)

                '''Carga el idEstudio
                idEstudio = ObtenerEstudio(idPlanAuditoria)

                '''Calcula Porcentaje de cumplimiento de escenarios por categorias
                CalcularPEyRRPorCategorias(idPlanAuditoria, idEstudio)

                '''Consulta los porcentajes de cumplimiento de escenarios por categorias
                ConsultarPorcentajeCumplimientoControlesPorCategorias(idPlanAuditoria)

            End If

        End If

        ' On postback the first-load block is skipped, so the ids come back from the labels. If no
        ' id was ever given, the label is empty and the field stays 0.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Uses the first company row, so the company must exist for this id.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so the label text comes back as Object and the caller's Integer
    ''' assignment converts it.
    ''' </summary>
    Protected Function ObtenerEstudio(ByVal idPlanAuditoria As Integer)
        Dim AuditoriaSGR As IAuditoriaSGR

        AuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        '''Carga Estudio
        Dim DsEstudioAuditoria As DsEstudioAuditoria = AuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        ' Only the first study row is used. Its id is also kept in lblIdEstudio.
        lblIdEstudio.Text = DsEstudioAuditoria.TblEstudioAuditoria.Item(0).idEstudio
        Return lblIdEstudio.Text
    End Function

    '''' <summary>
    '''' 31/03/2012
    '''' Calcula PE y RR por categorias
    '''' </summary>
    Protected Sub CalcularPEyRRPorCategorias(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
        Dim AuditoriaSGR As IAuditoriaSGR
        AuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        AuditoriaSGR.CalcularPEyRRPorCategoriasParaAuditoriaCumplControles(idPlanAuditoria, idEstudio)

    End Sub

    '''' <summary>
    '''' 31/03/2012
    '''' Consulta escenarios por categorias
    '''' </summary>
    Protected Sub ConsultarPorcentajeCumplimientoControlesPorCategorias(ByVal idPlanAuditoria As Integer)

        Dim AuditoriaSGR As IAuditoriaSGR
        AuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim dsEstudioCategoria As DsEstudioCategoria = AuditoriaSGR.ConsultarPorcentajeCumplimientoControlesPorCategorias(idPlanAuditoria)

        ' An empty result hides the grid and skips the chart report.
        If dsEstudioCategoria.TblEstudioCategoria.Count <> 0 Then
            gvEscenarios.DataSource = dsEstudioCategoria
            gvEscenarios.DataBind()
            gvEscenarios.Visible = True

            generarReporte()
        Else
            gvEscenarios.Visible = False
        End If


    End Sub

    Protected Sub generarReporte()

        ' The viewer's report object takes the two ids as its parameters.
        Dim reporteGraficaCumplControlPorCategoria As ReporteGraficaCumplControlPorCategoria = CType(rvReporteGraficaCumplControlPorCategoria.Report, ReporteGraficaCumplControlPorCategoria)
        reporteGraficaCumplControlPorCategoria.IdEmpresa = idEmpresa
        reporteGraficaCumplControlPorCategoria.IdPlanAuditoria = idPlanAuditoria

        rvReporteGraficaCumplControlPorCategoria.Visible = True
    End Sub

    '''' <history> 
    '''' 31/03/2012 
    '''' Evento Ver Hallazgos: Permite consultar los hallazgos de una categoria 
    '''' </history> 
    Protected Sub gvEscenarios_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvEscenarios.RowCommand
        Dim serviciosAuditoriaSgr As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            ' Commands with any other name are ignored.
            If (e.CommandName = "VER HALLAZGOS") Then
                lblNoHallazgos.Visible = False

                '''' Se Obtiene la fila index
                Dim idEstudio As Integer = e.CommandArgument

                ' The command argument is converted to Integer and passed as the id for the
                ' findings query.
                Dim dsHallazgoCumplimientoControl As DsHallazgoCumplimientoControl = serviciosAuditoriaSgr.ConsultarHallazgosCumplControlesPorCategoria(idEstudio)

                If dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl.Count <> 0 Then
                    gvHallazgos.DataSource = dsHallazgoCumplimientoControl
                    gvHallazgos.DataBind()
                    gvHallazgos.Visible = True
                Else
                    gvHallazgos.Visible = False

                    lblNoHallazgos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoHallzgosPorCategoria"))
                    lblNoHallazgos.Visible = True
                End If

                ' The clicked LinkButton's NamingContainer is its GridViewRow, so FindControl
                ' finds the labels of that row only.
                Dim link As LinkButton = CType(e.CommandSource, LinkButton)
                Dim fila As GridViewRow = link.NamingContainer

                Dim lblIdCategoria As Label
                lblIdCategoria = fila.FindControl("lblIdCategoriaRiesgo")

                Dim lblDescripcionCategoria As Label
                lblDescripcionCategoria = fila.FindControl("lblDescripcionCategoria")

                ' For a row whose labels hold "3" and "Legal", this gives the resource text
                ' followed by ": 3-Legal".
                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ": " & lblIdCategoria.Text & "-" & lblDescripcionCategoria.Text
                lblDatos.Visible = True

                ' Rebinds the summary grid and report using idPlanAuditoria, which Page_Load
                ' restored from its label before this event ran.
                ConsultarPorcentajeCumplimientoControlesPorCategorias(idPlanAuditoria)

            End If

        Catch ex As ExceptionLogicaNegocio
            'Mostrar Errores
            ucErroresLN.Visible = True
            ' Only ExceptionLogicaNegocio is shown in the error control; other exceptions
            ' propagate.
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    '''' <history>
    '''' 31/03/2012
    '''' Redirecciona  a la pagina VerResultadosAuditoriaSGR.aspx
    '''' </history>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Passes on the ids restored in Page_Load; a missing id is sent as 0.
        Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    '''' <history>
    '''' 31/03/2012
    '''' Redirecciona  a la pagina ReporteCumplControlesPorCategoria.aspx
    '''' </history>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Goes up one folder to the report page, carrying the same two ids.
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplControlesPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub


End Class
