' Builds a report of the porcentajePE and porcentajeRR values for each area returned by one
' business-service query, shown both as report rows and as a two-series bar chart. Setting
' IdEmpresa and IdMonitoreoBcp copies each value into a report parameter and its backing field.
' Both NeedDataSource handlers read those fields and run the same query, so both properties must
' be set before rendering. The shared functions return localized captions and company or license
' text for use in report expressions.
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Windows
Imports System.Drawing

Partial Public Class ReportePEPorArea

#Region "Variables"
    ''' <summary>
    ''' Backing fields that both NeedDataSource handlers read when they query the service.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer

#End Region

    Public Sub New()
        InitializeComponent()
        ' With no data source assigned, rows come only from the NeedDataSource handler below.
        Me.DataSource = Nothing
    End Sub

#Region "Propiedades a tabular"
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so both hold the same value once
            ' the setter returns.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            Me.InicializarMonitoreo(value)
            Me._idMonitoreoBcp = value
        End Set
    End Property

#End Region

#Region "Métodos"
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The indexer looks up the parameter by name, so "IdEmpresa" must match a parameter
        ' defined on the report.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub
#End Region

#Region "Metodos Expresiones Data"
    ''' <summary>
    ''' Has no declared return type, so it returns Object. It reads nombreEmpresa from the first row
    ''' only, and indexing row 0 throws if the company lookup returns no rows.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim consultoriaEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa = consultoriaEmpresa.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These caption functions read the resource class, so the text follows the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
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
    Public Shared Function ReportePEyRRPorArea() As String
        Return My.Resources.Idioma.ReportePEyRRPorArea
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
#End Region

#Region "Carga de datos"
    ''' <summary>
    ''' Builds the chart from scratch on each request: series 1 holds porcentajePE bars coloured by
    ''' band, and series 2 holds porcentajeRR bars in fixed colours. An axis label is added for each
    ''' row, in the same order as the items.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomLeft
        Chart1.Legend.Visible = False
        Dim serie As New ChartSeries
        ' Clearing series and axis items stops a second data request from stacking old bars and
        ' labels on the new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Type = ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim negocio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMonitoreoBcp As DsAreaMonitoreoBcp = negocio.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)
        ' i is the index of the item just added. It advances only when one of the three bands
        ' matches, so it stays aligned while every value is within 0 to 100.01.
        Dim i As Int32 = 0
        For Each rowArea As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsMonitoreoBcp.TblAreaMonitoreoBcp
            serie.AddItem(Convert.ToDouble(rowArea.porcentajePE))
            ' Bands: below 40 is red, 40 up to just under 80 is yellow, and 80 to 100.01 is green.
            ' For example, 39.5 takes the first branch, 79.9 is yellow and 100 is green.
            If Convert.ToDouble(rowArea.porcentajePE) < 40 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Red
                serie(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf 39 < Convert.ToDouble(rowArea.porcentajePE) And Convert.ToDouble(rowArea.porcentajePE) < 80 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Yellow
                serie(i).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf 79 < Convert.ToDouble(rowArea.porcentajePE) And Convert.ToDouble(rowArea.porcentajePE) < 100.01 Then
                serie(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(i).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            End If
            Dim control As Integer
            Dim areaName As String = ""
            Dim str As String = rowArea.nombreArea
            Dim palabras() As String = Split(str, " ")
            ' Only the first four words are considered. A word longer than four characters is cut
            ' to four and added with a leading space, and shorter words are dropped. For example,
            ' "Gestión de Recursos Humanos" gives " Gest Recu Huma".
            For control = 0 To palabras.Length - 1
                If palabras(control) <> "" AndAlso control < 4 Then
                    If Linq.Enumerable.Count(Of Char)(palabras(control)) > 4 Then
                        Dim str2 As String = palabras(control).Remove(4)
                        areaName = areaName & " " & str2
                    End If
                End If
            Next
            ' Each row adds one label, in the same order as the bar items, so labels and bars line
            ' up.
            Chart1.PlotArea.XAxis.AddItem(areaName)
        Next

        Chart1.Series.Add(serie)

        ' A new instance replaces the reference, so the first series already added to the chart
        ' keeps its own items and colours.
        serie = New ChartSeries
        serie.Type = ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each rowArea As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsMonitoreoBcp.TblAreaMonitoreoBcp
            serie.AddItem(Convert.ToDouble(rowArea.porcentajeRR))
        Next
        ' Automatic label placement is turned off so that the rotated labels (290 degrees) sit at
        ' Y offset 20 below the axis.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' The sender is the processing instance of the report, so the data is set on it rather than on
    ''' the report definition.
    ''' </summary>
    Private Sub ReportePEPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim negocio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        Dim procesador = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt = New DataTable("Table")

        Dim dsMonitoreoBcp = negocio.ConsultarProteccionExtenteDeAreasEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)

        ' Merge copies the typed table's columns and rows into the untyped table named "Table",
        ' which DataMember then selects.
        dt.Merge(dsMonitoreoBcp.TblAreaMonitoreoBcp)

        procesador.DataMember = "Table"
        procesador.DataSource = dt
    End Sub

    ''' <summary>
    ''' Returns a fixed product prefix, the localized license caption and nombreEmpresa from the
    ''' first row of the first table returned by LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim consultoriaEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empr As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ctrl As DataSet = empr.LicenciaAdquirida(IdEmpresa)
        Dim cadena As String = "ControlRisk®, " & My.Resources.Idioma.Licencia & " "
        Return cadena & ctrl.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region

End Class
