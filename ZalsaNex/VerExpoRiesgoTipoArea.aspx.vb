Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Shows, for one company's current BCP monitoring, a grid that crosses the selected area types
''' (rows) with the selected risk categories (columns), adds total, percentage and ranking summaries
''' in both directions, and passes the same ids to two chart reports. All figures come from the
''' IMonitoreoBcp service, while lblIdEmpresa and lblIdMonitoreoBcp carry the two ids from one
''' request to the next.
''' </summary>
Public Class VerExpoRiesgoTipoArea
    Inherits BasePage

    ''' <summary>
    ''' These fields live for a single request only. Page_Load reloads idEmpresa and idMonitoreoBcp
    ''' from the labels, and Load runs before click handlers, so btnReporte_Click and
    ''' btnVolver_Click see the reloaded values.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim numeroFila As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' On the first request the company id comes from the query string. Assigning it to an
        ' Integer throws if it is not numeric, and with no IdEmpresa nothing is loaded and both
        ' labels stay empty.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                ' Order matters here: ConsultarMonitoreoPorIdEmpresa must fill lblIdMonitoreoBcp
                ' before CrearMatriz, which converts that label to an integer.
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                CrearMatriz(idEmpresa)
                'Actualizar estado de paso de ver expo riesgo por tipo área.
                ActualizarEstadoVerExpoRiesgoPorTipoArea(idEmpresa)
            End If
        End If
        ' This runs on every request, including the first, so on the initial request the matrix is
        ' built twice. The text boxes, labels and links inside the grid cells are created in code
        ' and are not restored by ASP.NET, so they are rebuilt on each postback.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
            CrearMatriz(idEmpresa)
        End If
        ' The monitoring id is reloaded from its label for the same reason as the company id.
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
    End Sub

#Region "METODOS PRIVADOS"

    ''' <summary>
    ''' The name is read from the first company row, so an id with no matching company makes
    ''' tblEmpresa(0) fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Asks the service for the company's current monitoring and writes its id to
    ''' lblIdMonitoreoBcp. If no row comes back, the label keeps what it held, which is empty on a
    ''' first request. The label text is returned.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim DsMonitoreoBcp As DsMonitoreoBcp


        DsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If DsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = DsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return (lblIdMonitoreoBcp.Text)

    End Function

    ''' <summary>
    ''' Construye una matriz de acuerdo a la cantidad de categorias registradas en el primer paso.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer)

        ' Converting the label text to Integer throws when the label is empty, so a monitoring
        ' must already have been found.
        idMonitoreoBcp = lblIdMonitoreoBcp.Text
        Dim servicioMonitoreoBcp As IMonitoreoBcp
        ' The service recomputes the area-by-category exposure before any of the queries below, so
        ' every value read afterwards reflects the current data.
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)


        'Calcular Exposicion A Riesgo De Tipo Area And Categoria
        servicioMonitoreoBcp.CalcularExposicionARiesgoDeTipoAreaAndCategoria(idEmpresa, idMonitoreoBcp)

        Dim DsTiposAreaSeleccionadas As DsTipoArea
        DsTiposAreaSeleccionadas = servicioMonitoreoBcp.ConsultarTiposAreaSeleccionadasEnMonitoreoActual(idEmpresa, lblIdMonitoreoBcp.Text)

        Dim DsCategoriasSeleccionadas As DsCategoriaBcp
        DsCategoriasSeleccionadas = servicioMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, lblIdMonitoreoBcp.Text)

        ' Layout for n selected categories: index 0 holds the area type id, 1 its description, 2
        ' to n+1 one column per category, then the total at n+2, the percentage at n+3 and the
        ' ranking at n+4. With 3 categories the table has 8 columns, the category columns are 2 to
        ' 4, and the last three are 5, 6 and 7.
        Dim tblMatriz As New DataTable
        Dim ColumnaTipoAreaId As System.Type = System.Type.GetType("System.Int32")
        ' One space and two spaces give blank headers while keeping the names distinct, because
        ' DataTable column names must be unique.
        Dim nombreColumnaTipoAreaId As String = " "
        Dim ColumnaTipoAreaDescipcion As System.Type = System.Type.GetType("System.String")
        Dim nombreColumnaTipoAreaDescripcion As String = "  "
        Dim valorCelda As String = "  "

        tblMatriz.Columns.Add(nombreColumnaTipoAreaId, ColumnaTipoAreaId)
        tblMatriz.Columns.Add(nombreColumnaTipoAreaDescripcion, ColumnaTipoAreaDescipcion)

        Dim filaAuxiliar As DataRow

        Dim columna As Integer = 0
        'Bucle para agregar las columnas correspondientes a la cantidad de categorias seleccionadas en el primer paso.            
        For Each drCategoriasSeleccionadas As DsCategoriaBcp.TblCategoriaBcpRow In DsCategoriasSeleccionadas.TblCategoriaBcp
            ' Each category header reads as its risk category id followed by its description.
            ' Later code maps column c back to TblCategoriaBcp(c - 2), so the columns must keep
            ' the order in which the service returns the categories.
            tblMatriz.Columns.Add(drCategoriasSeleccionadas.idCategoriaRiesgo & " " & drCategoriasSeleccionadas.descripcionCategoria, ColumnaTipoAreaDescipcion)
        Next

        Dim numeroColumnaSumatoria As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp.Count + 2
        tblMatriz.Columns.Add()

        Dim numeroColumnaValorExpoRiesgo As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp.Count + 3
        tblMatriz.Columns.Add()

        Dim numeroColumnaRankingExpoRiesgo As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp.Count + 4
        tblMatriz.Columns.Add()

        ' Each selected area type gets one row holding only its id and description; the category
        ' and summary cells start empty.
        For Each drTipoAreaSeleccionadas As DsTipoArea.TblTipoAreaRow In DsTiposAreaSeleccionadas.TblTipoArea
            filaAuxiliar = tblMatriz.NewRow()
            filaAuxiliar(nombreColumnaTipoAreaId) = drTipoAreaSeleccionadas.idTipoArea
            filaAuxiliar(nombreColumnaTipoAreaDescripcion) = drTipoAreaSeleccionadas.descripcionTipoArea
            tblMatriz.Rows.Add(filaAuxiliar)
        Next

        Dim numeroFilaSumatoria As Integer = DsTiposAreaSeleccionadas.TblTipoArea.Count + 2
        Dim filaSumatoria As DataRow
        filaSumatoria = tblMatriz.NewRow
        ' The three summary rows get a description only, so their id cell renders as "&nbsp;". The
        ' loop below uses that to tell them apart from area rows and compares their description
        ' against these same resource strings to decide which one to fill.
        filaSumatoria(nombreColumnaTipoAreaDescripcion) = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        tblMatriz.Rows.Add(filaSumatoria)

        Dim numeroFilaValorExpoRiesgo As Integer = DsTiposAreaSeleccionadas.TblTipoArea.Count + 3
        Dim filaPorcentajeExponRiesgo As DataRow
        filaPorcentajeExponRiesgo = tblMatriz.NewRow
        filaPorcentajeExponRiesgo(nombreColumnaTipoAreaDescripcion) = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo"))
        tblMatriz.Rows.Add(filaPorcentajeExponRiesgo)

        Dim numeroFilaRankingExpoRiesgo As Integer = DsTiposAreaSeleccionadas.TblTipoArea.Count + 4
        Dim filaRankingExpoRiesgo As DataRow
        filaRankingExpoRiesgo = tblMatriz.NewRow
        filaRankingExpoRiesgo(nombreColumnaTipoAreaDescripcion) = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        tblMatriz.Rows.Add(filaRankingExpoRiesgo)

        ' HeaderRow and Rows exist only after DataBind, so binding must come first. Grid cell
        ' indexes follow the table's column order.
        gvMatriz.DataSource = tblMatriz
        gvMatriz.DataBind()

        '-------------------------Encabezado tabla
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        ' The indexes computed when the columns were added select the three auto-named columns,
        ' which receive localized headers.
        gvMatriz.HeaderRow.Cells(numeroColumnaSumatoria).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        gvMatriz.HeaderRow.Cells(numeroColumnaSumatoria).Visible = True
        gvMatriz.HeaderRow.Cells(numeroColumnaValorExpoRiesgo).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoTipoArea"))
        gvMatriz.HeaderRow.Cells(numeroColumnaValorExpoRiesgo).Visible = True
        gvMatriz.HeaderRow.Cells(numeroColumnaRankingExpoRiesgo).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        gvMatriz.HeaderRow.Cells(numeroColumnaRankingExpoRiesgo).Visible = True

        gvMatriz.Width = 650

        'CREAR TABLA VALOR EXPO RIESGO                                        
        Dim celda As TableCell
        Dim control As String

        ' For each grid row, the inner loop visits only the category columns, from 2 to
        ' Cells.Count - 4. With 3 categories Cells.Count is 8, so columns 2, 3 and 4 are visited.
        For Each fila As GridViewRow In gvMatriz.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                Dim nuevoLink As LinkButton
                nuevoLink = New LinkButton()
                fila.Cells(0).Visible = True
                fila.Cells(0).Font.Bold = True
                fila.Cells(1).Font.Bold = True
                ' Holds the running total of the rounded values across one area's category
                ' columns; it resets for every row and ends up in that row's total cell.
                Dim valorExpoRiesgoTipoArea As Decimal = 0.0
                For columna = 2 To fila.Cells.Count - 4
                    ' GridView renders an empty cell as "&nbsp;", so a blank id marks a summary
                    ' row and sends it to the Else branch.
                    If fila.Cells(0).Text <> "&nbsp;" Then
                        celda = fila.Cells(columna)
                        Dim textboxTipoAreaAndCategoria As New WebControls.TextBox
                        textboxTipoAreaAndCategoria.Width = 45
                        textboxTipoAreaAndCategoria.Height = 17
                        textboxTipoAreaAndCategoria.TextMode = TextBoxMode.SingleLine
                        celda.Controls.Add(textboxTipoAreaAndCategoria)
                        fila.Cells(1).Controls.Add(nuevoLink)
                        nuevoLink.Text = fila.Cells(1).Text
                        ' The area description becomes a link to the per-requirement page, which
                        ' receives the company and area type ids in its query string.
                        nuevoLink.PostBackUrl = "VerExpoRiesgoReqTipoArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & fila.Cells(0).Text
                        'Obtiene el idCategoria
                        Dim lblIdCategoriaBcp As Label = New Label()
                        ' Column c maps to category row c - 2, so column 2 is the first selected
                        ' category.
                        lblIdCategoriaBcp.Text = DsCategoriasSeleccionadas.TblCategoriaBcp(columna - 2).idCategoriaBcp
                        lblIdCategoriaBcp.Visible = False
                        celda.Controls.Add(lblIdCategoriaBcp)

                        'Obtiene el dato guardado para mostrarlo en el resultado                       
                        Dim DsExpoRiesgoDeTipoArea As DsTipoAreaMonitoreo
                        ' Fetches the stored exposure for this area type, category and monitoring.
                        ' Each returned row is rounded and added to the area total, and the text
                        ' box shows the last one, or nothing if no row came back.
                        DsExpoRiesgoDeTipoArea = servicioMonitoreoBcp.ConsultarExpoRiesgoDeTipoAreaPorCategoria(fila.Cells(0).Text, lblIdCategoriaBcp.Text, lblIdMonitoreoBcp.Text)

                        Dim valorExpoRiesgo As String = ""

                        For Each tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In DsExpoRiesgoDeTipoArea.TblTipoAreaMonitoreo
                            ' Rounds to 2 decimals, with midpoints going to the even digit by
                            ' default. A stored 1.236 becomes 1.24, and 1.24 is what gets added to
                            ' the total.
                            valorExpoRiesgo = Math.Round(tipoAreaMonitoreo.valorExpoRiesgo, 2)
                            valorExpoRiesgoTipoArea += Convert.ToDecimal(valorExpoRiesgo)
                        Next
                        textboxTipoAreaAndCategoria.Text = valorExpoRiesgo
                        textboxTipoAreaAndCategoria.ReadOnly = True
                        textboxTipoAreaAndCategoria.Font.Size = 10

                        Dim textBoxPorcentajeExpoRiesgoTipoArea As New WebControls.TextBox
                        textBoxPorcentajeExpoRiesgoTipoArea.Text = Math.Round(valorExpoRiesgoTipoArea, 2)
                        ' Setting a TableCell's Text clears the controls already added to it, so
                        ' the cell renders the plain rounded value.
                        celda.Text = valorExpoRiesgo

                        ' On the last category column the row's summary cells are filled.
                        ' Cells.Count - 3 is the total, Cells.Count - 2 the percentage and
                        ' Cells.Count - 1 the ranking; with 8 cells these are 5, 6 and 7.
                        If columna = fila.Cells.Count - 4 Then
                            'Agregar fila nueva para almacenar el resultado de cada tipo de area
                            Dim filaValorExpoRiesgoTipoArea As DataRow = tblMatriz.NewRow
                            textBoxPorcentajeExpoRiesgoTipoArea.Width = 45
                            textBoxPorcentajeExpoRiesgoTipoArea.Height = 20
                            textBoxPorcentajeExpoRiesgoTipoArea.TextMode = TextBoxMode.SingleLine
                            textBoxPorcentajeExpoRiesgoTipoArea.ReadOnly = True
                            textBoxPorcentajeExpoRiesgoTipoArea.Font.Size = 10
                            Dim numeroColumnaValorExpoRiesgoTipoArea As Integer = fila.Cells.Count - 3
                            filaValorExpoRiesgoTipoArea(numeroColumnaValorExpoRiesgoTipoArea) = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            tblMatriz.Rows.Add(filaValorExpoRiesgoTipoArea)
                            celda = fila.Cells(numeroColumnaValorExpoRiesgoTipoArea)
                            celda.Controls.Add(textBoxPorcentajeExpoRiesgoTipoArea)
                            control = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            ' The total cell shows the sum of the already rounded category values,
                            ' for example 1.24 + 2.5 gives 3.74.
                            celda.Text = Convert.ToString(valorExpoRiesgoTipoArea)
                        End If

                        If columna = fila.Cells.Count - 4 Then
                            'Llamar al metodo que obtenga el valor de la ponderacion de expo riesgo por tipo
                            Dim PonderacionExpoRiesgoPorTipo As Decimal = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(fila.Cells(0).Text, idMonitoreoBcp)
                            Dim filaPorcentajeExpoRiesgoTipoArea As DataRow = tblMatriz.NewRow
                            textBoxPorcentajeExpoRiesgoTipoArea.Width = 45
                            textBoxPorcentajeExpoRiesgoTipoArea.Height = 20
                            textBoxPorcentajeExpoRiesgoTipoArea.TextMode = TextBoxMode.SingleLine
                            textBoxPorcentajeExpoRiesgoTipoArea.ReadOnly = True
                            textBoxPorcentajeExpoRiesgoTipoArea.Font.Size = 9
                            Dim numeroColumnaPorcentajeExpoRiesgoTipoArea As Integer = fila.Cells.Count - 2
                            filaPorcentajeExpoRiesgoTipoArea(numeroColumnaPorcentajeExpoRiesgoTipoArea) = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            tblMatriz.Rows.Add(filaPorcentajeExpoRiesgoTipoArea)
                            celda = fila.Cells(numeroColumnaPorcentajeExpoRiesgoTipoArea)
                            celda.Controls.Add(textBoxPorcentajeExpoRiesgoTipoArea)
                            control = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            celda.Text = Convert.ToString(PonderacionExpoRiesgoPorTipo) & "%"
                        End If

                        If columna = fila.Cells.Count - 4 Then
                            'Llamar al metodo que obtenga el valor del ranking de expo riesgo por tipo
                            Dim rankingExpoRiesgoPorTipo As Integer = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoPorTipoSegunCategorias(fila.Cells(0).Text, idMonitoreoBcp)
                            Dim filaPorcentajeExpoRiesgoTipoArea As DataRow = tblMatriz.NewRow
                            textBoxPorcentajeExpoRiesgoTipoArea.Width = 45
                            textBoxPorcentajeExpoRiesgoTipoArea.Height = 20
                            textBoxPorcentajeExpoRiesgoTipoArea.TextMode = TextBoxMode.SingleLine
                            textBoxPorcentajeExpoRiesgoTipoArea.ReadOnly = True
                            textBoxPorcentajeExpoRiesgoTipoArea.Font.Size = 10
                            Dim numeroColumnaRankingExpoRiesgoTipoArea As Integer = fila.Cells.Count - 1
                            filaPorcentajeExpoRiesgoTipoArea(numeroColumnaRankingExpoRiesgoTipoArea) = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            tblMatriz.Rows.Add(filaPorcentajeExpoRiesgoTipoArea)
                            celda = fila.Cells(numeroColumnaRankingExpoRiesgoTipoArea)
                            celda.Controls.Add(textBoxPorcentajeExpoRiesgoTipoArea)
                            control = textBoxPorcentajeExpoRiesgoTipoArea.Text
                            celda.Text = Convert.ToString(rankingExpoRiesgoPorTipo)
                        End If
                    Else
                        ' Summary rows land here once for each category column visited by the
                        ' enclosing loop.
                        Dim numeroFila As Integer = 4
                        'Agregar los tipos areas
                        Dim filaValorExpoRiesgoTipoArea As DataRow = tblMatriz.NewRow
                        Dim textBoxPorcentajeExpoRiesgoTipoArea As New WebControls.TextBox
                        textBoxPorcentajeExpoRiesgoTipoArea.Width = 45
                        textBoxPorcentajeExpoRiesgoTipoArea.Height = 20
                        textBoxPorcentajeExpoRiesgoTipoArea.TextMode = TextBoxMode.SingleLine
                        textBoxPorcentajeExpoRiesgoTipoArea.ReadOnly = True
                        textBoxPorcentajeExpoRiesgoTipoArea.Font.Size = 10

                        'Cargar los valores en la columna sumatoria' 
                        Dim textBoxValorSumatoria As New WebControls.TextBox
                        textBoxValorSumatoria.Width = 45
                        textBoxValorSumatoria.Height = 20
                        textBoxValorSumatoria.TextMode = TextBoxMode.SingleLine
                        textBoxValorSumatoria.ReadOnly = True
                        textBoxValorSumatoria.Font.Size = 10
                        Dim columna1 As Integer = 0
                        Dim columna2 As Integer = 0
                        Dim valorSumatoria As Decimal = 0
                        Dim totalExpoRiesgoPorCategoriaAsociadaATipoArea As Integer = 0
                        For Each fila1 As GridViewRow In gvMatriz.Rows
                            If fila1.RowType = DataControlRowType.DataRow Then
                                ' Which summary gets filled depends on the row's rendered
                                ' description matching the resource string written into it. The
                                ' total row gets, for each category column, the service's total
                                ' for that category in this monitoring.
                                If fila.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria")) Then
                                    For columna1 = 2 To fila.Cells.Count - 4
                                        Dim totalExpoRiesgo As Decimal = 0
                                        ' Uses the same c - 2 mapping from column to selected
                                        ' category as the area rows.
                                        Dim idCategoriaBcp1 As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp(columna1 - 2).idCategoriaBcp
                                        totalExpoRiesgo = servicioMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp1, idMonitoreoBcp)
                                        textBoxValorSumatoria.Text = totalExpoRiesgo
                                        celda = fila.Cells(columna1)
                                        celda.Controls.Add(textBoxValorSumatoria)
                                        control = textBoxValorSumatoria.Text
                                        celda.Text = Convert.ToString(totalExpoRiesgo)
                                    Next
                                End If
                                columna1 += 2

                            End If
                        Next

                        'cargar los valores en la columna porcentaje expo riesgo'
                        For Each fila1 As GridViewRow In gvMatriz.Rows
                            If fila1.RowType = DataControlRowType.DataRow Then
                                ' The percentage row gets each category's weighting from the
                                ' service, shown with a "%" suffix.
                                If fila.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")) Then
                                    For columna2 = 2 To fila.Cells.Count - 4
                                        textBoxValorSumatoria.Font.Size = 9
                                        Dim totalExpoRiesgo As Decimal = 0
                                        Dim idCategoriaBcp1 As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp(columna2 - 2).idCategoriaBcp
                                        totalExpoRiesgo = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp1, idMonitoreoBcp)
                                        textBoxValorSumatoria.Text = totalExpoRiesgo
                                        celda = fila.Cells(columna2)
                                        celda.Controls.Add(textBoxValorSumatoria)
                                        control = textBoxValorSumatoria.Text

                                        celda.Text = Convert.ToString(totalExpoRiesgo) & "%"
                                    Next
                                End If
                                columna2 += 2

                            End If
                        Next

                        'cargar los valores en la columna ranking expo riesgo'
                        columna1 = 2
                        For Each fila1 As GridViewRow In gvMatriz.Rows
                            If fila1.RowType = DataControlRowType.DataRow Then
                                ' The ranking row gets each category's ranking position from the
                                ' service, looked up by category id and monitoring.
                                If fila.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")) Then
                                    For columna1 = 2 To fila.Cells.Count - 4
                                        Dim totalExpoRiesgo As Decimal = 0
                                        Dim idCategoriaBcp1 As Integer = DsCategoriasSeleccionadas.TblCategoriaBcp(columna1 - 2).idCategoriaBcp
                                        'Invocar al metodo que me retorne el valor del ranking
                                        Dim rankingPorCategoriaAsociadaATipoArea As Integer = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(idCategoriaBcp1, idMonitoreoBcp)
                                        textBoxValorSumatoria.Text = rankingPorCategoriaAsociadaATipoArea
                                        celda = fila.Cells(columna1)
                                        celda.Controls.Add(textBoxValorSumatoria)
                                        control = textBoxValorSumatoria.Text
                                        celda.Text = Convert.ToString(rankingPorCategoriaAsociadaATipoArea)

                                    Next
                                End If
                                columna1 += 2

                            End If
                        Next
                        numeroFila += 1
                    End If
                Next
                columna = 2
            End If
        Next

        ' Both charts receive the company id and the monitoring id taken from lblIdMonitoreoBcp,
        ' converted to Integer for the call. They are updated at the end of each rebuild.
        GenerarGraficaExposicionRiesgoPorCategoria(idEmpresa, lblIdMonitoreoBcp.Text)
        GenerarGraficaExposicionRiesgoPorTipoArea(idEmpresa, lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' Actualiza el estado del paso ver expo riesgo por tipo área.
    ''' </summary>
    Protected Sub ActualizarEstadoVerExpoRiesgoPorTipoArea(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' Reads the session object stored under WebCambios.DATOS_SESION; if there is none, the
        ' IdPerfil access fails.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' The step state is updated for every profile except id 6.
        If sesion.IdPerfil <> 6 Then
            servicioMonitoreoBcp.ActualizarEstadoPasoVerExpoRiesgoPorTipoArea(idEmpresa)
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Redirects to the report with the company and monitoring ids. idEmpresa was reloaded from
    ''' lblIdEmpresa in Page_Load, which runs before this handler.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoPorTipoArea.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the exposure page with the company id, which was reloaded from the label in
        ' Page_Load.
        Response.Redirect("VerExposicionARiesgo.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub

    ''' <summary>
    ''' Sets the company and monitoring ids on the report held by the area-by-category viewer,
    ''' reading the monitoring id from lblIdMonitoreoBcp.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim reporte As ReporteGraficaFactorExpoPorTipoAreaAndCategoria = CType(rvReporteGraficaFactorExpoPorTipoAreaAndCategoria.Report, ReporteGraficaFactorExpoPorTipoAreaAndCategoria)
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = lblIdMonitoreoBcp.Text

    End Sub

    ''' <summary>
    ''' Sets the same two ids on the report held by the category-by-area viewer, again reading the
    ''' monitoring id from lblIdMonitoreoBcp.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim reporte As ReporteGraficaFactorExpoPorCategoriaAndTipoArea = CType(rvReporteGraficaFactorExpoPorCategoriaAndTipoArea.Report, ReporteGraficaFactorExpoPorCategoriaAndTipoArea)
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = lblIdMonitoreoBcp.Text
    End Sub

End Class
