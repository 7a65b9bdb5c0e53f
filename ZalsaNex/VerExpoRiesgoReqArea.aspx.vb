' Shows, for one company's current BCP monitoring and one organizational area, a grid of
' requirements against the selected risk categories. Each requirement row shows the exposure per
' category, a line sum, a percentage and a ranking, and three summary rows give per-category
' totals, percentages and rankings. On first load Page_Load takes the company and area ids from
' the request, gets the current monitoring id from the monitoring service and keeps all three ids
' in labels, which refill the page fields on every request. CrearMatriz asks the service to
' compute exposures, binds a DataTable as the grid's skeleton, then fills the rendered cells
' through further service queries and passes the ids to the embedded chart report. The buttons
' redirect using the ids that Page_Load has already restored.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.BCP

Public Class VerExpoRiesgoReqArea
    Inherits BasePage
    ''' <summary>
    ''' Page fields start at zero on every request; Page_Load refills them from the id labels, which
    ''' keep their text across postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idArea As Integer
    ''' <summary>
    ''' Order matters: the monitoring id must be in lblIdMonitoreoBcp before CrearMatriz runs,
    ''' because CrearMatriz converts that label's text to an integer. If IdArea is given without
    ''' IdEmpresa, the label stays empty and that conversion throws.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Get the parameters from the query string
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Implicit conversion to Integer, so a non-numeric IdEmpresa throws here; the
                ' value is copied to lblIdEmpresa so later postbacks can recover it.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' Stores the current monitoring id in lblIdMonitoreoBcp, and leaves the label
                ' unchanged when the company has no current monitoring.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdArea")) Then
                idArea = Request("IdArea")
                lblIdArea.Text = idArea
                ' First build of the matrix; the block below builds it again on this same request,
                ' because lblIdArea is now filled.
                CrearMatriz(idEmpresa, idArea)
                cargarNombreArea(idArea)
            End If

        End If
        ' Runs on every request, postbacks included: fields are restored from the labels, and the
        ' matrix, whose text boxes are added dynamically, is rebuilt so those controls exist again
        ' after a postback.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
            CrearMatriz(idEmpresa, idArea)
        End If


    End Sub
    ''' <summary>
    ''' Assumes CargarEmpresa returns at least one row; an empty tblEmpresa throws on the index 0
    ''' access.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Se cargan los datos de la empresa en las etiquetas del formulario
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' The label reads as the localized lblArea resource, then ": ", then the name of the first
    ''' returned area row, which must exist.
    ''' </summary>
    Protected Sub cargarNombreArea(ByVal idArea As Integer)

        Dim servicioEmpresa As IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsAreaOrganizacional
        ' Se carga el nombre del área  "Area : "
        ds = servicioEmpresa.CargarAreaOrganizacional(idArea)
        lblDatosArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblArea")) & ": " & _
        ds.TblAreaOrganizacional(0).nombreArea
    End Sub
    ''' <summary>
    ''' Returns the label text rather than the dataset value, so with no current monitoring row it
    ''' returns whatever the label already held (empty on a first load).
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            'Insertamos los datos en el label
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp

        End If
        Return lblIdMonitoreoBcp.Text
    End Function
    ''' <summary>
    ''' Builds the matrix in three stages: a service-side calculation, a DataTable skeleton bound to
    ''' gvMatriz, and a cell-by-cell fill of the rendered rows. For N categories the columns are 0
    ''' id, 1 description, 2..N+1 categories, N+2 sum, N+3 percentage and N+4 ranking; for example,
    ''' N=3 gives 8 columns with j=5, k=6 and l=7.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer, ByVal idArea As Integer)
        ' Implicit String to Integer conversion; an empty label throws here, so a monitoring id
        ' must already be stored.
        idMonitoreoBcp = lblIdMonitoreoBcp.Text
        Dim servicioMonitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' Runs the exposure calculation for this company, monitoring and area before any query
        ' below reads exposure values.
        servicioMonitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorArea(idEmpresa, idMonitoreoBcp, idArea)
        Dim dsRequerimientoBcp As DsRequerimientoBcp
        Dim dsCategoriaBcp As DsCategoriaBcp
        dsRequerimientoBcp = servicioMonitoreoBcp.ConsultarRequerimientosAsociadosAArea(lblIdMonitoreoBcp.Text, idArea)
        ' The order of these category rows fixes both the category columns added below and the
        ' idx-2 / i-2 lookups in the fill loop, so both rely on the same order.
        dsCategoriaBcp = servicioMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, lblIdMonitoreoBcp.Text)
        'Declaracion de variables para llenar la tabla que se mostrara en pantalla
        Dim row As DataRow
        Dim rowSumatoria As DataRow
        Dim rowPorcentaje As DataRow
        Dim rowRanking As DataRow
        Dim TotalLinea1 As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim ponderador As String
        'Declaramos el dataTable que se ocupará para llenar los datos
        Dim dt As New DataTable
        'Se establece el tipo a entero                                                           
        Dim type As System.Type = System.Type.GetType("System.Int32")
        'Se establece el tipo a String                                                           
        Dim type2 As System.Type = System.Type.GetType("System.String")

        'Se declara una variable llamada uno del tipo string y se le asigna un espacio 
        Dim uno As String = " "
        'Se declara una variable llamada dos del tipo string y se le asigna un doble espacio 
        Dim dos As String = "  "
        ponderador = "  "

        'Se agrega la primera columna a la tabla, la columna de número 
        dt.Columns.Add(uno, type)
        'Se agrega la segunda columna a la tabla, la de las descripciones
        dt.Columns.Add(dos, type2)
        TotalLinea1 = 0
        'por cada categoria se comienzan a adicionar las columnas
        For Each dr As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoriaBcp.TblCategoriaBcp

            ' Column names join idCategoriaRiesgo and the description; two identical names would
            ' throw, since DataTable column names must be unique. The single- and double-space
            ' names of the first two columns keep their headers visually blank.
            dt.Columns.Add(dr.idCategoriaRiesgo & " " & dr.descripcionCategoria, type2)
        Next
        'Se agrega la columna de sumatoria
        j = dsCategoriaBcp.TblCategoriaBcp.Count + 2
        ' These three columns get DataTable default names; their headers are replaced after
        ' binding through indices j, k and l.
        dt.Columns.Add()

        'Se crea la columna de porciento de exposicion al riesgo
        k = dsCategoriaBcp.TblCategoriaBcp.Count + 3
        dt.Columns.Add()

        'Se agrega la columna de ranking de expo al riesgo de las areas 
        l = dsCategoriaBcp.TblCategoriaBcp.Count + 4
        dt.Columns.Add()
        ' One row per requirement, holding only id and description; every other cell is filled
        ' after binding. Descriptions longer than 45 characters keep the first 45 plus "...", so a
        ' 60-character text shows 45 characters and the ellipsis.
        For Each dr As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientoBcp.TblRequerimientoBcp
            row = dt.NewRow
            row.Item(uno) = (dr.idRequerimientoBcp)
            'Para presentar las descripciones se formatea para presentar solo 45 caracteres
            If dr.descripcionRequerimiento.Length > 45 Then
                row.Item(dos) = (dr.descripcionRequerimiento.Remove(45) & "...")
            Else
                row.Item(dos) = dr.descripcionRequerimiento
            End If
            dt.Rows.Add(row)
        Next
        'Se agrega el renglon con la sumatoria

        i = dsRequerimientoBcp.TblRequerimientoBcp.Count + 2
        ' The three summary rows leave the id column null, which renders as "&nbsp;" in cell 0;
        ' their localized descriptions are what the fill loop later compares to tell the rows
        ' apart.
        rowSumatoria = dt.NewRow()
        rowSumatoria.Item(dos) = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        dt.Rows.Add(rowSumatoria)

        'Renglon de porciento de expo al riesgo
        i = dsRequerimientoBcp.TblRequerimientoBcp.Count + 3
        rowPorcentaje = dt.NewRow()
        rowPorcentaje.Item(dos) = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo"))
        dt.Rows.Add(rowPorcentaje)

        'Renglon de ranking 
        i = dsRequerimientoBcp.TblRequerimientoBcp.Count + 4
        rowRanking = dt.NewRow()
        rowRanking.Item(dos) = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        dt.Rows.Add(rowRanking)

        ' The header and cell indexing below assumes the grid generates exactly one cell per
        ' DataTable column, in the same order.
        gvMatriz.DataSource = dt
        gvMatriz.DataBind()
        ' Se definen los elementos del encabezado
        'Orden,Area,Sumatoria,%de Expo al riesgo,Ranking
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        ' Overwrites the default names of the three trailing columns with localized headers.
        gvMatriz.HeaderRow.Cells(j).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        gvMatriz.HeaderRow.Cells(j).Visible = True
        gvMatriz.HeaderRow.Cells(k).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoReq"))
        gvMatriz.HeaderRow.Cells(k).Visible = True
        gvMatriz.HeaderRow.Cells(l).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        gvMatriz.HeaderRow.Cells(l).Visible = True

        ' **************************************************************************************
        ' Se llenan los valores para el gridview 
        gvMatriz.Width = "800"
        ' Fill pass over the rendered rows. For each data row, i runs over the category columns 2
        ' to Cells.Count-4 (2 to 4 with three categories), and the row takes the requirement
        ' branch or the summary branch depending on whether cell 0 shows an id.
        For Each gr As GridViewRow In gvMatriz.Rows
            If gr.RowType = DataControlRowType.DataRow Then
                'Se convierte en negritas toda la primer columna ya que se muestra el numero de renglon, 
                '(la No.)
                gr.Cells(0).Visible = True
                gr.Cells(0).Font.Bold = True
                gr.Cells(1).Font.Bold = True
                gr.Cells(1).Width = 300

                ' Reset for each row; adds up this requirement's rounded exposures across all its
                ' category cells.
                Dim sumatoriaLinea As Decimal
                sumatoriaLinea = 0
                For i = 2 To gr.Cells.Count - 4
                    'Si no es la ultima fila, que corresponde a los cálculos de
                    'Sumatoria, porcentaje de Expo al riesgo y ranking....
                    If gr.Cells(0).Text <> "&nbsp;" Then

                        ' Each category cell gets a read-only text box and a hidden label holding
                        ' the category id, taken from dsCategoriaBcp at i-2 because category
                        ' columns start at index 2.
                        Dim objCelda02 As TableCell = gr.Cells(i)
                        Dim de2 As TextBox
                        Dim de02 As TextBox
                        de2 = New TextBox
                        de2.Width() = 45
                        de2.Height() = 17
                        de2.TextMode = TextBoxMode.SingleLine
                        objCelda02.Controls.Add(de2)
                        Dim lbl3 As Label
                        lbl3 = New Label
                        lbl3.Text = dsCategoriaBcp.TblCategoriaBcp(i - 2).idCategoriaBcp
                        lbl3.Visible = False

                        objCelda02.Controls.Add(lbl3)
                        Dim dsArea As DsAreaMonitoreoBcp
                        ' The requirement id comes from cell 0's rendered text and the monitoring
                        ' id from the label, both converted implicitly.
                        dsArea = servicioMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorArea(gr.Cells(0).Text, lbl3.Text, lblIdMonitoreoBcp.Text, idArea)
                        Dim ExpoRiesgo As String
                        ExpoRiesgo = ""
                        ' Each value is rounded to 2 decimals before summing, so 1.236 and 2.004
                        ' add up as 1.24 + 2.00 = 3.24. With several rows the cell shows the last
                        ' value while the sum includes all of them; with none the cell stays empty
                        ' and adds nothing.
                        For Each dr3 As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsArea.TblAreaMonitoreoBcp
                            ExpoRiesgo = Math.Round(dr3.valorExpoRiesgo, 2)
                            sumatoriaLinea = sumatoriaLinea + Convert.ToDecimal(ExpoRiesgo)
                        Next
                        de2.Text = ExpoRiesgo
                        de2.ReadOnly = True
                        de2.Font.Size = 10
                        de02 = New TextBox
                        de02.Text = Math.Round(sumatoriaLinea, 2)
                        objCelda02.Text = ExpoRiesgo

                        ' Only at the last category column, when the line sum is complete, are the
                        ' three trailing cells of the row written.
                        If i = gr.Cells.Count - 4 Then
                            Dim dr20 As DataRow
                            dr20 = dt.NewRow
                            de02.Width() = 45
                            de02.Height() = 20
                            de02.TextMode = TextBoxMode.SingleLine
                            de02.ReadOnly = True
                            de02.Font.Size = 10
                            dr20.Item(gr.Cells.Count - 3) = de02.Text
                            dt.Rows.Add(dr20)

                            Dim objCelda01 As TableCell = gr.Cells(gr.Cells.Count - 3)
                            objCelda01.Controls.Add(de02)
                            ponderador = de02.Text
                            objCelda01.Text = Convert.ToString(sumatoriaLinea)
                        End If

                        'Se agrega la columna de porcentaje de expo al riesgo

                        If i = gr.Cells.Count - 4 Then

                            ' The requirement's percentage within the area comes whole from the
                            ' service; the page only appends "%".
                            Dim PonderadorReq As Decimal
                            'Se saca la ponderacion del req. asociado a area
                            PonderadorReq = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoAreaSegunCategorias(gr.Cells(0).Text, idMonitoreoBcp, idArea)
                            Dim dr21 As DataRow
                            dr21 = dt.NewRow
                            de02.Width() = 45
                            de02.Height() = 20
                            de02.TextMode = TextBoxMode.SingleLine
                            de02.ReadOnly = True
                            de02.Font.Size = 9
                            dr21.Item(gr.Cells.Count - 2) = de02.Text
                            dt.Rows.Add(dr21)
                            Dim objCelda001 As TableCell = gr.Cells(gr.Cells.Count - 2)
                            objCelda001.Controls.Add(de02)
                            ponderador = de02.Text
                            objCelda001.Text = Convert.ToString(PonderadorReq) & "%"

                        End If

                        'Se agrega la columna de Ranking de expo al riesgo de los reqs. asociados a areas 
                        If i = gr.Cells.Count - 4 Then
                            ' The requirement's ranking is also computed by the service and shown
                            ' as a plain integer.
                            Dim ranking As Integer

                            ranking = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoAreaSegunCategorias(gr.Cells(0).Text, idMonitoreoBcp, idArea)
                            Dim dr22 As DataRow
                            dr22 = dt.NewRow
                            de02.Width() = 45
                            de02.Height() = 20
                            de02.TextMode = TextBoxMode.SingleLine
                            de02.ReadOnly = True
                            de02.Font.Size = 10
                            dr22.Item(gr.Cells.Count - 1) = de02.Text
                            dt.Rows.Add(dr22)
                            Dim objCelda002 As TableCell = gr.Cells(gr.Cells.Count - 1)
                            objCelda002.Controls.Add(de02)
                            ponderador = de02.Text
                            objCelda002.Text = Convert.ToString(ranking)
                        End If
                    Else
                        'Para el ultimo renglon

                        Dim p As Integer
                        ' Summary-row branch, reached when cell 0 has no id. The description cell
                        ' is compared with the same resource strings used when the rows were
                        ' created, so a match needs the rendered text to equal the resource text
                        ' exactly.
                        p = 4
                        Dim riesgoTotalPorCategoria As Decimal
                        Dim ponderadorPorCategoriaReq As Decimal
                        Dim rankingPorCategoria As Integer
                        Dim dr20 As DataRow
                        dr20 = dt.NewRow
                        'Se crea la celda que contendrá los resultados de la Sumatoria
                        Dim de0 As TextBox
                        de0 = New TextBox
                        de0.Width() = 45
                        de0.Height() = 20
                        de0.TextMode = TextBoxMode.SingleLine
                        de0.ReadOnly = True
                        de0.Font.Size = 10
                        Dim de00 As TextBox
                        de00 = New TextBox
                        ' Se crea una celda que contendrá los valores el porcentaje de exposición al riesgo
                        de00.Width() = 45
                        de00.Height() = 20
                        de00.TextMode = TextBoxMode.SingleLine
                        de00.ReadOnly = True
                        de00.Font.Size = 10
                        'Se define la posicion en la cual iniciara el ponderador de exposicion al riesgo
                        Dim idx As Integer
                        Dim idx2 As Integer
                        Dim idx3 As Integer
                        idx = 0
                        idx2 = 0
                        idx3 = 0
                        ' Each of the three passes tests the outer row gr, not its own loop row,
                        ' so a pass writes values only when gr is the matching summary row. The
                        ' per-category values come from service totals, not from summing the cells
                        ' above.
                        For Each gr3 As GridViewRow In gvMatriz.Rows
                            If gr3.RowType = DataControlRowType.DataRow Then
                                If gr.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria")) Then
                                    For idx = 2 To gr.Cells.Count - 4
                                        riesgoTotalPorCategoria = 0
                                        Dim idCategoriaBcp As Integer
                                        ' The category at idx-2 belongs to column idx, under the
                                        ' same ordering rule used for the requirement rows.
                                        idCategoriaBcp = dsCategoriaBcp.TblCategoriaBcp(idx - 2).idCategoriaBcp
                                        riesgoTotalPorCategoria = servicioMonitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
                                        de0.Text = riesgoTotalPorCategoria
                                        Dim objCelda0 As TableCell = gr.Cells(idx)
                                        objCelda0.Controls.Add(de0)
                                        ponderador = de0.Text

                                        objCelda0.Text = Convert.ToString(riesgoTotalPorCategoria)

                                    Next
                                End If
                                idx = idx + 2
                            End If
                        Next
                        For Each gr4 As GridViewRow In gvMatriz.Rows
                            If gr4.RowType = DataControlRowType.DataRow Then
                                If gr.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")) Then
                                    For idx2 = 2 To gr.Cells.Count - 4
                                        de0.Font.Size = 9
                                        ponderadorPorCategoriaReq = 0

                                        Dim idCategoriaBcp As Integer
                                        idCategoriaBcp = dsCategoriaBcp.TblCategoriaBcp(idx2 - 2).idCategoriaBcp
                                        ' Percentages per category get "%" appended, just like the
                                        ' per-requirement percentage column.
                                        ponderadorPorCategoriaReq = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
                                        de0.Text = ponderadorPorCategoriaReq
                                        Dim objCelda00 As TableCell = gr.Cells(idx2)
                                        objCelda00.Controls.Add(de0)
                                        ponderador = de0.Text
                                        objCelda00.Text = Convert.ToString(ponderadorPorCategoriaReq) & "%"
                                    Next
                                End If
                                idx2 = idx2 + 2
                            End If
                        Next
                        idx = 2
                        For Each gr5 As GridViewRow In gvMatriz.Rows
                            If gr5.RowType = DataControlRowType.DataRow Then
                                If gr.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")) Then
                                    For idx = 2 To gr.Cells.Count - 4
                                        riesgoTotalPorCategoria = 0
                                        Dim idCategoriaBcp As Integer

                                        idCategoriaBcp = dsCategoriaBcp.TblCategoriaBcp(idx - 2).idCategoriaBcp
                                        ' Per-category rankings come from the service for this
                                        ' monitoring and area and are shown as plain integers.
                                        rankingPorCategoria = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeArea(idCategoriaBcp, idMonitoreoBcp, idArea)
                                        de0.Text = rankingPorCategoria

                                        Dim objCelda00 As TableCell = gr.Cells(idx)
                                        objCelda00.Controls.Add(de0)
                                        ponderador = de0.Text
                                        objCelda00.Text = Convert.ToString(rankingPorCategoria)

                                    Next
                                End If
                                idx = idx + 2
                            End If
                        Next
                        p = p + 1
                    End If
                Next
                i = 2

            End If

        Next
        ' The chart report receives the same ids only after the grid has been built.
        GenerarGraficaExposicionRiesgoDeRequerimientosPorArea(idEmpresa, lblIdMonitoreoBcp.Text, idArea)
    End Sub
    ''' <summary>
    ''' The monitoring id is read from lblIdMonitoreoBcp, not from the idMonitoreoBcp argument. The
    ''' CType cast throws if the viewer's report is not a
    ''' ReporteGraficaExpoRiesgoDeRequerimientosPorArea.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoDeRequerimientosPorArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idArea As Integer)
        Dim reporte = CType(rvReporteGraficaExpoRiesgoDeRequerimientosPorArea.Report, ReporteGraficaExpoRiesgoDeRequerimientosPorArea)
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        reporte.IdArea = idArea
    End Sub
#Region "Botones"

    ''' <summary>
    ''' idEmpresa and idArea hold the right values here because Page_Load, which restores them from
    ''' the labels, runs before click handlers.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoReqPorArea.aspx?IdEmpresa=" &
                          idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdArea=" & idArea)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the area-level view for the same company; only the company id is passed.
        Response.Redirect("VerExpoRiesgoArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region
End Class
