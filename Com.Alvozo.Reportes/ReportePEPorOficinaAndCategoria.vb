' Builds a Telerik report of existing protection (PE) and residual risk (RR) for one office, one
' monitoring run and its categories. The three Id properties copy each value into the matching
' report parameter, and the two NeedDataSource handlers read IdOficina and IdMonitoreoBcp. These
' properties must therefore be set before the report is rendered. Both handlers make the same
' service query: one binds its rows as the report's table, and the other turns them into a
' two-series bar chart. Shared functions return localized captions, the company name and the
' licence line.
Imports System.Web
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Drawing
Imports System.Drawing

Partial Public Class ReportePEPorOficinaAndCategoria
    Inherits Telerik.Reporting.Report

#Region "Parametros"
    ''' <summary>
    ''' Each setter writes the report parameter first and then the backing field, so the property
    ''' and ReportParameters always hold the same value.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private _idOficina As Integer
    Public Property IdOficina() As Integer
        Get
            Return _idOficina
        End Get
        Set(ByVal value As Integer)
            InicializarOficina(value)
            _idOficina = value
        End Set
    End Property

    ''' <summary>
    ''' Puts the value into the report parameter of the same name, so report expressions see the
    ''' company chosen through the property.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarOficina(ByVal IdOficina As Integer)
        Me.ReportParameters("IdOficina").Value = IdOficina
    End Sub

#End Region

#Region "Métodos que se utilizan en el reporte"



    ''' <summary>
    ''' Gets the configuration service and loads the company's dataset, then returns nombreEmpresa
    ''' from the first row of tblEmpresa. It has no declared return type, so callers receive an
    ''' Object, and it needs the company to exist.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        Dim nombre As String
        empresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        nombre = empresa.tblEmpresa(0).nombreEmpresa
        Return nombre
    End Function

    ''' <summary>
    ''' Each caption function returns one string from the Idioma resources, so the labels follow the
    ''' resource culture. Some names differ from their keys: PorcentajePE maps to
    ''' ProteccionExistente and CumplPE to PorcCumplimientoReq.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function ReportePEyRRPorOficinaAndCategoria() As String
        Return My.Resources.Idioma.ReportePEyRRPorOficinaAndCategoria
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

#End Region

#Region "metodos que no son utilizados en el reporte"

    ''' <summary>
    ''' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here makes
    ''' the report fetch its rows in the handler below.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.DataSource = Nothing
    End Sub

#End Region


#Region ".:TELERIK:."
#Region "Grafico PE por Oficina"


    ''' <summary>
    ''' Builds the chart on every render: one bar per row for PE, one for RR, and one shortened
    ''' category label per row on the X axis.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Me.Chart1.Legend.Visible = False


        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items stops a second render from stacking bars and labels on
        ' top of earlier ones.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim DsRiesgoDol As DsOficinaMonitoreoBcp
        DsRiesgoDol = monitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(Me.IdOficina, Me.IdMonitoreoBcp)

        ' i is the index of the last added item and picks the bar that the band colours apply to.
        Dim i As Integer = 0
        Dim oficinas As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow
        For Each oficinas In DsRiesgoDol.TblOficinaMonitoreoBcp
            serie.AddItem(Convert.ToDouble(oficinas.porcentajePE))

            ' The first match wins, so the bands are below 40 red, 40 to under 80 yellow, and 80
            ' to 100 green. For example, 35 is red, 55 is yellow and 85 is green.
            If (Convert.ToDouble(oficinas.porcentajePE) < 40.0) Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.Red
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf (39.0 < Convert.ToDouble(oficinas.porcentajePE) And Convert.ToDouble(oficinas.porcentajePE) < 80.0) Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf (79.0 < Convert.ToDouble(oficinas.porcentajePE) And Convert.ToDouble(oficinas.porcentajePE) < 100.01) Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            End If

            ' The label uses at most the first four space-split pieces, counting empty ones. Each
            ' piece longer than four characters is cut to four, and shorter words are dropped.
            ' "Gestion de Recursos Humanos" becomes " Gest Recu Huma", with a leading space.
            Dim etiquetaCategoria As String = ""
            Dim categoriaOriginal As String = oficinas.descripcionCategoria
            Dim splitCategoria As String()
            splitCategoria = Split(categoriaOriginal, " ")
            Dim j As Integer
            For j = 0 To splitCategoria.Length - 1
                If (splitCategoria(j) <> "") Then
                    If (j < 4) Then
                        If (splitCategoria(j).Count > 4) Then
                            Dim categoriaTemp As String
                            categoriaTemp = splitCategoria(j).Remove(4)
                            etiquetaCategoria = etiquetaCategoria & " " & categoriaTemp
                        End If
                    End If
                End If
            Next

            ' One axis item is added per row, in the same order as the PE bars, so labels line up
            ' with bars by position.
            Me.Chart1.PlotArea.XAxis.AddItem(etiquetaCategoria)

        Next
        Me.Chart1.Series.Add(serie)

        ' The second series shows RR with one fixed fill for all bars, and it has no band
        ' colouring.
        Dim serie1 As New Telerik.Reporting.Charting.ChartSeries
        serie1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie1.Appearance.FillStyle.MainColor = Color.Snow
        serie1.Appearance.FillStyle.SecondColor = Color.AliceBlue

        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim oficinas1 As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow
        ' It loops over the same rows in the same order, so each RR bar sits beside the PE bar and
        ' label of its category.
        For Each oficinas1 In DsRiesgoDol.TblOficinaMonitoreoBcp
            serie1.AddItem(Convert.ToDouble(oficinas1.porcentajeRR))
        Next

        ' With auto scale off, the axis shows only the manual labels added above. They are drawn
        ' 20 units down and turned 290 degrees so long labels do not overlap.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Me.Chart1.Series.Add(serie1)


    End Sub


#End Region
#End Region


#Region "Textbox de las fechas"
    ''' <summary>
    ''' Supplies the report's own rows by running the same query as the chart, with the current
    ''' office and monitoring run.
    ''' </summary>
    Private Sub ReportePEPorOficinaAndCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim ds As DsOficinaMonitoreoBcp
        ' sender is the processing instance for this render, so setting its data changes only this
        ' output and not the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim DsAlterRevision As DataTable
        DsAlterRevision = New DataTable("Table")
        ds = monitoreoBcp.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(Me.IdOficina, IdMonitoreoBcp)

        ' Merge copies the typed table's schema and rows into the plain table named "Table", which
        ' is the name DataMember selects.
        DsAlterRevision.Merge(ds.TblOficinaMonitoreoBcp)
        processingReport.DataMember = "Table"
        processingReport.DataSource = DsAlterRevision
    End Sub
#End Region

    ''' <summary>
    ''' Reads the acquired licence through the data-access object and builds a line from a product
    ''' name, the localized licence word and nombreEmpresa. It needs the first table to have at
    ''' least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = _daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Dim textoLicencia As String
        textoLicencia = "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
        Return textoLicencia
    End Function

End Class
