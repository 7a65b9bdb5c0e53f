' Shows, for one company and audit plan, a grid that puts each improvement action against the
' recommendation states, with a chart report next to it. Page_Load reads the company and plan ids
' from the query string on the first request and keeps them in labels so that postbacks can
' restore them. On the first request it also fills in the company name and builds the grid through
' CrearMatriz. On every request it passes the plan id to the report through GenerarReporte. The
' two buttons redirect to other pages and carry both ids along in the query string.
Imports Telerik
Imports Telerik.ReportViewer.WebForms
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Public Class VerEstadisticasEstadoAccionesCumplNormas
    Inherits BasePage

    ''' <summary>
    ''' Page fields start at zero on each request, so Page_Load reloads them from the labels before
    ''' anything else reads them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer

    ''' <summary>
    ''' Inicializar la página
    ''' </summary>
    ''' <param name="sender">objeto que invocó el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request reads the query string and builds the grid. Postbacks get the ids
        ' back from the label text that the first request stored.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                Me.lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria
                CrearMatriz(idEmpresa, idPlanAuditoria)
            End If

        End If

        ' Runs on every request, first load included, so the two button handlers and
        ' GenerarReporte always see the stored ids. An empty label leaves the id at zero.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

        GenerarReporte()
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa dado su identificador
    ''' </summary>
    ''' <param name="identificadorEmpresa">Identificador de la empresa.</param>
    Private Sub CargarNombreEmpresa(ByVal identificadorEmpresa As Integer)

        Dim configuracionEmpresaServicio As IConfiguracionEmpresa
        configuracionEmpresaServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = configuracionEmpresaServicio.CargarEmpresa(identificadorEmpresa)

        ' Takes the first company row and assumes CargarEmpresa returned at least one.
        Me.lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Crear la matriz de estados de las acciones de mejora
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)

        Dim auditoriaSGRServicio As IAuditoriaSGR
        auditoriaSGRServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim configuracionElementosSGR As IConfiguracionElementoSGR
        configuracionElementosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim celda As Web.UI.WebControls.TableCell

        Dim dsEstadosRecomendaciones As DsEstadoRecomendacion
        ' The order of these state rows sets the order of the state columns, which begin at grid
        ' cell 3. Later code maps cell i back to state row i - 3.
        dsEstadosRecomendaciones = configuracionElementosSGR.ConsultarEstadoRecomendacion(idEmpresa)

        Dim dsAccionesMejoramiento As DsAccionMejoramientoCapitulo
        dsAccionesMejoramiento = auditoriaSGRServicio.ConsultarAccionesDeMejoramientoPorEmpresaParaCumplNormas(idEmpresa)

        Dim idAccionMejoramiento As String

        Dim table As New DataTable
        Dim Id As String
        Dim accionMejoramiento As String
        Dim fila As DataRow
        Dim filaTotales As DataRow
        Dim filaPorcentaje As DataRow
        Dim typeInt As Type = System.Type.GetType("System.Int32")
        Dim typeString As Type = System.Type.GetType("System.String")
        Dim i As Integer

        ' Column 0 is named with a single space and holds each action's state id. Column 0 is
        ' hidden later, and its value is used to decide where the "X" goes.
        Id = " "
        idAccionMejoramiento = Me.GetGlobalResourceObject("Idioma", "lblId")
        accionMejoramiento = Me.GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")


        table.Columns.Add(Id, typeInt)
        table.Columns.Add(idAccionMejoramiento, typeString)
        table.Columns.Add(accionMejoramiento, typeString)
        i = 0

        For Each r As DsEstadoRecomendacion.TblEstadoRecomendacionRow In dsEstadosRecomendaciones.TblEstadoRecomendacion
            table.Columns.Add(r.EstadoRecomendacion, typeString)
        Next

        ' Adds one grid row per improvement action, followed by two summary rows. Both summary
        ' rows have state id 0. The totals row has one space in column 1 and the percentage row
        ' has two spaces, which is how the cell loop tells them apart.
        For Each r As DsAccionMejoramientoCapitulo.TblAccionMejoramientoCapituloRow In dsAccionesMejoramiento.TblAccionMejoramientoCapitulo
            fila = table.NewRow
            fila(Id) = r.idEstadoAccion
            fila(idAccionMejoramiento) = r.idAccionMejoramientoAuditoria
            fila(accionMejoramiento) = r.descripcionAccion
            table.Rows.Add(fila)
        Next

        filaTotales = table.NewRow
        filaTotales(Id) = 0
        filaTotales(idAccionMejoramiento) = " "
        filaTotales(accionMejoramiento) = Me.GetGlobalResourceObject("Idioma", "lblTotalAT")
        table.Rows.Add(filaTotales)

        filaPorcentaje = table.NewRow
        filaPorcentaje(Id) = 0
        filaPorcentaje(idAccionMejoramiento) = "  "
        filaPorcentaje(accionMejoramiento) = Me.GetGlobalResourceObject("Idioma", "lblTotalPorcentaje")
        table.Rows.Add(filaPorcentaje)

        Me.gvMatriz.DataSource = table
        Me.gvMatriz.DataBind()

        Me.gvMatriz.HeaderRow.Cells(0).Visible = False
        Me.gvMatriz.HeaderRow.Cells(1).Visible = True
        Me.gvMatriz.HeaderRow.Cells(2).Visible = True
        Me.gvMatriz.HeaderRow.Cells(1).Font.Bold = True
        Me.gvMatriz.HeaderRow.Cells(2).Font.Bold = True

        For Each fRow As GridViewRow In Me.gvMatriz.Rows
            If fRow.RowType = DataControlRowType.DataRow Then
                ' Hides the state id cell. Columns 1 and 2 hold the action id and the description.
                fRow.Cells(0).Visible = False
                fRow.Cells(1).Visible = True
                fRow.Cells(2).Visible = True
                ' Each state cell gets four labels: a bold "X", a hidden count, a hidden
                ' percentage, and a hidden label with the column's state id.
                For i = 3 To fRow.Cells.Count - 1
                    celda = fRow.Cells(i)
                    Dim lX As New Label
                    lX.Text = "X"
                    lX.Font.Bold = True
                    celda.Controls.Add(lX)
                    celda.Width = 70
                    celda.Height = 20

                    Dim lRespuesta As New Label
                    celda.Controls.Add(lRespuesta)
                    lRespuesta.Visible = False

                    Dim lsumaPorcentaje As New Label
                    celda.Controls.Add(lsumaPorcentaje)
                    lsumaPorcentaje.Visible = False

                    Dim lNombreEstadoAccion As New Label
                    lNombreEstadoAccion.Text = dsEstadosRecomendaciones.TblEstadoRecomendacion(i - 3).idEstadoAccion
                    lNombreEstadoAccion.Visible = False
                    celda.Controls.Add(lNombreEstadoAccion)

                    ' The "X" is visible only in the column whose state id equals the row's state
                    ' id, so each action row marks its current state.
                    If fRow.Cells(0).Text = lNombreEstadoAccion.Text Then
                        lX.Visible = True
                    Else
                        lX.Visible = False
                    End If

                    Dim numeroAccionesMejoramientoPorIdEstadoAccion As Integer
                    ' The count for a state and plan is fetched once for every state cell of every
                    ' row, including rows where it stays hidden. A grid with 10 rows and 4 states
                    ' makes 40 calls.
                    numeroAccionesMejoramientoPorIdEstadoAccion = auditoriaSGRServicio.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccionParaCumplNormas(lNombreEstadoAccion.Text, idPlanAuditoria)

                    lRespuesta.Text = numeroAccionesMejoramientoPorIdEstadoAccion

                    ' The count is shown only on the totals row (state id 0, one space in column
                    ' 1). It is not shown in a column whose state id is 0.
                    If fRow.Cells(0).Text = 0 And fRow.Cells(1).Text = " " And Not lNombreEstadoAccion.Text = 0 Then
                        lRespuesta.Visible = True
                    End If

                    Dim totalFilasAccionesMejoramiento As Integer

                    totalFilasAccionesMejoramiento = dsAccionesMejoramiento.TblAccionMejoramientoCapitulo.Count
                    ' The percentage row (two spaces in column 1) shows that state's share of the
                    ' actions listed for the company. For example, 3 actions in a state out of 12
                    ' listed actions gives 100 * 3 / 12 = 25. With no listed actions the result is
                    ' 0, which avoids a division by zero.
                    If fRow.Cells(0).Text = 0 And fRow.Cells(1).Text = "  " And Not lNombreEstadoAccion.Text = 0 Then
                        Dim porcentaje As Decimal
                        porcentaje = If(totalFilasAccionesMejoramiento = 0, 0D, 100 * CDec(numeroAccionesMejoramientoPorIdEstadoAccion / totalFilasAccionesMejoramiento))
                        lsumaPorcentaje.Text = porcentaje
                        lsumaPorcentaje.Visible = True
                    End If

                Next
                ' The next row's For loop assigns i again from 3.
                i = 3
            End If
        Next
    End Sub 'CrearMatriz

    ''' <summary>
    ''' Generar el reporte
    ''' </summary>
    Private Sub GenerarReporte()

        ' Casts the report held by the viewer to the chart report type and gives it the plan id.
        ' Page_Load calls this on every request, so the id is set again after each postback.
        Dim repGraficaEstadistEstadoAccMej As ReporteGraficaEstadistEstadoAccMejCumplNormas = Me.rvReporteGraficaEstadistEstadoAccMejCumplNormas.Report
        repGraficaEstadistEstadoAccMej.IdPlanAuditoria = idPlanAuditoria

    End Sub 'GenerarReporte

    ''' <summary>
    ''' Retornar el SeguimientoAcciosMejora
    ''' </summary>
    ''' <param name="sender">objeto que invocó el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes back to the follow-up page with the ids that Page_Load restored from the labels.
        Response.Redirect("EjecutarSeguimientoAccionesMejCumplNormas.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
    End Sub

    ''' <summary>
    ''' Seleccionar el reporte a visulaizar
    ''' </summary>
    ''' <param name="sender">objeto que invocó el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim opcion As String
        ' The selected value is a string, and Select Case converts it to compare with 1 and 2. Any
        ' other value leaves the user on this page.
        opcion = drpReportes.SelectedValue()

        Select Case opcion
            Case 1
                Response.Redirect("../Reportes/BCP/ReporteSegAccionesMejBcpPorEstado.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
            Case 2
                Response.Redirect("../Reportes/BCP/ReporteEstPorEstadoAccionesMejBcp.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
        End Select

    End Sub

End Class
