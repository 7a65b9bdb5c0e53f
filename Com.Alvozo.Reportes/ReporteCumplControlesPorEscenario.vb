' Builds a Telerik report on how far controls are met in each scenario of one audit plan, with a
' bar chart and a detail table. Setting IdPlanAuditoria and IdEmpresa writes each value into the
' matching report parameter and also stores it in a field. IdPlanAuditoria must be set before
' rendering, because both data-source handlers query the audit service with it. The chart handler
' shows two bar series, existing protection and residual risk, one bar per scenario row. The
' report handler hands the same rows to the report as a plain table. Shared functions return
' localized label strings and company or license text.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteCumplControlesPorEscenario
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Backing value read by both NeedDataSource handlers when they query the audit service.
    ''' </summary>
    Private _idPlanAuditoria As Integer

    Private _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field is stored, so the parameter and the
            ' property always carry the same plan id.
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdPlanAuditoria: the IdEmpresa report parameter is written first,
            ' then the field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        ' Gets the company configuration service, loads that company's dataset and returns the
        ' name from its first row; an id with no company row fails on the index.
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The shared label functions below need no report instance and return the resource string for
    ''' the current resource culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorEscenario() As String
        Return My.Resources.Idioma.ReporteCumplControlesPorEscenario
    End Function

    '---encabezado
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function PorcentajeCumplimiento() As String
        Return My.Resources.Idioma.PorcentajeCumplimiento
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    '---tablabody
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Construye la grafica
    ''' </summary>
    ''' <remarks>
    ''' requiere  agregar reference a logicanegocio y AccesoDatosImpl
    ''' </remarks>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        '----------------------------------------------------------------------------------------
        'LEGEND
        CType(Me.Chart1.Legend, Charting.ExtendedLabel).Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.TopLeft
        'ocultar leyenda
        'si se omite el titulo en su llenado, Telerik lo pone automaticamente
        '"Serie 1, Serie 2"
        Me.Chart1.Legend.Visible = False
        '----------------------------------------------------------------------------------------
        Dim cn As IAuditoriaSGR
        ' One series variable is filled with existing protection per scenario and added, then
        ' replaced by a new instance for residual risk.
        Dim serie As New Charting.ChartSeries
        ' Position of the bar just added, so its fill colours can be set through the series
        ' indexer.
        Dim cont As Integer
        'se limpia la grafica
        Me.Chart1.Series.Clear()
        ' Clearing series and axis items first keeps bars and labels from piling up if the event
        ' fires again on the same chart.
        Me.Chart1.PlotArea.XAxis.Clear()

        '----------------------------------------------------------------------------------------
        'serie 1
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        cn = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim ds As LogicaNegocio.DsEstudioEscenario
        Dim rowdetalleEstudio As LogicaNegocio.DsEstudioEscenario.TblEstudioEscenarioRow
        Dim rowResidual As LogicaNegocio.DsEstudioEscenario.TblEstudioEscenarioRow


        ' The same query that the report's own NeedDataSource runs, so chart bars and table rows
        ' come from the same data.
        ds = cn.ConsultarPorcentajeCumplimientoControlesPorEscenarios(IdPlanAuditoria)
        cont = 0

        For Each rowdetalleEstudio In ds.TblEstudioEscenario

            'Figuras en barras 
            serie.AddItem(Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo))

            'cambio de color

            If Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo) < 40 Then

                ' Colour bands by value: 25 is below 40, so red to dark red; 55 passes 39 < 55 <
                ' 80, so yellow to gold; 85 passes 79 < 85 < 100.01, so light green to green. The
                ' 100.01 bound lets exactly 100 count as green.
                serie(cont).Appearance.FillStyle.MainColor = Color.Red
                serie(cont).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' Resets the whole series' text colour to black on every pass, the same value set
                ' before the loop.
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1

            ElseIf (39 < Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo) And Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo) < 80) Then
                serie(cont).Appearance.FillStyle.MainColor = Color.Yellow
                serie(cont).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1

            ElseIf (79 < Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo) And Convert.ToDouble(rowdetalleEstudio.proteccionExistenteMonitoreo) < 100.01) Then
                serie(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(cont).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1

            End If

            'Nombre de los escenarios
            Dim str As String = ""
            ' Short axis label: split on spaces, look only at word positions 0 to 3, and keep the
            ' first four letters of each word longer than four characters. Shorter words are
            ' dropped. For example, "Acceso no autorizado al sistema" gives " Acce auto", with a
            ' leading space.
            Dim nombreAnterior As String = rowdetalleEstudio.descripcionEscenario
            Dim listaNombre() As String = Split(nombreAnterior)
            Dim nombreNuevo As String
            For i = 0 To listaNombre.Length - 1
                If listaNombre(i) <> "" AndAlso i < 4 Then
                    If listaNombre(i).Count() > 4 Then
                        nombreNuevo = listaNombre(i).Remove(4)
                        str = str & " " & nombreNuevo
                    End If
                End If
            Next

            ' One axis label is added per row, in the same order as the bars, so label i names bar
            ' i.
            Me.Chart1.PlotArea.XAxis.AddItem(str)

        Next
        ' The first series is added only after the loop, once every item and its colour are in
        ' place.
        Me.Chart1.Series.Add(serie)

        '----------------------------------------------------------------------------------------
        'serie 2 
        serie = New Telerik.Reporting.Charting.ChartSeries
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Residual-risk bars share one fill for all items, unlike the banded colours of the first
        ' series.
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        serie.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        '----------------------------
        For Each rowResidual In ds.TblEstudioEscenario

            'Figuras en barras 
            serie.AddItem(Convert.ToDouble(rowResidual.riesgoResidualMonitoreo))


        Next

        '----------------------------------------------------------------------------------------
        'AXIS X
        '----------------------------------------------------------------------------------------
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        ' Label placement is set by hand: automatic positioning is off, labels sit 20 units down
        ' and are turned 290 degrees so the abbreviated names do not overlap.
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Charting.Styles.StyleAxisLabel).Position.AlignedPosition = Charting.Styles.AlignedPositions.None
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Charting.Styles.StyleAxisLabel).Position.Auto = False
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Charting.Styles.StyleAxisLabel).Position.Y = 20.0F
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        'Asignacion de items a la grafica
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added last, so each category gets a protection bar followed by a residual-risk bar; both
        ' series hold one item per row.
        Me.Chart1.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' Feeds the report's detail section with the scenario rows of the current audit plan.
    ''' </summary>
    Private Sub ReporteCumplControlesPorEscenario_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim cn As IAuditoriaSGR
        Dim ds As LogicaNegocio.DsEstudioEscenario
        Dim dt As System.Data.DataTable
        cn = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ds = cn.ConsultarPorcentajeCumplimientoControlesPorEscenarios(IdPlanAuditoria)
        ' The sender is the processing instance being rendered, so the data source set here
        ' applies to this rendering.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        dt = New System.Data.DataTable("Table")
        ' Merge copies the columns and rows of TblEstudioEscenario into a new untyped table named
        ' "Table".
        dt.Merge(ds.TblEstudioEscenario)

        ' DataMember must match the table name given at creation, "Table", for the report to find
        ' its rows.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim dsLicencia As DataSet
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim obj = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        dsLicencia = obj.LicenciaAdquirida(IdEmpresa)
        ' Footer text: product mark, localized license word and the company name from the first
        ' row of the first table returned. An empty result fails on the row index.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
