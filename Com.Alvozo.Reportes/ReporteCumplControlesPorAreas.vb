' Builds a report of control compliance per organizational area for one audit plan. Setting
' IdPlanAuditoria or IdEmpresa first writes the value into the report parameter of the same name,
' then stores it in the backing field. At render time, both the report's NeedDataSource handler
' and the chart's NeedDataSource handler call the audit service with the stored plan id, so
' IdPlanAuditoria must be set before rendering. The shared functions return localized resource
' strings, or company names read through the configuration service or a data access object.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteCumplControlesPorAreas
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idPlanAuditoria As Integer
    Public Property IdPlanAuditoria As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(value As Integer)
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property


    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter is looked up by name, so the report must define a parameter called
        ' IdEmpresa.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa
        datosEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, and an empty result makes this index fail
        ' instead of returning Nothing.
        Return (datosEmpresa.tblEmpresa(0).nombreEmpresa)
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        ' The parameter is looked up by name, so the report must define a parameter called
        ' IdPlanAuditoria.
        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorArea() As String
        Return My.Resources.Idioma.ReporteCumplControlesPorArea
    End Function


    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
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

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function


    ''' <summary>
    ''' Builds two bar series from one service call: protection per area, colored by band, and
    ''' residual risk per area. Each area also gets one abbreviated X-axis label.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As System.Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim dsAuditoria As LogicaNegocio.DsEstudioArea
        Dim servicioAuditoriaSGR As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR

        Dim chartseries As New Telerik.Reporting.Charting.ChartSeries
        ' Existing series and axis items are cleared so that a repeated data request rebuilds the
        ' chart instead of appending to the earlier bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        chartseries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        chartseries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        chartseries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        chartseries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        servicioAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        dsAuditoria = servicioAuditoriaSGR.ConsultarPorcentajeCumplimientoControlesPorAreas(Me.IdPlanAuditoria)

        ' valor is the index of the item just added by AddItem, so the fill colors of that bar can
        ' be set.
        Dim valor As Integer = 0
        Dim nombreCorregido As String
        Dim i As Integer

        For Each area As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In dsAuditoria.TblEstudioArea

            chartseries.AddItem(area.proteccionExistenteMonitoreo)

            ' Bands: below 40 is red, 40 up to below 80 is yellow, and 80 up to 100 is green. For
            ' example, 65 is yellow because 39 < 65 and 65 < 80 both hold.
            If area.proteccionExistenteMonitoreo < 40 Then
                chartseries.Item(valor).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                chartseries.Item(valor).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                chartseries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                valor = valor + 1
            ElseIf (39 < area.proteccionExistenteMonitoreo And area.proteccionExistenteMonitoreo < 80) Then
                chartseries.Item(valor).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                chartseries.Item(valor).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                chartseries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                valor = valor + 1
            ElseIf (79 < area.proteccionExistenteMonitoreo And area.proteccionExistenteMonitoreo < 100.01) Then
                chartseries.Item(valor).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                chartseries.Item(valor).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                chartseries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                valor = valor + 1
            End If


            ' Abbreviates the area name. For example, "Gestión de Recursos Humanos" splits into
            ' four tokens; "de" is dropped for having four or fewer characters, and the rest are
            ' cut to four, giving " Gest Recu Huma" with a leading space.
            nombreCorregido = ""

            Dim nombre As String = area.nombreArea
            Dim frases() As String = Split(nombre, " ")

            For i = 0 To frases.Length - 1
                If frases(i) <> "" Then
                    ' i counts every token, including the empty ones that repeated spaces produce,
                    ' so only the first four tokens can contribute to the label.
                    If i < 4 Then
                        If frases(i).Count > 4 Then
                            Dim fraseCorregida As String = frases(i).Remove(4)
                            nombreCorregido = nombreCorregido & " " & fraseCorregida
                        End If
                    End If
                End If
            Next

            ' One label is added per row, in the same order as the bars, so label i sits under bar
            ' i.
            Me.Chart1.PlotArea.XAxis.AddItem(nombreCorregido)
        Next

        Me.Chart1.Series.Add(chartseries)


        ' The second series uses one uniform fill for every bar, unlike the per-item band colors
        ' of the first series.
        chartseries = New Telerik.Reporting.Charting.ChartSeries

        chartseries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        chartseries.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        chartseries.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        chartseries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        chartseries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        chartseries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' This loop walks the same table in the same order as the first one, so each residual-risk
        ' bar lines up with the protection bar and label of its area.
        For Each area As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In dsAuditoria.TblEstudioArea
            chartseries.AddItem(area.riesgoResidualMonitoreo)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Automatic label positioning is turned off so that the fixed Y offset of 20 and the
        ' 290-degree rotation apply to the abbreviated names.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Me.Chart1.Series.Add(chartseries)

    End Sub

    ''' <summary>
    ''' Supplies the report body with the same per-area rows that the chart uses, fetched again for
    ''' the current IdPlanAuditoria.
    ''' </summary>
    Private Sub ReporteCumplControlesPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim datosEstudioArea As LogicaNegocio.DsEstudioArea
        Dim servicioSistema As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR

        servicioSistema = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        datosEstudioArea = servicioSistema.ConsultarPorcentajeCumplimientoControlesPorAreas(IdPlanAuditoria)

        ' sender is the processing instance being rendered, and the data source is assigned to it
        ' rather than to this definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim reportDataTable As DataTable
        reportDataTable = New DataTable("Table")

        ' Merging into the empty table copies the schema and rows of TblEstudioArea. The result is
        ' a table whose name matches the DataMember set below.
        reportDataTable.Merge(datosEstudioArea.TblEstudioArea)

        processingReport.DataMember = "Table"
        processingReport.DataSource = reportDataTable
    End Sub

    ''' <summary>
    ''' Returns a fixed prefix, the localized license word and the company name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim data As DataSet
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        ' The name is read from the first row of the first table returned by the license query,
        ' and an empty result makes the index fail.
        data = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & data.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
