' Supplies a Telerik report that charts threats per risk category, split into four residual-risk
' levels, for one company and optionally one macroprocess type. The IdEmpresa and
' IdTipoMacroproceso properties copy their values into report parameters and keep them in fields.
' The report's NeedDataSource handler and the chart's NeedDataSource handler read those fields.
' Both handlers make the same service query: zero in IdTipoMacroproceso selects the consolidated
' query, and any other value filters by that type. The shared functions give labels and titles
' that report expressions can call with the parameter values.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReportePerfilRiesgoRRPorCategoria
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idTipoMacroproceso As Integer

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at processing time, so the
        ' data is loaded only after both IDs have been assigned.
        Me.DataSource = Nothing
    End Sub
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so report expressions and the data
            ' handlers see the same company ID.
            InicializarEmpresa(value)
            _idEmpresa = value

        End Set
    End Property

    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            ' Zero is a valid value here: both data handlers and the title function treat it as
            ' "all macroprocess types".
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value

        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Returns the name from the first row of the company dataset. An ID with no matching company
    ''' leaves the table empty, and Item(0) then throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim EmpresaDestino As DsEmpresa

        EmpresaDestino = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return EmpresaDestino.tblEmpresa.Item(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    ''' <summary>
    ''' Each level-label function makes its own query for the company's inherent-risk table and
    ''' picks a fixed row: 0 for this one, then 1, 2 and 3 for Grave, Alto and Aceptable. The labels
    ''' depend on the row order the service returns and on the table having at least four rows.
    ''' </summary>
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim servicioElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim riesgos As DsRiesgoInherente
        riesgos = servicioElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return riesgos.TblRiesgoInherente.Rows(0)("descripcion")

    End Function

    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim servicioElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim riesgos As DsRiesgoInherente
        riesgos = servicioElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return riesgos.TblRiesgoInherente.Rows(1)("descripcion")

    End Function

    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim servicioElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim riesgos As DsRiesgoInherente
        riesgos = servicioElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return riesgos.TblRiesgoInherente.Rows(2)("descripcion")

    End Function

    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim servicioElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim riesgos As DsRiesgoInherente
        riesgos = servicioElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return riesgos.TblRiesgoInherente.Rows(3)("descripcion")

    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
    ''' <summary>
    ''' Takes an untyped argument so a report expression can pass the parameter value directly. For
    ''' 5, the name of macroprocess type 5 is loaded and put into the {0} slot of the per-type title
    ''' format. For 0, the fixed consolidated title is returned.
    ''' </summary>
    Public Shared Function ReportePerfilRiesgoCategoria(ByVal IdTipoMacroproceso) As String
        If IdTipoMacroproceso <> 0 Then
            Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim TipoProcesoDestino As DsTipoMacroproceso
            Dim NombreTipoProceso As String
            TipoProcesoDestino = servicioConfiguracionEmpresa.CargarTipoMacroproceso(CInt(IdTipoMacroproceso))

            NombreTipoProceso = TipoProcesoDestino.TblTipoMacroproceso.Item(0).NOMBRETIPO

            Return String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorCategoriaAndTipoProceso, NombreTipoProceso)
        Else
            Return My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorCategoria
        End If
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim tituloCategoria As String
        ' The legend position and marker are set although the legend is then hidden, so
        ' re-enabling it only needs the Visible flag.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Me.Chart1.Legend.Visible = False
        Me.Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        'Borre las series para luego poder adicionarlas con los valores de la BD
        Me.Chart1.Series.Clear()

        'Borre los datos x para luego poder cargarlos con los datos de categorias riesgos
        Me.Chart1.PlotArea.XAxis.Clear()


        ' Four bar series are built, one per level, in the same order as the label functions.
        ' Their item values come from the matching totalAmenazas columns of each row.
        Dim auxChartSeries1 As New Telerik.Reporting.Charting.ChartSeries
        Dim auxChartSeries2 As New Telerik.Reporting.Charting.ChartSeries
        Dim auxChartSeries3 As New Telerik.Reporting.Charting.ChartSeries
        Dim auxChartSeries4 As New Telerik.Reporting.Charting.ChartSeries
        auxChartSeries1.Name = My.Resources.Idioma.MuyAlto
        auxChartSeries1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        auxChartSeries1.Appearance.FillStyle.MainColor = Color.Red
        auxChartSeries1.Appearance.FillStyle.SecondColor = Color.DarkRed

        ' Unlike the other three series, this name is a literal rather than a resource string.
        auxChartSeries2.Name = "Grave"
        auxChartSeries2.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        auxChartSeries2.Appearance.FillStyle.MainColor = Color.Orange
        auxChartSeries2.Appearance.FillStyle.SecondColor = Color.DarkOrange

        auxChartSeries3.Name = My.Resources.Idioma.Alto
        auxChartSeries3.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        auxChartSeries3.Appearance.FillStyle.MainColor = Color.Yellow
        auxChartSeries3.Appearance.FillStyle.SecondColor = Color.Yellow

        auxChartSeries4.Name = My.Resources.Idioma.Aceptable
        auxChartSeries4.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        auxChartSeries4.Appearance.FillStyle.MainColor = Color.Green
        auxChartSeries4.Appearance.FillStyle.SecondColor = Color.Green

        ' This is the same query as in the report's NeedDataSource handler, so the chart bars and
        ' the report's detail rows come from identical data.
        Dim consolidadoRRServicio As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)


        'se valida si el item sleecionado es 'consolidados' que se verá reflejado con el entero cero.
        Dim dsPerfil As DsRangoPeridaPerfil
        If (Not IdTipoMacroproceso = 0) Then
            dsPerfil = consolidadoRRServicio.ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)


        Else
            dsPerfil = consolidadoRRServicio.ConsultarAmenazasPorNivelRRCategoria(Me.IdEmpresa)

        End If
        Dim auxEtiqueta As String
        ' i counts rows processed so far. Because AddItem appends, Items(i) is the item just added
        ' to each series, and it lines up with the X-axis label added for the same row.
        Dim i As Integer = 0
        Dim j As Integer

        For Each fila As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerfil.TblRangoPerdidaPerfil.Rows
            auxEtiqueta = ""

            'cortar a 4 caracteres las palabras que tengan un mayor numero de caracteres que 4 en el string
            tituloCategoria = fila.descripcionCategoria
            Dim arregloPalabras As String() = Split(tituloCategoria, " ")
            Dim NuevoArreglo As String

            ' Only words in the first four positions of the split are considered, and empty
            ' entries from double spaces still take a position. A word is kept only if it is
            ' longer than four characters, and it is then cut to four. For example, "Riesgo de
            ' mercado externo" becomes " Ries merc exte": "de" is dropped, and the label starts
            ' with a space.
            For j = 0 To arregloPalabras.Length - 1
                If (arregloPalabras(j) <> "") Then

                    If (j < 4) Then

                        If (arregloPalabras(j).Count > 4) Then

                            NuevoArreglo = arregloPalabras(j).Remove(4)
                            auxEtiqueta = auxEtiqueta + " " + NuevoArreglo

                        End If
                    End If
                End If
            Next


            ' Each row adds one X-axis category and one bar to every series, so all four series
            ' end with as many items as the axis has labels.
            Me.Chart1.PlotArea.XAxis.AddItem(auxEtiqueta)
            auxChartSeries1.AddItem(CDbl(fila.totalAmenazasMuyAlto))

            ' Colours are also set on each item, matching the series colours, so each bar keeps
            ' the level's colour regardless of per-item styling defaults.
            auxChartSeries1.Items.Item(i).Appearance.FillStyle.MainColor = Color.Red
            auxChartSeries1.Items.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed

            auxChartSeries2.AddItem(CDbl(fila.totalAmenazasGrave))
            auxChartSeries2.Item(i).Appearance.FillStyle.MainColor = Color.Orange
            auxChartSeries2.Item(i).Appearance.FillStyle.SecondColor = Color.DarkOrange

            auxChartSeries3.AddItem(CDbl(fila.totalAmenazasAlto))
            auxChartSeries3.Items.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
            auxChartSeries3.Items.Item(i).Appearance.FillStyle.SecondColor = Color.Yellow

            auxChartSeries4.AddItem(CDbl(fila.totalAmenazasAceptable))
            auxChartSeries4.Items.Item(i).Appearance.FillStyle.MainColor = Color.Green
            auxChartSeries4.Items.Item(i).Appearance.FillStyle.SecondColor = Color.DarkGreen

            i = i + 1
        Next

        ' Turning off auto-scaling keeps the axis to the category labels added above instead of
        ' generated numeric ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' The fixed Y offset together with the 290-degree rotation places the slanted labels below
        ' the axis line.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series are added only after all items are filled, and in level order, which sets the
        ' order of the bars in each category group.
        Me.Chart1.Series.Add(auxChartSeries1)
        Me.Chart1.Series.Add(auxChartSeries2)
        Me.Chart1.Series.Add(auxChartSeries3)
        Me.Chart1.Series.Add(auxChartSeries4)


    End Sub

    Private Sub ReportePerfilRiesgoRRPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim consolidadoRRServicio As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        ' The sender is the processing instance of the report, so the data source is set on it
        ' rather than on this definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim TblPerfilDatos As DataTable = New DataTable("Table")
        Dim dsPerfil As DsRangoPeridaPerfil


        If (Not IdTipoMacroproceso = 0) Then
            dsPerfil = consolidadoRRServicio.ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)


        Else
            dsPerfil = consolidadoRRServicio.ConsultarAmenazasPorNivelRRCategoria(Me.IdEmpresa)

        End If

        ' Merge copies the typed table's schema and rows into a plain DataTable named "Table",
        ' matching the DataMember set next.
        TblPerfilDatos.Merge(dsPerfil.TblRangoPerdidaPerfil)


        processingReport.DataMember = "Table"
        processingReport.DataSource = TblPerfilDatos

    End Sub

    ''' <summary>
    ''' The licence text uses the nombreEmpresa column of the first row of the first table returned
    ''' by LicenciaAdquirida, appended after a fixed prefix and the localized licence word.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa()
        Dim dsLicencia As System.Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
