Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports System.Web.UI.WebControls

Partial Class VerEstadisticasAT
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private tipoPlan As Integer

    ''' <summary>
    ''' Hides the error control and restores the ids before any postback event handler runs. This
    ''' lets btnVolver_Click and btnReporte_Click read the fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' On first load, reads the ids from the query string and builds the matrix. On every request,
    ''' copies the label values back into the fields and binds the report.
    ''' </summary>
    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                idEmpresa = ObtenerIdEmpresaPorIdEstudio(idEstudio)
            End If

            If Not IsNothing(Request("IdPlanMejoramientoGeneral")) Then
                idPlanMejoramientoGeneral = Request("IdPlanMejoramientoGeneral")
                ' ObtenerTipoPlan must run before CrearMatriz, because CrearMatriz reads tipoPlan
                ' to choose its column header. CrearMatriz also uses idEmpresa, which is only set
                ' when IdEstudio was supplied.
                ObtenerTipoPlan()
                CrearMatriz(idPlanMejoramientoGeneral)
            End If

            ' Label text keeps its value in view state, so these labels hold the ids for later
            ' postbacks. An id that was never supplied is stored as 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdPlanMejoramientoGeneral.Text = idPlanMejoramientoGeneral
            lblTipoPlan.Text = tipoPlan
        End If

        ' Empty text is skipped so that a field keeps its default rather than failing the
        ' conversion from an empty string.
        If lblIdEmpresa.Text <> "" Then : idEmpresa = lblIdEmpresa.Text : End If
        If lblIdEstudio.Text <> "" Then : idEstudio = lblIdEstudio.Text : End If
        If lblIdPlanMejoramientoGeneral.Text <> "" Then : idPlanMejoramientoGeneral = lblIdPlanMejoramientoGeneral.Text : End If
        If lblTipoPlan.Text <> "" Then : tipoPlan = lblTipoPlan.Text : End If

        GenerarReporte()
        habilitarControles()
    End Sub

    ''' <summary>
    ''' Adds drpReportes to the inherited exclusion list only for profile 6. The list is returned as
    ''' the untyped function result.
    ''' </summary>
    Public Function habilitarControles()
        Dim sesionActual As Sesion
        sesionActual = Session(WebCambios.DATOS_SESION)

        ' Assumes the session holds a Sesion object. With no session data, reading IdPerfil fails.
        If sesionActual.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Loads the study and reads only its first row, filling the company and study labels. It
    ''' returns the company id by converting the label text back to Integer.
    ''' </summary>
    Private Function ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Integer
        Dim sgr As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudioCargado As DsEstudio = sgr.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudioCargado.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dsEstudioCargado.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudioCargado.TblEstudio(0).nombreEstudio

        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' Builds a table with one row per action and one column per recommendation state, plus a total
    ''' row and a percentage row. It binds the table to gvMatriz and then fills each state cell with
    ''' hidden or visible labels.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idPlanMejoramientoGeneral As Integer)
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAccionesTratamientoPorIdPlanMejoramientoGeneral As DsAccionTratamiento
        Dim configuracionSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(Localizadorservicios.ConfiguracionElementoSGR)
        Dim dsEstadosRecomendacion As DsEstadoRecomendacion
        Dim fila As System.Data.DataRow
        Dim filaTotal As DataRow
        Dim filaTotalPorcentaje As DataRow

        ' The state list is read per company, so the matrix columns depend on idEmpresa.
        dsEstadosRecomendacion = configuracionSGR.ConsultarEstadoRecomendacion(idEmpresa)
        dsAccionesTratamientoPorIdPlanMejoramientoGeneral = etapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)

        Dim datatableEstadosAcciones As New DataTable()
        Dim typeNumerica As Type = System.Type.GetType("System.Int32")
        Dim typeString As Type = System.Type.GetType("System.String")
        Dim Id As String = " "
        ' The localized resource strings become the column names, so they must differ from each
        ' other and from the state names. Columns.Add throws on a repeated name.
        Dim idAccionTratamiento As String = GetGlobalResourceObject("Idioma", "lblId")
        Dim descripcionAccionTratamiento As String

        If tipoPlan = 4 Then
            descripcionAccionTratamiento = GetGlobalResourceObject("Idioma", "lblAccionTratamiento")
        Else
            descripcionAccionTratamiento = GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")
        End If

        ' The first column has the name " " and holds each action's state id. It is hidden after
        ' binding and is compared against each state column to place the X.
        datatableEstadosAcciones.Columns.Add(Id, typeNumerica)
        datatableEstadosAcciones.Columns.Add(idAccionTratamiento, typeString)
        datatableEstadosAcciones.Columns.Add(descripcionAccionTratamiento, typeString)

        Dim indice As Integer = 0

        For Each estadorecomendacion As DsEstadoRecomendacion.TblEstadoRecomendacionRow In dsEstadosRecomendacion.TblEstadoRecomendacion
            datatableEstadosAcciones.Columns.Add(estadorecomendacion.EstadoRecomendacion, typeString)
        Next
        For Each accionestratamiento As DsAccionTratamiento.TblAccionTratamientoRow In dsAccionesTratamientoPorIdPlanMejoramientoGeneral.TblAccionTratamiento
            fila = datatableEstadosAcciones.NewRow
            fila(Id) = accionestratamiento.idEstadoAccion
            fila(idAccionTratamiento) = accionestratamiento.idAccionTratamiento
            fila(descripcionAccionTratamiento) = accionestratamiento.descripcionAccion
            datatableEstadosAcciones.Rows.Add(fila)
        Next

        ' The two summary rows use 0 as the state id. They are told apart only by the id text in
        ' the second column: one space for the count row and two spaces for the percentage row.
        filaTotal = datatableEstadosAcciones.NewRow
        filaTotal(Id) = 0
        filaTotal(idAccionTratamiento) = " "
        filaTotal(descripcionAccionTratamiento) = GetGlobalResourceObject("Idioma", "lblTotalAT")
        datatableEstadosAcciones.Rows.Add(filaTotal)

        filaTotalPorcentaje = datatableEstadosAcciones.NewRow
        filaTotalPorcentaje(Id) = 0
        filaTotalPorcentaje(idAccionTratamiento) = "  "
        filaTotalPorcentaje(descripcionAccionTratamiento) = GetGlobalResourceObject("Idioma", "lblTotalPorcentaje")
        datatableEstadosAcciones.Rows.Add(filaTotalPorcentaje)

        ' Because the two summary rows are always added, the grid has rows even for a plan with no
        ' actions, and HeaderRow is available below.
        gvMatriz.DataSource = datatableEstadosAcciones
        gvMatriz.DataBind()

        gvMatriz.HeaderRow.Cells.Item(0).Visible = False
        gvMatriz.HeaderRow.Cells.Item(1).Visible = True
        gvMatriz.HeaderRow.Cells.Item(2).Visible = True
        gvMatriz.HeaderRow.Cells.Item(1).Font.Bold = True
        gvMatriz.HeaderRow.Cells.Item(2).Font.Bold = True

        For Each gvr As GridViewRow In gvMatriz.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                gvr.Cells.Item(0).Visible = False
                gvr.Cells.Item(1).Visible = True
                gvr.Cells.Item(2).Visible = True

                ' For each state column, the cell gets an X label plus hidden count, percentage
                ' and state-id labels. Only the one whose condition holds is shown.
                For indice = 3 To gvr.Cells.Count - 1
                    Dim tc As TableCell = gvr.Cells.Item(indice)
                    Dim labelX As New Label
                    labelX.Text = "X"
                    labelX.Font.Bold = True
                    tc.Controls.Add(labelX)
                    tc.Width = 70
                    tc.Height = 20

                    Dim labelNumero As New Label
                    tc.Controls.Add(labelNumero)
                    labelNumero.Visible = False

                    Dim labelPorcentaje As New Label
                    tc.Controls.Add(labelPorcentaje)
                    labelPorcentaje.Visible = False

                    Dim labelIdEstadoAccion As New Label
                    ' With two states, cells 3 and 4 read state rows 0 and 1.
                    labelIdEstadoAccion.Text = dsEstadosRecomendacion.TblEstadoRecomendacion(indice - 3).idEstadoAccion
                    labelIdEstadoAccion.Visible = False
                    tc.Controls.Add(labelIdEstadoAccion)
                    ' The X appears only where the row's own state id equals the column's state
                    ' id. As a result, each action row shows one X at most.
                    If gvr.Cells.Item(0).Text = labelIdEstadoAccion.Text Then
                        labelX.Visible = True
                    Else
                        labelX.Visible = False
                    End If

                    ' This service call runs once for every state cell in every row, including
                    ' action rows where the result is not shown.
                    Dim numAccionesTratamientoEstado As Integer = etapaCuatro.ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(labelIdEstadoAccion.Text, idPlanMejoramientoGeneral)
                    labelNumero.Text = numAccionesTratamientoEstado
                    ' Shows the count only in the row whose id column is a single space, and only
                    ' for nonzero state ids.
                    If gvr.Cells.Item(0).Text = 0 And gvr.Cells.Item(1).Text = " " And labelIdEstadoAccion.Text <> 0 Then
                        labelNumero.Visible = True
                    End If
                    Dim numAccionesTratamientoTotal As Integer = dsAccionesTratamientoPorIdPlanMejoramientoGeneral.TblAccionTratamiento.Count
                    If gvr.Cells.Item(0).Text = 0 And gvr.Cells.Item(1).Text = "  " And labelIdEstadoAccion.Text <> 0 Then
                        Dim porcentaje As Decimal = 0
                        ' Guards against dividing by zero when the plan has no actions. For
                        ' example, 3 actions in a state out of 12 gives 3/12 = 0.25, shown as 25.
                        If numAccionesTratamientoTotal > 0 Then
                            porcentaje = 100 * Convert.ToDecimal(numAccionesTratamientoEstado / numAccionesTratamientoTotal)
                        End If
                        labelPorcentaje.Text = porcentaje
                        labelPorcentaje.Visible = True
                    End If
                Next
                indice = 3
            End If
        Next
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the tracking page with the study and plan type that were restored from the
        ' labels.
        Response.Redirect("EjecutarSeguimiento.aspx?IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
    End Sub

    ''' <summary>
    ''' Reads the plan's type from the first row of its general plan. The value 4 shows the
    ''' step-four labels; any other value shows the step-seven labels.
    ''' </summary>
    Private Sub ObtenerTipoPlan()
        Dim accionTratamiento As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsPlanGeneral As DsPlanMejoramientoGeneral = accionTratamiento.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
        lblTipoPlan.Text = dsPlanGeneral.TblPlanMejoramientoGeneral(0).tipoPlan
        tipoPlan = lblTipoPlan.Text

        If tipoPlan = 4 Then
            lblRutaCuatro.Visible = True
            lblPasoCuatro.Visible = True
            lblVerEstadisticasAT.Visible = True
        Else
            lblRutaSiete.Visible = True
            lblPasoSiete.Visible = True
            lblVerEstadisticasAM.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Report 1 and report 2 each go to a different page depending on whether tipoPlan is 4. Any
    ''' other selection does nothing. The step-seven branch of report 1 passes TipoPlan instead of
    ''' the plan id.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Dim SelectedReporte As String
        SelectedReporte = drpReportes.SelectedValue

        If SelectedReporte = CStr(1) Then
            If tipoPlan = 4 Then
                Response.Redirect("../Reportes/Etapa4/ReporteSeguimientoAccionesTratamientoPorEstado.aspx?IdEmpresa=" & idEmpresa & _
                                        "&IdEstudio=" & idEstudio & _
                                        "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
            Else
                Response.Redirect("../Reportes/Etapa7/ReporteSeguimientodeAccionesDeMejoramientoPorEstado.aspx?IdEmpresa=" & idEmpresa & _
                   "&IdEstudio=" & idEstudio & _
                   "&TipoPlan=" & tipoPlan)
            End If
        ElseIf SelectedReporte = CStr(2) Then
            If tipoPlan = 4 Then
                Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorEstadoAccionTratamiento.aspx?IdEmpresa=" & idEmpresa & _
                     "&IdEstudio=" & idEstudio & _
                     "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
            Else
                Response.Redirect("../Reportes/Etapa7/ReporteEstadisticasPorEstadoAccionDeMejoramieno.aspx?IdEmpresa=" & idEmpresa & _
                   "&IdEstudio=" & idEstudio & _
                   "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every request, after the fields are restored, so the report viewer's report always
    ''' receives the current plan id.
    ''' </summary>
    Private Sub GenerarReporte()
        Dim report As ReporteGraficaEstadisticasEstadosAT = rvReporteGraficaEstadisiticaEstadoAcciones.Report
        report.IdPlanMejoramientoGeneral = idPlanMejoramientoGeneral
    End Sub
End Class
