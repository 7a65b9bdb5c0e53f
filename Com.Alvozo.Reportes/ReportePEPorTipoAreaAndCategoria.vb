' Builds a Telerik report of existing protection (PE) and residual risk (RR) percentages per
' category for one area type within one BCP monitoring. Setting IdEmpresa, IdMonitoreoBcp or
' IdTipoArea writes the value into the report parameter of the same name and then into its backing
' field. Both NeedDataSource handlers read IdTipoArea and IdMonitoreoBcp and run the same service
' query, so those two properties must be set before the report is rendered. The report handler
' binds the query's rows as the report data, and the chart handler draws them as two bar series.
' The shared functions return localized captions and text for the company name and license.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing.Printing
Imports System.Linq.Enumerable
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReportePEPorTipoAreaAndCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing field for IdEmpresa; it only changes after the report parameter has been assigned.
    ''' </summary>
    Private _idEmpresa As Integer

    ''' <summary>
    ''' IdEmpresa es el parametro necesario para correr el reporte
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if that assignment throws, the field
            ' keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for IdMonitoreoBcp, read by both data queries.
    ''' </summary>
    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' IdMonitoreoBcp es el parámetro necesario para correr el reporte
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for IdTipoArea, read by both data queries together with IdMonitoreoBcp.
    ''' </summary>
    Private _idTipoArea As Integer
    ''' <summary>
    ''' IdTipoArea es el parámetro necesario para correr el reporte
    ''' </summary>
    Public Property IdTipoArea() As Integer
        Get
            Return _idTipoArea
        End Get
        Set(ByVal value As Integer)
            InicializarTipoArea(value)
            _idTipoArea = value
        End Set
    End Property

    ''' <summary>
    ''' inicializa el parámetro
    ''' </summary>
    ''' <param name="IdEmpresa">id de la empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The string key must match a parameter name in ReportParameters, or this lookup fails.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' inicializa el parámetro
    ''' </summary>
    ''' <param name="IdMonitoreoBcp">id del monitoreo</param>
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    ''' <summary>
    ''' inicializa el parámetro
    ''' </summary>
    ''' <param name="IdTipoArea">id del tipo de area</param>
    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub

    Public Sub New()

        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Muestra el nombre de la empresa
    ''' seleccionada en reporte
    ''' </summary>
    ''' <param name="IdEmpresa">id de la empresa</param>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        ' The company service is looked up each time the function is called.
        Dim configuracionEmpresaBus As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaDs As DsEmpresa = configuracionEmpresaBus.CargarEmpresa(IdEmpresa)

        ' Takes the first row of tblEmpresa, so an id with no matching company makes this indexing
        ' throw. The function has no declared return type, so it returns Object.
        Return empresaDs.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Muestra la descripción de la página actual
    ''' </summary>
    Public Shared Function Pagina() As String

        ' Each of these caption functions returns the string from the Idioma resources for the
        ' current culture.
        Return My.Resources.Idioma.Pagina

    End Function

    ''' <summary>
    ''' Muestra la descripción del nombre de la empresa
    ''' </summary>
    Public Shared Function NombreEmpresa() As String

        Return My.Resources.Idioma.NombreEmpresaShort

    End Function

    ''' <summary>
    ''' Muestra la descripción de la actividad clave
    ''' </summary>
    Public Shared Function ActividadClave() As String

        Return My.Resources.Idioma.Actividad

    End Function

    ''' <summary>
    ''' Muestra la descripción del nivel de riesgo
    ''' </summary>
    Public Shared Function NivelRiesgo() As String

        Return My.Resources.Idioma.NivelRiesgo

    End Function

    ''' <summary>
    ''' Muestra la descripción de la Proteccion Existente 
    ''' </summary>
    Public Shared Function PorcentajePE() As String

        Return My.Resources.Idioma.ProteccionExistente

    End Function

    ''' <summary>
    ''' Muestra la descripción del Riesgo Residual 
    ''' </summary>
    Public Shared Function PorcentajeRR() As String

        Return My.Resources.Idioma.RiesgoResidual

    End Function

    ''' <summary>
    ''' Muestra la descripción del Identificador 
    ''' </summary>
    Public Shared Function Id() As String

        Return My.Resources.Idioma.Id

    End Function

    ''' <summary>
    ''' Muestra la descripción del Reporte 
    ''' </summary>
    Public Shared Function ReportePEyRRPorTipoAreaAndCategoria() As String

        Return My.Resources.Idioma.ReportePEyRRPorTipoAreaAndCategoria

    End Function

    ''' <summary>
    ''' Muestra la descripción de Porcentaje de Cumplimiento de Requerimiento
    ''' </summary>
    Public Shared Function CumplPE() As String

        Return My.Resources.Idioma.PorcCumplimientoReq

    End Function

