Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports ZalsaNex.WebCambios
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Reportes

''' <summary>
''' Shows a company's current business-continuity monitoring as a matrix of critical activities
''' against risk categories, with each cell holding that activity's risk exposure in that category.
''' Page_Load keeps the company and monitoring ids in labels, then calls CrearMatriz. CrearMatriz
''' builds a DataTable, binds it to gvMatriz, and then writes values from the monitoring service
''' into the rendered cells. Activity rows get per-category exposure, a row sum, a weighting and a
''' ranking, while three summary rows give per-category totals, weightings and rankings. CrearMatriz
''' ends by passing the ids to two chart reports. The button handlers redirect using the ids
''' restored at load.
''' </summary>
Public Class VerExpoRiesgoActividad
    Inherits BasePage

    ''' <summary>
    ''' Instance fields do not survive between requests, so Page_Load refills both from the hidden
    ''' labels on every request before any click handler reads them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer

    ''' <summary>
    ''' On the first request it reads IdEmpresa from the query string and seeds the labels. On later
    ''' requests it relies on the labels' persisted text.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then

                ' The query value is converted implicitly to Integer, so a non-numeric IdEmpresa
                ' throws here.
                idEmpresa = Request.Item("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' This call must come before CrearMatriz, because CrearMatriz parses
                ' lblIdMonitoreoBcp.Text and it is empty until this call fills it.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                CrearMatriz(idEmpresa)
                ActualizarEstadoVerExpoRiesgoPorActividad(idEmpresa)

            End If
        End If

        ' The matrix is rebuilt on every postback as well, because the text boxes, labels and link
        ' buttons it adds dynamically are not recreated by the GridView from view state.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
            CrearMatriz(idEmpresa)
        End If

        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)
        End If

    End Sub

    ''' <summary>
    ''' Takes the name from the first company row, so a company id with no row throws on the index.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim confServicio As IConfiguracionEmpresa
        confServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = confServicio.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Fills lblIdMonitoreoBcp with the id of the first current-monitoring row for the company and
    ''' returns the label's text, which the caller ignores. With no row, the label keeps its
    ''' previous text, which is empty on a first request.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim _servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreo As DsMonitoreoBcp = _servicio.CargarMonitoreoActualDeBcp(idEmpresa)

        If dsMonitoreo.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreo.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return Me.lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Needs lblIdMonitoreoBcp to hold an integer; CInt on empty text throws. Grid layout for N
    ''' categories: column 0 is the activity id, column 1 is the description, columns 2 to N+1 are
    ''' categories, and N+2, N+3 and N+4 are sum, weighting and ranking. Example with N = 3: eight
    ''' cells, categories in 2 to 4, sum in 5, weighting in 6, ranking in 7.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer)

        idMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)
        Dim _cell As TableCell
        Dim valorDefault As String

        Dim servicioMonitoreo As IMonitoreoBcp
        servicioMonitoreo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' The service's exposure calculation for this company and monitoring runs before any of
        ' the values below are queried.
        servicioMonitoreo.CalcularExposicionARiesgoDeActividadAndCategoria(idEmpresa, idMonitoreoBcp)

        Dim ds As DsActividadCritica
        ds = servicioMonitoreo.ConsultarActividadesSeleccionadasEnMonitoreoActual(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))

        Dim dsCategoria As DsCategoriaBcp
        dsCategoria = servicioMonitoreo.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))

        Dim dt As New DataTable

        Dim t As Type = System.Type.GetType("System.Int32")
        Dim tCat As Type = System.Type.GetType("System.String")

        Dim columnaCategoria, ValorCellActividadRiesgo As String
        ' The first two column names are one space and two spaces. DataTable column names must be
        ' unique, and these render as blank headers.
        valorDefault = " "
        columnaCategoria = "  "
        ValorCellActividadRiesgo = "  "

        dt.Columns.Add(valorDefault, t)
        dt.Columns.Add(columnaCategoria, tCat)

        Dim columnaNumero As Integer = 0
        Dim RowSumatoria, RowPorcenExpoRiesgo, RowRankingExpoRiesgo As DataRow
        Dim txtCelda, txtCelda2 As TextBox
        Dim sumaFilas, ponderacion As Decimal
        Dim valor As String
        Dim _dsActividadMonitoreo As DsActividadMonitoreo
        Dim txtCellActividadIdCategoria As TextBox
        Dim coincidentActividad As Integer
        Dim fila As DataRow
        Dim cellActividadesCategoriasNormales As Integer
        Dim columnaRankingPonde As Integer

        ' Category columns are added in dataset row order. Later lookups at index columnaNumero -
        ' 2 depend on this same order to map a grid column back to its category.
        For Each rowCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoria.TblCategoriaBcp
            dt.Columns.Add(CStr(rowCategoria.idCategoriaRiesgo) + " " + rowCategoria.descripcionCategoria, tCat)
        Next

        Dim AdicionColumnaSumatoriaRiesgo As Integer
        ' Sum column index is N + 2. dt.Columns.Add() with no arguments auto-names the three
        ' trailing columns, and their header text is replaced after binding.
        AdicionColumnaSumatoriaRiesgo = dsCategoria.TblCategoriaBcp.Count + 2

        dt.Columns.Add()
        Dim AdicionColumnaPorcentajeExpoRiesgoActividad As Integer
        AdicionColumnaPorcentajeExpoRiesgoActividad = dsCategoria.TblCategoriaBcp.Count + 3

        dt.Columns.Add()
        Dim AdicionColumnaRankingExpoRiesgo As Integer
        AdicionColumnaRankingExpoRiesgo = dsCategoria.TblCategoriaBcp.Count + 4

        dt.Columns.Add()

        ' One row per selected activity, with the id in column 0 and the description in column 1.
        ' The category and trailing cells are filled after binding.
        For Each rowActividades As DsActividadCritica.TblActividadCriticaRow In ds.TblActividadCritica

            fila = dt.NewRow()
            fila(valorDefault) = rowActividades.idActividadCritica
            fila(columnaCategoria) = rowActividades.descripcionActividad
            dt.Rows.Add(fila)

        Next

        Dim AdicionFilaSumatoriaRiesgo As Integer
        AdicionFilaSumatoriaRiesgo = ds.TblActividadCritica.Count + 2

        ' The three summary rows leave column 0 empty, which is how the cell loop later tells them
        ' apart from activity rows. Their description text comes from the same resource keys that
        ' the loop compares against.
        RowSumatoria = dt.NewRow
        RowSumatoria(columnaCategoria) = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        dt.Rows.Add(RowSumatoria)

        Dim AdicionFilaPorcentajeExpoRiesgoActividad As Integer
        AdicionFilaPorcentajeExpoRiesgoActividad = ds.TblActividadCritica.Count + 3

        RowPorcenExpoRiesgo = dt.NewRow
        RowPorcenExpoRiesgo(columnaCategoria) = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo"))
        dt.Rows.Add(RowPorcenExpoRiesgo)

        Dim AdicionFilaRankingExpoRiesgo As Integer
        AdicionFilaRankingExpoRiesgo = ds.TblActividadCritica.Count + 4

        RowRankingExpoRiesgo = dt.NewRow
        RowRankingExpoRiesgo(columnaCategoria) = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        dt.Rows.Add(RowRankingExpoRiesgo)

        ' Binding happens before any values are written, so every later value goes straight into
        ' the rendered GridViewRow cells rather than into dt.
        gvMatriz.DataSource = dt
        gvMatriz.DataBind()
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True

        gvMatriz.HeaderRow.Cells(AdicionColumnaSumatoriaRiesgo).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        gvMatriz.HeaderRow.Cells(AdicionColumnaSumatoriaRiesgo).Visible = True

        gvMatriz.HeaderRow.Cells(AdicionColumnaPorcentajeExpoRiesgoActividad).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoActividad"))
        gvMatriz.HeaderRow.Cells(AdicionColumnaPorcentajeExpoRiesgoActividad).Visible = True

        gvMatriz.HeaderRow.Cells(AdicionColumnaRankingExpoRiesgo).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        gvMatriz.HeaderRow.Cells(AdicionColumnaRankingExpoRiesgo).Visible = True
        gvMatriz.Width = CInt("650")

        ' Only data rows are processed. For each one, columns 2 to Count - 4 are visited, which
        ' covers exactly the category columns.
        For Each r As GridViewRow In gvMatriz.Rows

            If r.RowType = DataControlRowType.DataRow Then

                Dim btnLink As New LinkButton
                r.Cells(0).Visible = True
                r.Cells(0).Font.Bold = True
                r.Cells(1).Font.Bold = True

                ' Reset per row so sumaFilas accumulates only this activity's category values.
                sumaFilas = 0
                For columnaNumero = 2 To r.Cells.Count - 4

                    ' A bound cell with an empty value renders as "&nbsp;", so this branch handles
                    ' activity rows and the Else branch handles the three summary rows.
                    If r.Cells(0).Text <> "&nbsp;" Then
                        _cell = r.Cells(columnaNumero)

                        txtCelda = New TextBox
                        txtCelda.Width = New Unit(45)
                        txtCelda.Height = New Unit(17)
                        txtCelda.TextMode = TextBoxMode.SingleLine
                        _cell.Controls.Add(txtCelda)

                        r.Cells(1).Controls.Add(btnLink)


                        btnLink.Text = r.Cells(1).Text
                        ' The link opens the per-requirement detail page for this company and the
                        ' activity id shown in column 0.
                        btnLink.PostBackUrl = "VerExpoRiesgoReqActividad.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdActividadCritica=" + r.Cells(0).Text

                        Dim lblIdCategoria As New Label
                        ' Maps the grid column back to the category id using the same order in
                        ' which the columns were created.
                        lblIdCategoria.Text = dsCategoria.TblCategoriaBcp(columnaNumero - 2).idCategoriaBcp
                        lblIdCategoria.Visible = False
                        _cell.Controls.Add(lblIdCategoria)

                        _dsActividadMonitoreo = servicioMonitoreo.ConsultarExpoRiesgoDeActividadPorCategoria(CInt(r.Cells(0).Text), CInt(lblIdCategoria.Text), CInt(Me.lblIdMonitoreoBcp.Text))
                        valor = ""
                        ' Every returned row is added to the sum, while the cell shows only the
                        ' last row's rounded value. With no rows, the cell stays empty and the sum
                        ' is unchanged. Example: values 1.5, 2.25 and 0.75 across three categories
                        ' give sumaFilas 4.5.
                        For Each rowactividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow In _dsActividadMonitoreo.TblActividadMonitoreo
                            valor = Math.Round(rowactividadMonitoreo.valorExpoRiesgo, 2)
                            sumaFilas += Convert.ToDecimal(valor)
                        Next

                        txtCelda.Text = valor
                        txtCelda.ReadOnly = True
                        txtCelda.Font.Size = 10
                        txtCelda2 = New TextBox
                        txtCelda2.Text = Math.Round(sumaFilas, 2)
                        _cell.Text = valor

                        ' True only on the last category column, so the sum is written once per
                        ' row, after all categories have been accumulated.
                        If columnaNumero = r.Cells.Count - 4 Then

                            Dim nuevaFila3 As DataRow = dt.NewRow
                            txtCelda2.Width = New Unit(45)
                            txtCelda2.Height = New Unit(20)
                            txtCelda2.TextMode = TextBoxMode.SingleLine
                            txtCelda2.ReadOnly = True
                            txtCelda2.Font.Size = 10
                            Dim celda As Integer = r.Cells.Count - 3
                            nuevaFila3(celda) = txtCelda2.Text
                            dt.Rows.Add(nuevaFila3)
                            _cell = r.Cells(celda)
                            _cell.Controls.Add(txtCelda2)
                            ValorCellActividadRiesgo = txtCelda2.Text
                            ' The sum column (Count - 3) shows the unrounded running total of this
                            ' activity's category values.
                            _cell.Text = Convert.ToString(sumaFilas)


                        End If

                        ' SEGUNDA COLUMNA
                        If columnaNumero = r.Cells.Count - 4 Then

                            ' The weighting comes from the service per activity and monitoring,
                            ' not from the sums computed on this page.
                            ponderacion = servicioMonitoreo.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(CInt(r.Cells(0).Text), idMonitoreoBcp)

                            Dim nuevaFila9 As DataRow = dt.NewRow
                            txtCelda2.Width = New Unit(45)
                            txtCelda2.Height = New Unit(20)
                            txtCelda2.TextMode = TextBoxMode.SingleLine
                            txtCelda2.ReadOnly = True
                            txtCelda2.Font.Size = 9
                            Dim celda As Integer = r.Cells.Count - 2
                            nuevaFila9(celda) = txtCelda2.Text
                            dt.Rows.Add(nuevaFila9)
                            _cell = r.Cells(celda)
                            _cell.Controls.Add(txtCelda2)
                            ValorCellActividadRiesgo = txtCelda2.Text
                            ' The weighting column (Count - 2) shows the service value followed by
                            ' a percent sign.
                            _cell.Text = Convert.ToString(ponderacion) + "%"


                        End If

                        ' Tercera  COLUMNA
                        If columnaNumero = r.Cells.Count - 4 Then

                            Dim RankingPonderacionExpoRiesgo As Integer
                            ' The ranking column (Count - 1) shows the integer ranking that the
                            ' service returns for this activity.
                            RankingPonderacionExpoRiesgo = servicioMonitoreo.ObtenerRankingExpoRiesgoPorActividadSegunCategorias(CInt(r.Cells(0).Text), idMonitoreoBcp)

                            Dim nuevaFila19 As DataRow = dt.NewRow
                            txtCelda2.Width = New Unit(45)
                            txtCelda2.Height = New Unit(20)
                            txtCelda2.TextMode = TextBoxMode.SingleLine
                            txtCelda2.ReadOnly = True
                            txtCelda2.Font.Size = 10
                            Dim celda As Integer = r.Cells.Count - 1
                            nuevaFila19(celda) = txtCelda2.Text
                            dt.Rows.Add(nuevaFila19)
                            _cell = r.Cells(celda)
                            _cell.Controls.Add(txtCelda2)
                            ValorCellActividadRiesgo = txtCelda2.Text

                            _cell.Text = Convert.ToString(RankingPonderacionExpoRiesgo)

                        End If

                    Else

                        Dim cellExpoRiesgoCategoria As Integer = 4
                        Dim LineaExpoRiesgo As DataRow
                        LineaExpoRiesgo = dt.NewRow
                        txtCellActividadIdCategoria = New TextBox
                        txtCellActividadIdCategoria.Width = New Unit(45)
                        txtCellActividadIdCategoria.Height = New Unit(20)
                        txtCellActividadIdCategoria.TextMode = TextBoxMode.SingleLine
                        txtCellActividadIdCategoria.ReadOnly = True
                        txtCellActividadIdCategoria.Font.Size = 10

                        txtCelda = New TextBox
                        txtCelda.Width = New Unit(45)
                        txtCelda.Height = New Unit(20)
                        txtCelda.TextMode = TextBoxMode.SingleLine
                        txtCelda.ReadOnly = True
                        txtCelda.Font.Size = 10


                        ' Summary rows: each of the three passes below matches the row's
                        ' description against one resource label and fills only that row's
                        ' category cells. The trailing sum, weighting and ranking columns stay
                        ' empty for these rows.
                        cellActividadesCategoriasNormales = 0
                        columnaRankingPonde = 0
                        coincidentActividad = 0

                        For Each d As GridViewRow In Me.gvMatriz.Rows

                            If d.RowType = DataControlRowType.DataRow Then
                                ' The sumatoria row gets, for each category column, the service
                                ' total for that category in this monitoring.
                                If r.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria")) Then

                                    For cellActividadesCategoriasNormales = 2 To r.Cells.Count - 4
                                        ponderacion = 0
                                        Dim cellCategoriaIdExpoRiesgo As Integer
                                        cellCategoriaIdExpoRiesgo = dsCategoria.TblCategoriaBcp(cellActividadesCategoriasNormales - 2).idCategoriaBcp
                                        ponderacion = servicioMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(cellCategoriaIdExpoRiesgo, idMonitoreoBcp)
                                        txtCellActividadIdCategoria.Text = ponderacion
                                        _cell = r.Cells(cellActividadesCategoriasNormales)
                                        _cell.Controls.Add(txtCellActividadIdCategoria)
                                        ValorCellActividadRiesgo = txtCellActividadIdCategoria.Text
                                        _cell.Text = Convert.ToString(ponderacion)
                                    Next
                                End If

                                cellActividadesCategoriasNormales = cellActividadesCategoriasNormales + 2

                            End If
                        Next

                        For Each d As GridViewRow In Me.gvMatriz.Rows

                            If d.RowType = DataControlRowType.DataRow Then

                                ' The percentage row gets each category's weighting from the
                                ' service, shown with a percent sign.
                                If r.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")) Then

                                    For columnaRankingPonde = 2 To r.Cells.Count - 4

                                        txtCellActividadIdCategoria.Font.Size = 9
                                        ponderacion = 0
                                        Dim cellCategoriaIdExpoRiesgo As Integer
                                        cellCategoriaIdExpoRiesgo = dsCategoria.TblCategoriaBcp(columnaRankingPonde - 2).idCategoriaBcp
                                        ponderacion = servicioMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAActividad(cellCategoriaIdExpoRiesgo, idMonitoreoBcp)
                                        txtCellActividadIdCategoria.Text = ponderacion
                                        _cell = r.Cells(columnaRankingPonde)
                                        _cell.Controls.Add(txtCellActividadIdCategoria)
                                        ValorCellActividadRiesgo = txtCellActividadIdCategoria.Text
                                        _cell.Text = Convert.ToString(ponderacion) + "%"

                                    Next
                                End If
                                columnaRankingPonde = columnaRankingPonde + 2
                            End If


                        Next

                        cellActividadesCategoriasNormales = 2
                        For Each d As GridViewRow In Me.gvMatriz.Rows

                            If d.RowType = DataControlRowType.DataRow Then
                                ' The ranking row gets each category's integer ranking from the
                                ' service.
                                If r.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")) Then

                                    For cellActividadesCategoriasNormales = 2 To r.Cells.Count - 4

                                        ponderacion = 0
                                        Dim cellCategoriaExpoRiesgoRanking As Integer
                                        cellCategoriaExpoRiesgoRanking = dsCategoria.TblCategoriaBcp(cellActividadesCategoriasNormales - 2).idCategoriaBcp
                                        Dim ranking As Integer
                                        ranking = servicioMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAActividad(cellCategoriaExpoRiesgoRanking, idMonitoreoBcp)
                                        txtCellActividadIdCategoria.Text = ranking
                                        _cell = r.Cells(cellActividadesCategoriasNormales)
                                        _cell.Controls.Add(txtCellActividadIdCategoria)
                                        ValorCellActividadRiesgo = txtCellActividadIdCategoria.Text
                                        _cell.Text = Convert.ToString(ranking)

                                    Next
                                End If

                                cellActividadesCategoriasNormales = cellActividadesCategoriasNormales + 2

                            End If

                        Next
                        cellExpoRiesgoCategoria += 1

                    End If

                Next

                columnaNumero = 2

            End If

        Next

        ' Both charts are refreshed after the grid, using the monitoring id held in the label.
        GenerarGraficaExposicionRiesgoPorCategoria(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))
        GenerarGraficaExposicionRiesgoPorActividad(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))

    End Sub

    ''' <summary>
    ''' Passes the company and the label's monitoring id to the report object behind the category
    ''' chart viewer.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

        Dim Reporte As ReporteGraficaFactorExpoDeCategoriasPorActividad = rvReporteGraficaFactorExpoDeCategoriasPorActividad.Report
        Reporte.IdEmpresa = idEmpresa
        Reporte.IdMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)

    End Sub

    ''' <summary>
    ''' Passes the company and the label's monitoring id to the report object behind the activity
    ''' chart viewer.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorActividad(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)

        Dim Reporte As ReporteGraficaFactorExpoDeActividadesPorCategoria = rvReporteGraficaFactorExpoDeActividadesPorCategoria.Report
        Reporte.IdEmpresa = idEmpresa
        Reporte.IdMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)

    End Sub

    ''' <summary>
    ''' Marks the "view exposure by activity" step in the company's monitoring state. Page_Load
    ''' calls it only on the first request.
    ''' </summary>
    Protected Sub ActualizarEstadoVerExpoRiesgoPorActividad(ByVal idEmpresa As Integer)
        Dim _servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' Actualiza el estado del Monitoreo BCP para el paso ver expo riesgo por actividad
        Dim datosSesion As Sesion = Session(DATOS_SESION)
        ' Sessions whose profile id is 6 view the page without changing the step state. The
        ' session entry must exist, or IdPerfil is read from Nothing.
        If datosSesion.IdPerfil <> 6 Then
            _servicio.ActualizarEstadoPasoVerExpoRiesgoPorActividad(idEmpresa)
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' idEmpresa is set here because Page_Load restores it from the label before postback event
        ' handlers run.
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoPorActividad.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdMonitoreoBcp=" + lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the general exposure page for the same company.
        Response.Redirect("VerExposicionARiesgo.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

End Class
