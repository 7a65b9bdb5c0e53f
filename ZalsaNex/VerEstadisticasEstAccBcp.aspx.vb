Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.ReportViewer.WebForms
Imports Telerik.Reporting.Processing

Imports System.Security.Cryptography

Imports Com.Alvozo.Reportes

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Public Class VerEstadisticasEstAccBcp
    Inherits BasePage

    ''' <summary>
    ''' Page-wide company and BCP monitoring identifiers, rebuilt on every request from the hidden
    ''' labels in Page_Load, because a new page instance starts with both at zero.
    ''' </summary>
    Dim idEmpresa, idMonitoreoBcp As Integer
    ''' <summary>
    ''' Set when the page was opened with an Anterior parameter; the label's text, not this value,
    ''' decides which monitoring and which back page are used.
    ''' </summary>
    Dim anterior As Integer

#Region "Procedimientos de la Pagina"
    ''' <summary>
    ''' Evento de carga de la pagina
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden at the start of each request.
        ucErroresLN.Visible = False

        ' The matrix and labels are built only on the first request; on postbacks the labels keep
        ' their text and the grid is not rebuilt here.
        If Not IsPostBack Then

            ' Request also looks in the form, cookies and server variables, not only the query
            ' string. Any numeric value, even 0, leaves lblAnterior non-empty, which later selects
            ' the previous monitoring.
            If Not IsNothing(Request("Anterior")) Then
                anterior = CType(Request("Anterior"), Integer)
                lblAnterior.Text = anterior
            End If
            ' lblAnterior must already be set at this point, because
            ' ConsultarMonitoreoPorIdEmpresa reads it to choose between the previous and the
            ' current monitoring.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' The monitoring id comes back through lblIdMonitoreoBcp, so the label and the
                ' field hold the same value after this call.
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                CrearMatriz(idEmpresa, idMonitoreoBcp)

            End If

        End If

        ' Restores the fields from the labels so that postback handlers such as btnVolver_Click
        ' and btnReporte_Click, which run after Page_Load, see the same identifiers as the first
        ' request.
        If lblAnterior.Text <> "" Then
            anterior = lblAnterior.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        ' Runs on every request, after the fields are restored, so the report always receives the
        ' current monitoring id.
        GenerarReporte()
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa.
    ''' </summary>
    ''' <param name="empresaId">Identificador de la empresa.</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim ConfiguracionEmpresaServicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa = ConfiguracionEmpresaServicio.CargarEmpresa(empresaId)
        ' Only the first company row is read; the company name is taken from it.
        lblNombreEmpresa.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consulta el monitoreo de una empresa
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de una empresa</param>
    ''' <returns>identificador de un monitoreo para BCP</returns>
    ''' <remarks></remarks>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim datosMonitoreoBcp As DsMonitoreoBcp
        Dim monitoreoBcpServicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' A non-empty lblAnterior selects the previous BCP monitoring instead of the current one.
        If lblAnterior.Text <> "" Then
            datosMonitoreoBcp = monitoreoBcpServicio.CargarMonitoreoAnteriorDeBcp(idEmpresa)
        Else
            datosMonitoreoBcp = monitoreoBcpServicio.CargarMonitoreoActualDeBcp(idEmpresa)
        End If

        ' Only the first monitoring row is used. When none is returned, the label keeps its
        ' earlier text and that text is returned.
        If (datosMonitoreoBcp.TblMonitoreoBcp.Count > 0) Then
            lblIdMonitoreoBcp.Text = datosMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        ' The function has no declared type, so the label text is converted to Integer by the
        ' caller.
        Return lblIdMonitoreoBcp.Text
    End Function

    ''' <summary>
    ''' Crea una matriz y la carga con datos. A cada celda se le da formato y 
    ''' funcionalidad.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa.</param>
    ''' <param name="idMonitoreoBcp"> Identificador del monitoreo BCP.</param>
    ''' <remarks></remarks>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

        Dim nombreColumnaAccMej As String
        Dim columnaId As String
        Dim nullstring As String

        Dim fila, filaTotalAccion, filaPorcentajes As DataRow

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        Dim servicioConfElemSGR As IConfiguracionElementoSGR

        Dim dsAccionesMejoramientoBCP As DsAccionMejoramientoBcp
        Dim dsEstadosRecomendaciones As DsEstadoRecomendacion

        Dim indexColumna As Integer


        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        servicioConfElemSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        dsEstadosRecomendaciones = servicioConfElemSGR.ConsultarEstadoRecomendacion(idEmpresa)

        dsAccionesMejoramientoBCP = servicioMonitoreoBcp.ConsultarAccionesDeMejoramientoPorEmpresa(idEmpresa, idMonitoreoBcp)

        Dim dt As New Data.DataTable
        Dim columnaIdTypeInt = Type.GetType("System.Int32")
        Dim columnaIdStringType = Type.GetType("System.String")

        nullstring = " "

        columnaId = CType(GetGlobalResourceObject("Idioma", "lblId"), String)
        nombreColumnaAccMej = CType(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento"), String)

        ' The column layout is: 0, named with a single space, holds the action's state id; 1 holds
        ' the action id; 2 holds the description; and from 3 on there is one column per state, in
        ' the order returned by ConsultarEstadoRecomendacion.
        dt.Columns.Add(nullstring, columnaIdTypeInt)
        dt.Columns.Add(columnaId, columnaIdStringType)
        dt.Columns.Add(nombreColumnaAccMej, columnaIdStringType)

        indexColumna = 0
        'Se crean las columnas que van a representar los estados
        'de las recomendaciones
        Dim filaEstado As DsEstadoRecomendacion.TblEstadoRecomendacionRow
        For Each filaEstado In dsEstadosRecomendaciones.TblEstadoRecomendacion
            ' A state name is used as a column name, so two states with the same name would
            ' collide in Columns.Add.
            dt.Columns.Add(filaEstado.EstadoRecomendacion, columnaIdStringType)
        Next

        Dim accionMejoramientoBCP As DsAccionMejoramientoBcp.TblAccionMejoramientoBcpRow
        For Each accionMejoramientoBCP In dsAccionesMejoramientoBCP.TblAccionMejoramientoBcp
            fila = dt.NewRow
            fila(nullstring) = accionMejoramientoBCP.idEstadoAccion
            fila(columnaId) = accionMejoramientoBCP.idAccionMejoramientoBcp
            fila(nombreColumnaAccMej) = accionMejoramientoBCP.descripcionAccion
            dt.Rows.Add(fila)
        Next

        'Se crea la fila que va a contener el número total de recomendaciones 
        filaTotalAccion = dt.NewRow
        filaTotalAccion(nullstring) = 0
        filaTotalAccion(columnaId) = " "
        filaTotalAccion(nombreColumnaAccMej) = GetGlobalResourceObject("Idioma", "lblTotalAT")
        dt.Rows.Add(filaTotalAccion)

        'Se crea la fila que va a contener el porcentaje total de las recomendaciones
        filaPorcentajes = dt.NewRow
        filaPorcentajes(nullstring) = 0
        filaPorcentajes(columnaId) = "  "
        filaPorcentajes(nombreColumnaAccMej) = GetGlobalResourceObject("Idioma", "lblTotalPorcentaje")
        dt.Rows.Add(filaPorcentajes)


        gvMatriz.DataSource = dt
        gvMatriz.DataBind()

        gvMatriz.HeaderRow.Cells(0).Visible = False
        gvMatriz.HeaderRow.Cells(1).Visible = True
        gvMatriz.HeaderRow.Cells(2).Visible = True
        gvMatriz.HeaderRow.Cells(1).Font.Bold = True
        gvMatriz.HeaderRow.Cells(2).Font.Bold = True

        Dim filaGridView As GridViewRow

        For Each filaGridView In gvMatriz.Rows

            If filaGridView.RowType = DataControlRowType.DataRow Then
                
                filaGridView.Cells(0).Visible = False
                filaGridView.Cells(1).Visible = True
                filaGridView.Cells(2).Visible = True

                ' Walks only the state columns. Column 3 maps to state row 0, so with four states
                ' columns 3 to 6 map to rows 0 to 3.
                For indexColumna = 3 To filaGridView.Cells.Count - 1

                    Dim celdaGrid As TableCell
                    celdaGrid = filaGridView.Cells(indexColumna)

                    'Se crea la etiqueta que tiene la X 
                    Dim etqColGrid As New Label
                    etqColGrid.Text = "X"
                    etqColGrid.Font.Bold = True
                    celdaGrid.Controls.Add(etqColGrid)
                    celdaGrid.Width = 70
                    celdaGrid.Height = 20

                    'recomendaciones
                    Dim numero = New Label
                    celdaGrid.Controls.Add(numero)
                    numero.Visible = False
                    Dim Porcentaje = New Label
                    celdaGrid.Controls.Add(Porcentaje)
                    Porcentaje.Visible = False
                    Dim idEstadoRecom As New Label
                    idEstadoRecom.Text = dsEstadosRecomendaciones.TblEstadoRecomendacion(indexColumna - 3).idEstadoAccion
                    idEstadoRecom.Visible = False
                    celdaGrid.Controls.Add(idEstadoRecom)

                    ' Compared as text: an action whose hidden state id is "2" shows its X only
                    ' under the column whose state id is "2".
                    If (filaGridView.Cells(0).Text = idEstadoRecom.Text) Then
                        etqColGrid.Visible = True
                    Else
                        etqColGrid.Visible = False
                    End If

                    'Se consulta el numero de recomendaciones asociados
                    Dim numeroAccionesMejoramiento As Integer = servicioMonitoreoBcp.ConsultarNumeroAccionesMejoramientoPorIdEstadoAccion(idEstadoRecom.Text, idMonitoreoBcp)
                    numero.Text = numeroAccionesMejoramiento
                    ' Matches the totals row by its 0 state id and single-space Id, and skips a
                    ' state whose id is 0.
                    If (filaGridView.Cells(0).Text = 0 And filaGridView.Cells(1).Text = " " _
                        And idEstadoRecom.Text <> 0) Then
                        numero.Visible = True
                    End If
                    ' The total counts only the action rows from the dataset, not the two marker
                    ' rows added to the table.
                    Dim totalAcciones As Integer = dsAccionesMejoramientoBCP.TblAccionMejoramientoBcp.Count
                    If (filaGridView.Cells(0).Text = 0 And filaGridView.Cells(1).Text = "  " _
                        And idEstadoRecom.Text <> 0) Then
                        Dim porcentaje1 As Decimal = 0
                        If totalAcciones > 0 Then
                            ' The integer division gives a Double, which is then scaled to a
                            ' percentage. For example, 3 of 12 actions gives 100 × 0.25 = 25. With
                            ' no actions, the percentage stays 0 instead of dividing by zero.
                            porcentaje1 = 100 * CDec(numeroAccionesMejoramiento / totalAcciones)
                        End If
                        Porcentaje.Text = porcentaje1
                        Porcentaje.Visible = True
                    End If
                Next
                indexColumna = 3
            End If
        Next

    End Sub

    ''' <summary>
    ''' Genera el reporte.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerarReporte()
        Dim reporteGrafica As ReporteGraficaEstadistEstadosAccMejBcp
        ' The viewer's report is expected to be a ReporteGraficaEstadistEstadosAccMejBcp; its
        ' monitoring id is set again on each request from the restored field.
        reporteGrafica = rvReporteGraficaEstadistEstadosAccMejBcp.Report
        reporteGrafica.IdMonitoreoBcp = idMonitoreoBcp

    End Sub

#End Region

#Region "Funcionalidad Página"
    ''' <summary>
    ''' Vuelva a la página de seguimiento para BCP.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' A page opened with Anterior returns to the previous-monitoring actions list; otherwise
        ' it returns to the BCP follow-up page. In both cases it passes the company id restored in
        ' Page_Load.
        If lblAnterior.Text <> "" Then
            Response.Redirect("VerAccionesMejMonitoreoAnterior.aspx?" & "IdEmpresa=" & idEmpresa)

        Else
            Response.Redirect("EjecutarSeguimientoBcp.aspx?" & "IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' Drop-down value "1" opens the by-state follow-up report and "2" opens the per-state
        ' statistics report. Any other value leaves the user on the page.
        Dim seleccionaReporte As String = drpReportes.SelectedValue
        If seleccionaReporte = CStr(1) Then
            Response.Redirect("../Reportes/BCP/ReporteSegAccionesMejBcpPorEstado.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)

        ElseIf seleccionaReporte = CStr(2) Then
            Response.Redirect("../Reportes/BCP/ReporteEstPorEstadoAccionesMejBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
        End If
    End Sub
#End Region

End Class
