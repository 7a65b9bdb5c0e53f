' Builds a bar-chart report of existing protection and residual risk percentages by area, for one
' category within one monitoring, using Telerik Reporting. Callers set IdEmpresa, IdMonitoreoBcp
' and IdCategoriaBcp. Each setter also copies its value into the report parameter of the same
' name. When the report is processed, the NeedDataSource handlers read the category and monitoring
' ids and ask the monitoring service for one row per area. The report body binds to those rows as
' a table, while Chart1 runs the same query again to build two bar series and the area labels.
' Shared functions supply localized captions and company text.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl



Partial Public Class ReportePEPorCategoriaAndArea
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()


        'This call is required by the Telerik Report Designer.
        InitializeComponent()

        ' Leaving the report without a data source at construction makes the NeedDataSource
        ' handler below supply the data at processing time, so the ids set after construction are
        ' the ones used.
        DataSource = Nothing

    End Sub

#Region "Parameters"

#Region "IdEmpresa"
    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The named report parameter is written before the backing field, so the value shown
            ' through ReportParameters and the value read by the data handlers stay the same. This
            ' relies on a parameter named IdEmpresa being defined by InitializeComponent.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Writes to the report parameter by its exact name. Renaming the parameter in the designer
    ''' means changing this string too.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
#End Region

#Region "IdMonitoreoBcp"
    Dim _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(value As Integer)
            ' Same pattern as IdEmpresa: the "IdMonitoreoBcp" parameter and the field both receive
            ' the value.
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub
#End Region

#Region "IdCategoriaBcp"
    Dim _idCategoriaBcp As Integer
    Public Property IdCategoriaBcp() As Integer
        Get
            Return _idCategoriaBcp
        End Get
        Set(value As Integer)
            ' Same pattern: the "IdCategoriaBcp" parameter and the field both receive the value.
            InicializarCategoria(value)
            _idCategoriaBcp = value
        End Set
    End Property

    Protected Sub InicializarCategoria(ByVal IdCategoriaBcp As Integer)
        Me.ReportParameters("IdCategoriaBcp").Value = IdCategoriaBcp
    End Sub
#End Region

#End Region

#Region "Metodos Globales Propios del Reporte"

    ''' <summary>
    ''' Resolves the company configuration service and returns nombreEmpresa from the first
    ''' tblEmpresa row. No return type is declared, so the result is typed Object. An id with no
    ''' company row fails on the row index.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioConfiguracion As IConfiguracionEmpresa

        ServicioConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa = ServicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function

#End Region

#Region "Metodos Globales"

    ''' <summary>
    ''' These shared functions only return localized captions from the Idioma resources, so header
    ''' and column text follow the resource culture.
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

    Public Shared Function ReportePEyRRPorCategoriaAndArea() As String
        Return My.Resources.Idioma.ReportePEyRRPorCategoriaAndArea
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function


#End Region

#Region "Sources"
    ''' <summary>
    ''' Runs when the report has no data source. It reads the current category and monitoring ids,
    ''' so those properties must be set before rendering.
    ''' </summary>
    Private Sub ReportePEPorCategoriaAndArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim ServicioMonitoreoBcp As IMonitoreoBcp
        ServicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)


        Dim Data As New System.Data.DataTable("Table")
        Dim dsProteccion As DsCategoriaMonitoreoBcp = ServicioMonitoreoBcp.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

        ' Merging the typed table into a plain DataTable named "Table" gives the processing report
        ' a data member name that matches the one set next.
        Data.Merge(dsProteccion.TblCategoriaMonitoreoBcp)

        processingReport.DataMember = "Table"
        processingReport.DataSource = Data
    End Sub
#End Region


    ''' <summary>
    ''' Rebuilds Chart1 from scratch on each processing. It clears the old series and x-axis items,
    ''' adds one colored protection bar and one axis label per returned row, then adds a second
    ''' series of residual-risk bars in the same row order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim series As New Telerik.Reporting.Charting.ChartSeries()

        'vaciar las series
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'asignar tipo de barras
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        'tipo y posicion de nombre de valores por barra
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        Dim ServicioMonitoreoBcp As IMonitoreoBcp
        ServicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' p indexes the item just added to the series, so the fill colors are applied to that bar.
        Dim p As Integer = 0
        Dim dsProteccionRiesgo As DsCategoriaMonitoreoBcp = ServicioMonitoreoBcp.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

        For Each value As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsProteccionRiesgo.TblCategoriaMonitoreoBcp
            series.AddItem(System.Convert.ToDouble(value.porcentajePE))

            ' Bars are colored by porcentajePE. For example, 25 is red, 55 is yellow and 90 is
            ' light green. Because the red test comes first, values from 39 to 40 stay red. A
            ' value of 100.01 or more matches no branch.
            If System.Convert.ToDouble(value.porcentajePE) < 40.0 Then
                series(p).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                series(p).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                p = p + 1
            ElseIf 39 < System.Convert.ToDouble(value.porcentajePE) And System.Convert.ToDouble(value.porcentajePE) < 80 Then
                series(p).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                series(p).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                p = p + 1
            ElseIf 79 < System.Convert.ToDouble(value.porcentajePE) And System.Convert.ToDouble(value.porcentajePE) < 100.01 Then
                series(p).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                series(p).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                p = p + 1
            End If

            ' The area name is shortened to fit under the bar. Only the first four space-separated
            ' positions are checked, and empty tokens from repeated spaces still use up a
            ' position. Words of four characters or fewer are dropped, and longer ones are cut to
            ' four. For example, "Recursos Humanos de Planta" becomes " Recu Huma Plan", with a
            ' leading space.
            Dim etiqueta As String = ""
            Dim origen As String = value.nombreArea
            Dim splitarray As String() = Split(origen, " ")
            Dim i As Integer
            For i = 0 To splitarray.Length - 1
                If splitarray(i) <> "" Then
                    If i < 4 Then
                        If System.Linq.Enumerable.Count(Of Char)(splitarray(i)) > 4 Then
                            Dim newString As String = splitarray(i).Remove(4)
                            etiqueta = etiqueta + " " + newString
                        End If
                    End If
                End If
            Next
            ' One axis item is added per row, in the same order as the bars, so labels line up
            ' with the protection and residual-risk values.
            Chart1.PlotArea.XAxis.AddItem(etiqueta)

        Next
        Chart1.Series.Add(series)


        ' The second series uses light fills for residual risk and reads the same dataset again.
        ' This keeps its bar count and order equal to the first series and the axis items.
        Dim series1 As New Telerik.Reporting.Charting.ChartSeries()
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series1.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series1.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        'tipo y posicion de nombre de valores por barra
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        series1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        For Each valuerr As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsProteccionRiesgo.TblCategoriaMonitoreoBcp
            series1.AddItem(System.Convert.ToDouble(valuerr.porcentajeRR))
        Next
        ' With autoscale off, the axis shows the manually added area labels instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!

        ' The labels are placed at a fixed vertical offset of 20 and rotated 290 degrees, so the
        ' shortened names slant under the bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(series1)

    End Sub



    ''' <summary>
    ''' Builds the license line from a fixed prefix, the localized Licencia text, a space, and
    ''' nombreEmpresa. The name is read from the first row of the first table returned by the
    ''' company DAO, so a company with no license row fails on the row index.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim ServicioConfiguracion As IConfiguracionEmpresa
        ServicioConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet

        ds = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Licencia = ("ControlRisk®, " + My.Resources.Idioma.Licencia) + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function


End Class
