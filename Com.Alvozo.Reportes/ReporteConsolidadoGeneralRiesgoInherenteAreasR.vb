' Builds a Telerik report that consolidates inherent risk by organizational area for one company.
' When a process type is given, it limits the data to that type; otherwise it covers all areas.
' The IdEmpresa and IdTipoProceso properties write their values into the report parameters and
' also set which consolidation query runs. The report body and both charts each fetch the same
' area dataset on their own NeedDataSource events. The shared functions supply localized captions,
' the title and the license line for report expressions.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Linq
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteAreasR
    Inherits Telerik.Reporting.Report
    ' Gestión de propiedades
    Dim _idEmpresa As Integer
    Dim _idTipoProceso As Integer
    ''' <summary>
    ''' DataSource is cleared after InitializeComponent so that Telerik raises NeedDataSource, which
    ''' supplies the data when the report is processed.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.DataSource = Nothing
    End Sub
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field. The NeedDataSource
            ' handlers read the field, so set these properties before rendering, or the handlers
            ' query with 0.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            Me.InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property
    ' Inicialización de aspectos generales
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub
    ' Funciones del reporte
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim data = config.CargarEmpresa(IdEmpresa)
        Return data.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' These shared functions only return localized resource strings, so layout expressions can
    ''' show captions in the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function Areas() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        ' Chart2 plots the total threats per area as bars in a single light-blue series.
        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart2.Legend.Visible = False

        ' Series and axis items are cleared first because the handler can run again on the same
        ' chart item, and new bars and labels would otherwise pile up after the old ones.
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()
        Dim serie As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries

        serie.Name = "Areas"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim etiqueta As String
        Dim consolidado As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)

        Dim dataAreas As DsAreaOrganizacional
        ' An IdTipoProceso of 0 means "no process type filter", so the general per-area query is
        ' used instead.
        If IdTipoProceso <> 0 Then
            dataAreas = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(IdTipoProceso, IdEmpresa)
        Else
            dataAreas = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(IdEmpresa)
        End If

        ' Each row adds one bar and one X-axis label in the same order, so label n stays paired
        ' with bar n.
        For Each dr As DsAreaOrganizacional.TblAreaOrganizacionalRow In dataAreas.TblAreaOrganizacional.Rows
            serie.AddItem(dr.TotalAmenazas)
            etiqueta = ""

            Dim numCad As String
            Dim cadena As String = dr.nombreArea
            Dim A() As String
            Dim i As Integer
            ' The label shortens the area name. It keeps only words at split positions 0 to 3 that
            ' are longer than four characters and cuts each of them to four characters. For
            ' example, "Gestion de Talento Humano" gives " Gest Tale Huma": "de" is dropped and
            ' there is a leading space. Empty entries from double spaces still use up a position,
            ' and a name with no long word gives an empty label.
            A = Split(cadena, " ")
            For i = 0 To A.Length - 1
                If A(i) <> "" Then
                    If i < 4 Then
                        If A(i).Count > 4 Then
                            numCad = A(i).Remove(4)
                            etiqueta = etiqueta & " " & numCad
                        End If
                    End If
                End If
            Next
            Chart2.PlotArea.XAxis.AddItem(etiqueta)
        Next


        ' Automatic label placement is turned off. The labels are placed 20 units down and rotated
        ' to 290 degrees so the short names stay readable under narrow bars.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart2.Series.Add(serie)
    End Sub
    ''' <summary>
    ''' Returns the report title. For a nonzero process type, it loads that macroprocess type and
    ''' inserts the name of its first row into the formatted title. It throws if no row is found.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteAreas(ByVal IdTipoProceso As Integer) As String
        Try
            If IdTipoProceso <> 0 Then
                Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
                Dim data = config.CargarTipoMacroproceso(IdTipoProceso)
                Dim nombreTipoProceso = data.TblTipoMacroproceso(0).NOMBRETIPO
                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoPorcesoRiesgoInherenteAreas, nombreTipoProceso)
            Else
                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteAreas
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Feeds the report body from the same query the charts use. The sender is the processing
    ''' instance, so the data is bound to this run and not to the report definition.
    ''' </summary>
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteAreasR_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consolidado As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge copies both the schema and the rows of TblAreaOrganizacional into this empty
        ' table. DataMember must match the table name "Table".
        Dim table = New DataTable("Table")
        Dim datos As DsAreaOrganizacional
        If IdTipoProceso <> 0 Then
            datos = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(IdTipoProceso, IdEmpresa)
        Else
            datos = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(IdEmpresa)
        End If
        table.Merge(datos.TblAreaOrganizacional)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    ''' <summary>
    ''' Chart1 plots each area's inherent risk value. Each bar is colored by the level the data
    ''' layer reports for that row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serie As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries

        serie.Name = "Areas"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim etiqueta As String
        Dim numCad As String

        ' item tracks the index of the point just added, so serie.Item(item) recolors that bar.
        ' Every branch increments it, including unknown levels, so the index never falls behind
        ' the rows.
        Dim item As Integer = 0
        Dim consolidado As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)

        Dim dataAreas As DsAreaOrganizacional
        If IdTipoProceso <> 0 Then
            dataAreas = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(IdTipoProceso, IdEmpresa)
        Else
            dataAreas = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(IdEmpresa)
        End If

        For Each dr As DsAreaOrganizacional.TblAreaOrganizacionalRow In dataAreas.TblAreaOrganizacional.Rows
            serie.AddItem(dr.valorRiesgoInherente)
            ' Only the exact values "rojo", "amarillo" and "verde" change the fill. Any other
            ' level keeps the series' default colors.
            If dr.colorNivel = "rojo" Then
                serie.Item(item).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serie.Item(item).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                item += 1
            ElseIf dr.colorNivel = "amarillo" Then
                serie.Item(item).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serie.Item(item).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

                item += 1
            ElseIf dr.colorNivel = "verde" Then
                serie.Item(item).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serie.Item(item).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

                item += 1
            Else
                item += 1
            End If
            etiqueta = ""
            Dim cadena As String = dr.nombreArea
            Dim i As Integer
            ' The same four-word, four-character abbreviation as Chart2 is used, so both charts
            ' show matching axis labels for each area.
            Dim A() As String = Split(cadena, " ")
            For i = 0 To A.Length - 1
                If A(i) <> "" Then
                    If i < 4 Then
                        If A(i).Count > 4 Then
                            numCad = A(i).Remove(4)
                            etiqueta = etiqueta & " " & numCad
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next
        ' The axis settings repeat Chart2's so the two charts line up visually in the report.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)

    End Sub
    ''' <summary>
    ''' Builds the footer license line from the first row of the license query's first table. It
    ''' throws if that table has no rows.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim data = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & data.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
