Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Clase parcial que modela el reporte de Exposicion al riesgo por actividad
''' Fecha de Modificacion: 14/09/2015
''' </summary>
Partial Public Class ReporteExpoRiesgoPorActividad
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' NeedDataSource is raised only while DataSource is Nothing. Clearing it here lets the
    ''' handlers below build the table and charts at run time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ''Re instanciacion provocada por bug de Net 3.5
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Representa el id de la empresa a la que se le generara el reporte
    ''' </summary>
    ''' <value>Deben ser enteros mayores que cero</value>
    ''' <returns>Devuelve un Int32</returns>
    Public Property IdEmpresa() As Int32
        Set(ByVal Value As Int32)
            ' The setter writes the report parameter first. The header and footer expressions read
            ' Parameters.IdEmpresa while NeedDataSource reads this property, so callers must set
            ' the property, not just the parameter.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property
    Private _idEmpresa As Int32
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        ' The name must match the parameter declared in InitializeComponent, or the lookup fails.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Id del monitoreo actual
    ''' </summary>
    ''' <value>Debe mayor que cero</value>
    ''' <returns>Retorna un Int32</returns>
    Public Property IdMonitoreoBcp() As Int32
        Set(ByVal Value As Int32)
            ' The NeedDataSource handlers read this property, and the parameter copy keeps
            ' Parameters.IdMonitoreoBcp in step with it.
            InicializarMonitoreo(Value)
            _idMonitoreoBcp = Value
        End Set
        Get
            Return _idMonitoreoBcp
        End Get
    End Property
    Private _idMonitoreoBcp As Int32
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Int32)
        ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    ''' <summary>
    ''' Consulta el nombre de la empresa seleccionada actualmente
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa seleccionada</param>
    ''' <returns>Devuelve un objeto</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        'Obtenemos el servicio 
        Dim servicioConfiguracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As LogicaNegocio.DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' This expects CargarEmpresa to return at least one row. It runs from the header
        ' expression on every rendering.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Retorna la frase localizada de "Página"
    ''' </summary>
    Public Shared Function Pagina() As String
        ' Report expressions such as =Pagina() + PageNumber call these Public Shared functions by
        ' name. Renaming them or making them instance members breaks the expressions in
        ' InitializeComponent.
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Retorna la frase localizada de "Categorias"
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Retorna la frase localizada de "Actividades"
    ''' </summary>
    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividades
    End Function

    ''' <summary>
    ''' Retorna la frase localizada de "ExpoRiesgo"
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        ' This feeds both rotated 270° captions beside the charts.
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    ''' <summary>
    ''' Retorna la frase localizada de "reporte"
    ''' </summary>
    Public Shared Function ReporteMatrizExpoRiesgoCategoriasVsActividad() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoCategoriasVsActividad
    End Function

    ''' <summary>
    ''' Método que modela todo el diseño del reporte en tabla en tiempo de ejecucion 
    ''' </summary>
    ''' <param name="sender">Recibe un objeto</param>
    ''' <param name="e">Recibe un objeto</param>
    ''' <remarks>Fecha de Modificacion 14/09/2015</remarks>
    Private Sub ReporteExpoRiesgoPorActividad_NeedDataSource(ByVal sender As System.Object, _
                                                         ByVal e As System.EventArgs) Handles Me.NeedDataSource
        'Traemos los servicios necesarios
        Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)

        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)

        Dim daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)


        'Quitamos los controles agregados en una ejecucion anterior
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")

        'Creamos una tabla que sera el datasource del reporte
        Dim table As New System.Data.DataTable("Table")
        table.Clear()
        Dim rowResultadoAnterior As System.Data.DataRow
        Dim rowCantidadActividadesProcesoCategoria As System.Data.DataRow
        Dim rowPonderacionActividadesProcesoCategoria As System.Data.DataRow
        Dim rowRankingActividadesProcesoCategoria As System.Data.DataRow

        Dim resultadoAnterior As String
        Dim intColumnas As Int32
        Dim _idCategoria As Int32
        Dim i As Int32
        Dim j As Int32

        'Traemos las actividades seleccionadas en el monitoreo bcp actual
        Dim dsTblActividadCritica As LogicaNegocio.DsActividadCritica
        dsTblActividadCritica = servicioMonitoreoBcp.ConsultarActividadesSeleccionadasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)

        'Traemos las categorias del monitoreo actual
        Dim dsCategorias As LogicaNegocio.DsCategoriaBcp
        dsCategorias = servicioMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)


        'Creamos las columnas de la tabla 
        Dim dt As New DataTable
        Dim t1 As System.Type = System.Type.GetType("System.Int32")
        Dim t2 As System.Type = System.Type.GetType("System.String")
        dt.Columns.Add("idActividadCritica", t1)
        dt.Columns.Add("descripcionActividad", t2)

        i = 0
        For Each categoria As LogicaNegocio.DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            'Creamos las columnas segun la cantidad de categorias 
            dt.Columns.Add("categoria" & categoria.idCategoriaRiesgo, t2)

            Dim control As New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control})
            ' Category slots are 2.2327 cm apart and 2.0327 cm wide, which leaves a 0.2 cm gap.
            ' Slot 0 starts at 5.9076 cm, and slot 2 at 5.4076 + 4.4654 + 0.5 = 10.373 cm. The
            ' detail cell below uses the same formula so header and value line up.
            control.Location = New PointU(New Unit(5.407607078552246 + (2.232703685760498 * i) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            control.Name = "txtNombreCategoria" & i
            control.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            ' i counts loop passes, so this row is the current categoria.
            control.Value = dsCategorias.TblCategoriaBcp(i).descripcionCategoria
            control.Style.Font.Bold = True

            Dim control2 As New Telerik.Reporting.TextBox
            DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control2})
            control2.Location = New PointU(New Unit(5.407607078552246 + (2.232703685760498 * i) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
            control2.Name = "txtCategoria" & i
            control2.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            control2.Value = "=Fields.categoria" & categoria.idCategoriaRiesgo
            control2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            i = i + 1
        Next
        ' After the loop i equals the number of categories, so the Total header is placed one slot
        ' past the last category. With 3 categories it sits at slot 4, x = 14.838 cm.
        If i = dsCategorias.TblCategoriaBcp.Count Then
            i = i + 1
            Dim control As New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control})
            control.Location = New PointU(New Unit(5.407607078552246 + (2.232703685760498 * i) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            control.Name = "txtNombreCategoria" & i
            control.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            control.Value = My.Resources.Idioma.Total
            control.Style.Font.Bold = True
        End If

        If i = dsCategorias.TblCategoriaBcp.Count Then
            i = i + 2
            Dim control As New Telerik.Reporting.TextBox

            ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control})
            control.Location = New PointU(New Unit(5.407607078552246 + (2.232703685760498 * i) + 0.5, UnitType.Cm), New Unit(3.809523820877075, UnitType.Cm))
            control.Name = "txtNombreCategoria" & i
            control.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
            control.Value = My.Resources.Idioma.Total
            control.Style.Font.Bold = True
        End If
        'Creamos las columnas que continen el nombre de la categoria
        dt.Columns.Add("categoria", t2)


        Dim control3 As New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control3})
        ' This uses 4.4076 instead of 5.4076, so the cell starts 1 cm left of the Total header at
        ' the same i. With 3 categories that is 13.838 cm.
        control3.Location = New PointU(New Unit(4.407607078552246 + (2.232703685760498 * i) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        control3.Name = "txtTotalCategoria" & i
        control3.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        control3.Value = "=Fields.categoria"
        control3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

        'Creamos las columnas que continen el nombre de la ponderación de la categoria
        dt.Columns.Add("ponderacionCategoria", t2)
        Dim control4 As New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control4})
        control4.Location = New PointU(New Unit(4.407607078552246 + (2.232703685760498 * (i + 1)) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        control4.Name = "txtPonderacionCategoria" & i
        control4.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        control4.Value = "=Fields.ponderacionCategoria"
        control4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        control4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        'Creamos las columnas que continen el nombre del ranking de la categoria
        dt.Columns.Add("rankingCategoria", t2)
        Dim control5 As New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {control5})
        control5.Location = New PointU(New Unit(4.407607078552246 + (2.232703685760498 * (i + 2)) + 0.5, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        control5.Name = "txtRankingCategoria" & i
        control5.Size = New SizeU(New Unit(2.032703685760498, UnitType.Cm), New Unit(0.059999984502792356, UnitType.Cm))
        control5.Value = "=Fields.rankingCategoria"
        control5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        control5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        'Iteramos los datos a mostrar
        For Each actividad As LogicaNegocio.DsActividadCritica.TblActividadCriticaRow In dsTblActividadCritica.TblActividadCritica

            'Creamos las columnas primera y segunda del reporte
            rowResultadoAnterior = dt.NewRow()
            rowResultadoAnterior.Item("idActividadCritica") = actividad.idActividadCritica
            rowResultadoAnterior.Item("descripcionActividad") = actividad.descripcionActividad

            Dim sumaPonderacionCategoria As Decimal = 0
            ' At this point the columns are id, description, one column per category, then total,
            ' weighting and ranking, so Count - 4 is the last category column. With 3 categories
            ' Count is 8 and j runs from 2 to 4. The loop exits with j = 5 = Count - 3, and the
            ' total block below relies on that exit value.
            For j = 2 To dt.Columns.Count - 4

                ' This makes one service call per activity per category, so 20 activities and 6
                ' categories mean 120 calls.
                Dim dsActividadMonitoreo As LogicaNegocio.DsActividadMonitoreo = servicioMonitoreoBcp.ConsultarExpoRiesgoDeActividadPorCategoria(rowResultadoAnterior(0), _
                     dsCategorias.TblCategoriaBcp(j - 2).idCategoriaBcp, IdMonitoreoBcp)

                resultadoAnterior = ""
                For Each actividadM As LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadMonitoreo.TblActividadMonitoreo
                    ' Only the last returned row is kept, rounded to 2 decimals and stored as
                    ' text. When no row comes back, the cell stays an empty string.
                    resultadoAnterior = Math.Round(actividadM.valorExpoRiesgo, 2)
                Next
                rowResultadoAnterior(dt.Columns(j)) = resultadoAnterior
            Next


            'Columna Total de Actividad en el Monitoreo Actual
            If j = dt.Columns.Count - 3 Then

                ' This block is reached only through the loop exit value of j. Each block below
                ' advances j by one so the next block matches its own column.
                resultadoAnterior = ""
                'Revisamos si el monitoreo actual existe para la actividad
                Dim dsActividadMonitoreo As LogicaNegocio.DsActividadMonitoreo = daoActividadMonitoreo.ConsultarTotalExpoRiesgoPorActividadEnMonitoreoActual(rowResultadoAnterior(0), IdMonitoreoBcp)

                ' This expects at least one row. An empty result raises IndexOutOfRangeException
                ' and no data source is set.
                resultadoAnterior = dsActividadMonitoreo.TblActividadMonitoreo(0).valorExpoRiesgo
                rowResultadoAnterior(dt.Columns(j)) = resultadoAnterior
                j = j + 1
            End If


            'Columna Ponderación de Actividad en el Monitoreo Actual
            If j = dt.Columns.Count - 2 Then

                resultadoAnterior = ""
                'Revisamos si el monitoreo actual existe para la actividad
                Dim valorPonderacion As Decimal = daoActividadMonitoreo.ObtenerPonderacionExpoRiesgoPorActividadSegunCategorias(rowResultadoAnterior(0), IdMonitoreoBcp)

                resultadoAnterior = valorPonderacion
                rowResultadoAnterior(dt.Columns(j)) = resultadoAnterior
                j = j + 1
            End If

            'Columna Ranking de Actividad en el Monitoreo Actual
            If j = dt.Columns.Count - 1 Then

                resultadoAnterior = ""
                'Revisamos si el monitoreo actual existe para la actividad
                Dim valorPonderacion As Decimal = daoActividadMonitoreo.ObtenerRankingExpoRiesgoPorActividadSegunCategorias(rowResultadoAnterior(0), IdMonitoreoBcp)

                resultadoAnterior = valorPonderacion
                rowResultadoAnterior(dt.Columns(j)) = resultadoAnterior
            End If

            dt.Rows.Add(rowResultadoAnterior)
        Next


        'Fila de Suma Totales de Actividad en el Monitoreo Actual agrupado por categoria
        rowCantidadActividadesProcesoCategoria = dt.NewRow()
        resultadoAnterior = ""
        i = 2
        j = 0


        ' i is the data column, starting at the first category column 2, and j is the matching row
        ' of TblCategoriaBcp. Both advance together.
        For intColumnas = 2 To dt.Columns.Count - 4
            _idCategoria = dsCategorias.TblCategoriaBcp(j).idCategoriaBcp
            resultadoAnterior = daoActividadMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAActividad(_idCategoria, IdMonitoreoBcp)
            rowCantidadActividadesProcesoCategoria(i) = resultadoAnterior
            i += 1
            j += 1
        Next


        'Fila de Suma Ponderaciones de Actividad en el Monitoreo Actual agrupado por categoria
        j = 0
        i = 2

        rowPonderacionActividadesProcesoCategoria = dt.NewRow()
        For intColumnas = 2 To dt.Columns.Count - 4
            _idCategoria = dsCategorias.TblCategoriaBcp(j).idCategoriaBcp
            resultadoAnterior = daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(_idCategoria, IdMonitoreoBcp)
            rowPonderacionActividadesProcesoCategoria(i) = resultadoAnterior
            i = i + 1
            j = j + 1
        Next


        'Fila de Suma Rankings de Actividad en el Monitoreo Actual agrupado por categoria
        j = 0
        i = 2

        rowRankingActividadesProcesoCategoria = dt.NewRow()
        For intColumnas = 2 To dt.Columns.Count - 4
            _idCategoria = dsCategorias.TblCategoriaBcp(j).idCategoriaBcp
            resultadoAnterior = daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(_idCategoria, IdMonitoreoBcp)
            rowRankingActividadesProcesoCategoria(i) = resultadoAnterior
            i = i + 1
            j = j + 1
        Next

        ' Summary rows are added after all activity rows, so they print last. Their id and
        ' description columns stay DBNull, and TextBox10 concatenates those fields.
        dt.Rows.Add(rowCantidadActividadesProcesoCategoria)
        dt.Rows.Add(rowPonderacionActividadesProcesoCategoria)
        dt.Rows.Add(rowRankingActividadesProcesoCategoria)

        ' Telerik passes the processing instance as sender, and the data source is set on it
        ' rather than on Me. Me.DataSource stays Nothing, so the event keeps being raised.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge copies the columns and rows of dt into the table named "Table", which DataMember
        ' then selects.
        table.Merge(dt)

        processingReport.DataMember = table.TableName
        processingReport.DataSource = table
    End Sub

    ''' <summary>
    ''' Metodo que inicializa todas las caracteristicas del grafico Exporiesgo Vista
    ''' en tiempo de ejecucion 
    ''' </summary>
    ''' <param name="sender">Recibe un objeto</param>
    ''' <param name="e">Recibe un objeto</param>
    ''' <remarks>Fecha de Modificacion 14/09/2015</remarks>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Dim Series As Telerik.Reporting.Charting.ChartSeries
        Dim item As Telerik.Reporting.Charting.ChartSeriesItem
        Dim indice As Int32
        Dim stringArray As String()
        Dim i As Int32
        Dim str As String

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight

        Chart2.Legend.Visible = False
        Series = New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and the axis items first keeps a repeated NeedDataSource from
        ' stacking items left by a previous run.
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        Series.Name = My.Resources.Idioma.TipoArea
        Series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        Series.Appearance.FillStyle.MainColor = Color.YellowGreen
        Series.Appearance.FillStyle.SecondColor = Color.Green

        Series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight

        Series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        'Definimos la cadena  con la que se formara el eje x
        Dim result As String


        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        ' This is queried by monitoring only; IdEmpresa is not passed.
        Dim dsCategoriaMonitoreo As LogicaNegocio.DsCategoriaMonitoreoBcp = daoActividadMonitoreo.ConsultarFactorExpoDeCategoriasVistaPorActividad(IdMonitoreoBcp)

        Dim cadena As String
        For Each fila As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoriaMonitoreo.TblCategoriaMonitoreoBcp
            'Accedemos a la cadena  con la que se formara el eje x
            Series.AddItem(Convert.ToDouble((fila.ponderacionExpoRiesgo)))
            ' Label rule: of the first four space-separated tokens, keep only those longer than 4
            ' characters, cut to 4. "Riesgo de Proceso Operativo" becomes " Ries Proc Oper", while
            ' a name whose words all have 4 characters or fewer gives an empty label. Split keeps
            ' empty tokens, so a double space uses up one of the four slots.
            result = ""
            cadena = fila.descripcionCategoria
            stringArray = Split(cadena, " ")
            For i = 0 To stringArray.Length - 1

                If stringArray(i) <> "" Then
                    If (i < 4) Then
                        If stringArray(i).Count > 4 Then
                            str = stringArray(i).Remove(4)
                            result &= " " & str
                        End If
                    End If
                End If
            Next

            ' One axis label is added per series item in the same loop, so bar k keeps label k.
            Chart2.PlotArea.XAxis.AddItem(result)

        Next

        indice = 0

        Dim colores As Color() = {Color.PaleGreen, Color.LightBlue, Color.LightYellow, Color.Honeydew, _
                                     Color.Plum, Color.Lavender, Color.Beige, Color.GhostWhite, Color.SeaGreen}
        Dim color2 As Color() = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Yellow, Color.DarkSeaGreen, _
                                    Color.Orchid, Color.Gray, Color.Khaki, Color.CadetBlue, Color.LightSeaGreen}

        ' Both colour arrays hold 9 entries, for indices 0 to 8. The counter resets after the
        ' 9th bar, so the 10th bar takes colour 0 and the cycle continues from there.
        For Each item In Series.Items
            If indice > 8 Then
                indice = 0
            End If
            item.Appearance.FillStyle.MainColor = colores(indice)
            item.Appearance.FillStyle.SecondColor = color2(indice)
            indice = indice + 1
        Next

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show

        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart2.Series.Add(Series)
    End Sub

    ''' <summary>
    ''' Metodo que inicializa todas las caracteristicas del grafico Exporiesgo Vista
    ''' por actividad en tiempo de ejecucion 
    ''' </summary>
    ''' <param name="sender">Recibe un objeto</param>
    ''' <param name="e">Recibe un objeto</param>
    ''' <remarks>Fecha de Modificacion 14/09/2015</remarks>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim Series As Telerik.Reporting.Charting.ChartSeries
        Dim item As Telerik.Reporting.Charting.ChartSeriesItem
        Dim indice As Int32
        Dim stringArray As String()
        Dim i As Int32
        Dim str As String

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight

        Chart1.Legend.Visible = False
        Series = New Telerik.Reporting.Charting.ChartSeries()
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Series.Name = My.Resources.Idioma.TipoArea
        Series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        Series.Appearance.FillStyle.MainColor = Color.YellowGreen
        Series.Appearance.FillStyle.SecondColor = Color.Green

        Series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight

        Series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        'Definimos la cadena  con la que se formara el eje x
        Dim result As String


        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim dsActividadMonitoreo As LogicaNegocio.DsActividadMonitoreo = daoActividadMonitoreo.ConsultarFactorExpoDeActividades(IdMonitoreoBcp)

        Dim cadena As String
        For Each fila As LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadMonitoreo.TblActividadMonitoreo
            'Accedemos a la cadena  con la que se formara el eje x
            Series.AddItem(Convert.ToDouble((fila.ponderacionExpoRiesgo)))
            ' Same label rule as Chart2, applied to descripcionActividad.
            result = ""
            cadena = fila.descripcionActividad
            stringArray = Split(cadena, " ")
            For i = 0 To stringArray.Length - 1

                If stringArray(i) <> "" Then
                    If (i < 4) Then
                        If stringArray(i).Count > 4 Then
                            str = stringArray(i).Remove(4)
                            result &= " " & str
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(result)

        Next

        indice = 0

        Dim colores As Color() = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, _
                                Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim color2 As Color() = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, _
                               Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}

        ' Same 9-entry cycle as Chart2: bar 10 restarts at colour 0.
        For Each item In Series.Items
            If indice > 8 Then
                indice = 0
            End If
            item.Appearance.FillStyle.MainColor = colores(indice)
            item.Appearance.FillStyle.SecondColor = color2(indice)
            indice = indice + 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(Series)

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Int32) As String

        'CargarLicencia
        Dim servicioAdministrador As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dtsL As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' This expects LicenciaAdquirida to return a first table with at least one row holding
        ' nombreEmpresa.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dtsL.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