#Region "Grafico"


    ''' <summary>
    ''' Rebuilds the chart on each data request: a PE series coloured by band and a plain RR series,
    ''' with one abbreviated category label per row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
        Dim sPP As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and axis items stops a repeated request from stacking old bars and
        ' labels on the new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        sPP.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        sPP.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        sPP.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        sPP.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim bcpBus As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' n is the index of the PE item just added; it only moves forward when one of the three
        ' colour bands below matches.
        Dim n As Integer = 0
        ' This is the same query the report's own handler runs, so the bars follow the same row
        ' order as the report rows.
        Dim DsTipoAreaMonitoreoBus As DsTipoAreaMonitoreo = bcpBus.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)
        Dim i As Integer

        For Each row As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In DsTipoAreaMonitoreoBus.TblTipoAreaMonitoreo
            sPP.AddItem(Convert.ToDouble(row.porcentajePE))

            ' Bands, traced with doubles: 39.5 is red, 79.5 is yellow (over 39 and under 80), and
            ' 80 and 100 are green (over 79 and under 100.01).
            If Convert.ToDouble(row.porcentajePE) < 40 Then
                sPP.Item(n).Appearance.FillStyle.MainColor = Color.Red
                sPP.Item(n).Appearance.FillStyle.SecondColor = Color.DarkRed
                sPP.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                n += 1
            ElseIf Convert.ToDouble(row.porcentajePE) > 39 And Convert.ToDouble(row.porcentajePE) < 80 Then
                sPP.Item(n).Appearance.FillStyle.MainColor = Color.Yellow
                sPP.Item(n).Appearance.FillStyle.SecondColor = Color.Gold
                sPP.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                n += 1
            ElseIf Convert.ToDouble(row.porcentajePE) > 79 And Convert.ToDouble(row.porcentajePE) < 100.01 Then
                sPP.Item(n).Appearance.FillStyle.MainColor = Color.LightGreen
                sPP.Item(n).Appearance.FillStyle.SecondColor = Color.Green
                sPP.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                n += 1
            End If

            ' Builds the axis label from the category description. Only words at split indexes 0
            ' to 3 are used, and only those longer than four characters, each cut to its first
            ' four characters and prefixed by a space. For example, "Gestion de Recursos Humanos
            ' Internos" gives " Gest Recu Huma". "de" is too short, and "Internos" sits at index
            ' 4.
            Dim catName As String = ""
            Dim palabras() As String = Split(row.descripcionCategoria, " ")
            For i = 0 To palabras.Length - 1
                Dim resp As String = palabras(i)
                ' Empty entries from repeated spaces are skipped, but they still use up one of the
                ' four word indexes.
                If resp <> "" Then
                    If i < 4 Then
                        ' Count here is the LINQ count of characters, so it equals the word
                        ' length. A word of exactly four letters is dropped.
                        If resp.Count > 4 Then
                            Dim result As String = resp.Remove(4)
                            catName = catName & " " & result
                        End If
                    End If
                End If
            Next
            ' One axis label is added per row, in the same order as the PE items.
            Chart1.PlotArea.XAxis.AddItem(catName)

        Next
        Chart1.Series.Add(sPP)

        ' The RR bars use one fixed colour pair, unlike the banded PE bars.
        Dim sRR As New Telerik.Reporting.Charting.ChartSeries()
        sRR.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        sRR.Appearance.FillStyle.MainColor = Color.Snow
        sRR.Appearance.FillStyle.SecondColor = Color.AliceBlue
        sRR.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        sRR.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        sRR.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' A second pass over the same table adds RR items, so each RR bar sits in the same
        ' position as its PE bar and label.
        For Each row As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In DsTipoAreaMonitoreoBus.TblTipoAreaMonitoreo
            sRR.AddItem(Convert.ToDouble(row.porcentajeRR))
        Next

        ' Label placement is set by hand: automatic positioning is off, labels sit 20 units down
        ' and are rotated 290 degrees so the abbreviated names can fit.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' RR is added after PE, so it is the chart's second series.
        Chart1.Series.Add(sRR)

    End Sub

#End Region

    ''' <summary>
    ''' Evento que invoca al gestor/tipo de resultado correspondiente
    ''' para recuperar la información y asignarla al reporte
    ''' </summary>
    Private Sub ReportePEPorTipoAreaAndCategoria_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource

        ' Binds the data to the processing report passed as sender, not to this definition, so the
        ' binding only applies to the instance being rendered.
        Dim bcpBus As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim ds As New DataTable("Table")

        Dim DsTipoAreaMonitoreoBus As DsTipoAreaMonitoreo = bcpBus.ConsultarProteccionExtenteDeCategoriasPorTipoAreaEnMonitoreoActual(Me.IdTipoArea, Me.IdMonitoreoBcp)

        ' Merge copies both the schema and the rows of the query table into the empty table named
        ' "Table", which DataMember then refers to.
        ds.Merge(DsTipoAreaMonitoreoBus.TblTipoAreaMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = ds

    End Sub

    ''' <summary>
    ''' Reads the license data through DaoEmpresa directly rather than through the company service.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresaBus As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim configuracionEmpresa As DaoEmpresa = New DaoEmpresa()
        Dim ds As DataSet
        ds = configuracionEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Joins the literal prefix, the localized Licencia text and nombreEmpresa from the first
        ' row of the first table. If that table has no rows, the lookup throws.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function


End Class
