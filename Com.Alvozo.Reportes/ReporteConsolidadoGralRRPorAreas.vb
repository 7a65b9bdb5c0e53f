' Builds a report of consolidated residual risk by organizational area, for either a whole company
' or one macroprocess type, with a detail table and two bar charts. Setting IdEmpresa and
' IdTipoMacroproceso copies each value into the report parameter of the same name and into a
' field. Each NeedDataSource handler reads those fields and runs its own query against the
' consolidated risk service. A macroprocess type of 0 selects the general query, and any other
' value selects the per-type query. The shared functions return localized texts, the company name
' and the license line.
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.Reportes.My.Resources
Imports System.Drawing
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

''' <summary>
''' Reporte de los resultados consolidados del Riesgo Residual Por Áreas
''' </summary>
''' <remarks>Reporte 6 de la opción Consolidado de Riesgos</remarks>
Partial Public Class ReporteConsolidadoGralRRPorAreas

#Region "Propiedades"

    Private _idEmpresa As Integer
    Private _idTipoMacroproceso As Integer

    ''' <summary>
    ''' The setter writes the report parameter before it stores the field, so the parameter and the
    ''' property always hold the same value.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(value As Integer)
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarTipoMacroproceso(IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

#End Region

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
        ' The data is loaded later, when the NeedDataSource event fires, and not bound at design
        ' time.
        Me.DataSource = Nothing
    End Sub

#Region "Funciones"

    ''' <summary>
    ''' Devuelve el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        ' The company is loaded through the service locator, and its name comes from the first row
        ' of tblEmpresa. If the company has no row, the call fails.
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        Dim nombre As Object
        nombre = empresa.tblEmpresa.Item(0).nombreEmpresa
        Return nombre
    End Function

    ''' <summary>
    ''' Devuelve el texto de página
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        Return Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Area() As String
        Return Idioma.AreaOrganizacional
    End Function

    Public Shared Function TotalAmenazas() As String
        Return Idioma.TotalAmenazas
    End Function

    Public Shared Function Id() As String
        Return Idioma.Id
    End Function

    Public Shared Function Areas() As String
        Return Idioma.AreasOrganizacionales
    End Function

    Public Shared Function PorcentajePe() As String
        Return Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return Idioma.PorcentajeRR
    End Function

    Public Shared Function PE() As String
        Return Idioma.ProteccionExistente
    End Function

    Public Shared Function RR() As String
        Return Idioma.RiesgoResidual
    End Function


    ''' <summary>
    ''' The parameter is an Object and is compared with 0 by late binding. For a nonzero value the
    ''' macroprocess type's name is loaded and placed into the per-type title template. For 0 the
    ''' fixed general title is returned.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualAreas(ByVal IdTipoMacroproceso As Object) As String
        If IdTipoMacroproceso <> 0 Then
            Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim nombre As String
            Dim tipoMacro As DsTipoMacroproceso = servicioEmpresa.CargarTipoMacroproceso(IdTipoMacroproceso)
            nombre = tipoMacro.TblTipoMacroproceso.Item(0).NOMBRETIPO
            Return String.Format(IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualAreas, nombre)
        Else
            Return IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualAreas
        End If

    End Function

#End Region

    ''' <summary>
    ''' Carga la fuente de datos del reporte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ReporteConsolidadoGralRRPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        ' The processing report passed as sender is bound, not the definition, so each rendering
        ' gets its own table.
        Dim servicioConsolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim AreasColectadas As DsAreaOrganizacional
        Dim tabla As DataTable
        Dim reporte As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        ' The table is named "Table" to match the DataMember set below. If one name changes
        ' without the other, the binding breaks.
        tabla = New DataTable("Table")

        If IdTipoMacroproceso <> 0 Then
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(IdEmpresa, IdTipoMacroproceso)
        Else
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorArea(IdEmpresa)
        End If

        ' Merge copies the rows and columns of the area table returned by the service into the
        ' local table.
        tabla.Merge(AreasColectadas.TblAreaOrganizacional)
        reporte.DataMember = "Table"
        reporte.DataSource = tabla
    End Sub

#Region "Gráficas"
    ''' <summary>
    ''' Método que carga los elementos de la figura (fuente de datos, colores y dimensiones)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Draws one 100% stacked bar per area. The lower part is the existing-protection
        ' percentage and the upper part is the residual-risk percentage. For PE 70 and RR 30, the
        ' bar shows 70% and 30%.
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.TopLeft

        Chart1.Legend.Visible = False

        Dim serie1 As New ChartSeries()

        ' The series and the axis labels are cleared first so that a second firing of the event
        ' does not add duplicate bars or labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie1.Type = ChartSeriesType.StackedBar100

        serie1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim areas As String

        ' This query is separate from the one in the report's NeedDataSource handler, so the chart
        ' and the table each read the data on their own.
        Dim servicioConsolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim AreasColectadas As DsAreaOrganizacional

        If IdTipoMacroproceso <> 0 Then
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(IdEmpresa, IdTipoMacroproceso)
        Else
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorArea(IdEmpresa)
        End If

        Dim nombreCompleto As String
        Dim valor As Integer = 0
        Dim contador As Integer
        Dim NombreArea As String
        Dim nombreCortoArea() As String

        ' Each row adds one PE item and one X-axis label in the same order, which keeps each label
        ' under its own bar.
        For Each areaOrganizacional As DsAreaOrganizacional.TblAreaOrganizacionalRow In AreasColectadas.TblAreaOrganizacional

            serie1.AddItem(areaOrganizacional.porcentajePE)

            ' The PE value picks the bar color. Below 40 is red, from 40 up to below 80 is yellow,
            ' and from 80 up to below 100.01 is green. For example, 39.5 is red and 79.5 is
            ' yellow. The counter valor points at the item that was just added.
            If (areaOrganizacional.porcentajePE < 40) Then
                serie1.Item(valor).Appearance.FillStyle.MainColor = Color.Red
                serie1.Item(valor).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the text color for the whole series, not for the single item.
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                valor = valor + 1
            ElseIf (39 < areaOrganizacional.porcentajePE And areaOrganizacional.porcentajePE < 80) Then
                serie1.Item(valor).Appearance.FillStyle.MainColor = Color.Yellow
                serie1.Item(valor).Appearance.FillStyle.SecondColor = Color.Gold
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                valor = valor + 1
            ElseIf (79 < areaOrganizacional.porcentajePE And areaOrganizacional.porcentajePE < 100.01) Then
                serie1.Item(valor).Appearance.FillStyle.MainColor = Color.LightGreen
                serie1.Item(valor).Appearance.FillStyle.SecondColor = Color.Green
                serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                valor = valor + 1
            End If

            ' The short label keeps the first four characters of each word longer than four
            ' characters, among the first four space-separated tokens. "Gerencia de Tecnologia
            ' Informatica" becomes " Gere Tecn Info", with a leading space. Empty tokens from
            ' repeated spaces still count toward the four.
            nombreCompleto = ""
            NombreArea = areaOrganizacional.nombreArea
            nombreCortoArea = Split(NombreArea, " ")

            For contador = 0 To nombreCortoArea.Length - 1
                If (nombreCortoArea(contador) <> "") Then
                    If (contador < 4) Then
                        ' Count here is the LINQ character count of the string. Words of four
                        ' characters or fewer are left out of the label entirely.
                        If (nombreCortoArea(contador).Count > 4) Then
                            areas = nombreCortoArea(contador).Remove(4)
                            nombreCompleto = nombreCompleto + " " + areas
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(nombreCompleto)

        Next

        ' The first series is already held by the chart, so the variable can now be reused for the
        ' residual-risk series.
        Chart1.Series.Add(serie1)

        serie1 = New ChartSeries()

        ' This series has the same type as the PE series, so each RR value stacks on the PE bar of
        ' the same area. Both are scaled so that the bar adds up to 100%.
        serie1.Type = ChartSeriesType.StackedBar100
        serie1.Appearance.FillStyle.MainColor = Color.Snow
        serie1.Appearance.FillStyle.SecondColor = Color.AliceBlue

        serie1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' The RR items are added in the same row order as the PE items, so each stack belongs to
        ' one area.
        For Each valores As DsAreaOrganizacional.TblAreaOrganizacionalRow In AreasColectadas.TblAreaOrganizacional
            serie1.AddItem(valores.porcentajeRR)
        Next

        ' Automatic label placement is turned off. The labels are moved down by 20 and rotated to
        ' 290 degrees so that many area names fit under the bars.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie1)

    End Sub

    ''' <summary>
    ''' Método que carga los elementos de la figura (fuente de datos, colores y dimensiones)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        ' Draws one plain stacked bar per area with its total number of threats. There is a single
        ' series, so the bars are not normalized.
        Chart2.Legend.Appearance.Position.AlignedPosition = AlignedPositions.TopLeft

        Chart2.Legend.Visible = False

        Dim serie1 As New ChartSeries()

        ' Clearing the series and axis first keeps a repeated event from duplicating bars or
        ' labels.
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        serie1.Type = ChartSeriesType.StackedBar
        serie1.Appearance.FillStyle.MainColor = Color.LightBlue
        serie1.Appearance.FillStyle.SecondColor = Color.Blue

        serie1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim areas As String

        ' The data is queried again here, chosen by IdTipoMacroproceso in the same way as for the
        ' table and the first chart.
        Dim servicioConsolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim AreasColectadas As DsAreaOrganizacional

        If IdTipoMacroproceso <> 0 Then
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(IdEmpresa, IdTipoMacroproceso)
        Else
            AreasColectadas = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorArea(IdEmpresa)
        End If

        Dim nombreCompleto As String
        Dim valor As Integer = 0
        Dim contador As Integer
        Dim nombreArea As String
        Dim nombreCortoArea() As String

        For Each areaOrganizacional As DsAreaOrganizacional.TblAreaOrganizacionalRow In AreasColectadas.TblAreaOrganizacional
            ' The threat total is converted to Double before it is added as the item value.
            serie1.AddItem(CDbl(areaOrganizacional.TotalAmenazas))

            ' The short label is built with the same rule as the first chart: up to four leading
            ' tokens, each longer than four characters and cut to four characters.
            nombreCompleto = ""
            nombreArea = areaOrganizacional.nombreArea
            nombreCortoArea = Split(nombreArea, " ")

            For contador = 0 To nombreCortoArea.Length - 1
                If (nombreCortoArea(contador) <> "") Then
                    If (contador < 4) Then
                        If (nombreCortoArea(contador).Count > 4) Then
                            areas = nombreCortoArea(contador).Remove(4)
                            nombreCompleto = nombreCompleto + " " + areas
                        End If
                    End If
                End If
            Next

            Chart2.PlotArea.XAxis.AddItem(nombreCompleto)

        Next

        ' The axis labels use the same manual placement as the first chart: no auto position,
        ' offset 20, rotated to 290 degrees.
        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart2.Series.Add(serie1)

    End Sub
#End Region

    ''' <summary>
    ''' Builds the license footer from the first row of the first table returned by
    ''' LicenciaAdquirida for the company. The text is a fixed product prefix with the registered
    ''' mark, then the localized license word, then nombreEmpresa. The call fails if that dataset
    ''' has no rows.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()

        Dim empresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The + operator joins the literal strings, and & appends the column value, which is an
        ' Object, as text.
        Dim retorno As String = "ControlRisk" + "®, " + Idioma.Licencia + " " & empresa.Tables(0).Rows(0).Item("nombreEmpresa")

        Return retorno
    End Function

End Class
