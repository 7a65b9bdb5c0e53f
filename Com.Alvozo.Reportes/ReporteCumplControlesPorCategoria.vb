' Telerik report class that charts and lists control-compliance figures per category for one audit
' plan. Setting IdPlanAuditoria or IdEmpresa copies the value into the report parameter of the
' same name and keeps it in a field. When the report renders, both NeedDataSource handlers read
' IdPlanAuditoria, so it must be set first. Each handler calls the audit service separately to
' load the same per-category table. The report body binds to a copy of that table, and the chart
' turns its protection column into colored bars and its residual-risk column into a second bar
' series. The shared functions return resource strings and company or license text.
Partial Public Class ReporteCumplControlesPorCategoria

    Dim _idPlanAuditoria As Integer
    Dim _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property IdPlanAuditoria() As Integer
        Get
            Return Me._idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so the value is visible to
            ' parameter-based expressions as well as to the data handlers that read the property.
            InicializarPlanAuditoria(value)
            Me._idPlanAuditoria = value
        End Set
    End Property
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        ' The indexer looks the parameter up by name, so the report's parameter collection must
        ' contain an entry called IdEmpresa.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Each of these shared helpers only returns a string from the language resources, so the text
    ''' follows the resource culture in use when it is called.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim empresa As LogicaNegocio.DsEmpresa

        servicioEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        empresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so the lookup needs at least one row; an empty
        ' table makes the row index fail.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)

        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorCategoria() As String
        ' The returned text comes from the ReporteCumplControlesPorCategoria resource entry.
        Return My.Resources.Idioma.ReporteCumplControlesPorCategoria
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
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

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Both the series and the axis items are cleared before rebuilding, so raising this event
        ' again does not stack bars or labels from an earlier pass.
        CType(Me.Chart1.Legend.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center

        Me.Chart1.Legend.Visible = False
        Dim servicioAuditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim estudioCategorias As LogicaNegocio.DsEstudioCategoria

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        serie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Top

        servicioAuditoria = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR), LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        estudioCategorias = servicioAuditoria.ConsultarPorcentajeCumplimientoControlesPorCategorias(IdPlanAuditoria)

        Dim i As Integer = 0
        Dim j As Integer

        For Each estudio As LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRow In estudioCategorias.TblEstudioCategoria
            ' Each bar shows its own value as its label text. For example, 85 is drawn with the
            ' label "85".
            serie.AddItem(CDbl(estudio.proteccionExistenteMonitoreo), CStr(estudio.proteccionExistenteMonitoreo))
            ' The bands are checked in order, so a value of 39.5 matches this first test and turns
            ' red, and 79.5 matches the second test and turns yellow. A value such as 85 fails the
            ' first two tests and matches the third, turning green. The counter i is the index of
            ' the bar just added, and each band moves it on after coloring that bar.
            If CDbl(estudio.proteccionExistenteMonitoreo) < 40 Then
                serie(i).Appearance.FillStyle.MainColor = Drawing.Color.Red
                serie(i).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            ElseIf CDbl(estudio.proteccionExistenteMonitoreo) > 39 And CDbl(estudio.proteccionExistenteMonitoreo) < 80 Then
                serie(i).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                serie(i).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

                i = i + 1
            ElseIf CDbl(estudio.proteccionExistenteMonitoreo) > 79 And CDbl(estudio.proteccionExistenteMonitoreo) < 100.01 Then
                serie(i).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                serie(i).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

                i = i + 1
            End If

            ' The axis label is built from the category description, and labels are added in the
            ' same row order as the bars, so label n sits under bar n.
            Dim Cadena As String = ""
            Dim strDescri As String = estudio.descripcionCategoria


            ' Split the text at every blank space.
            Dim strWordsSplit() As String = Split(strDescri, " ")
            Dim abreviatura As String

            ' The index j counts every piece from the split, empty pieces included. Because of
            ' that, doubled spaces use up one of the four word positions.
            For j = 0 To strWordsSplit.Length - 1
                ' Keep only the first four characters of each of the first
                ' four words that are longer than four characters.
                If strWordsSplit(j) <> "" Then
                    If j < 4 Then
                        If strWordsSplit(j).Count > 4 Then
                            abreviatura = strWordsSplit(j).Remove(4)
                            Cadena = Cadena + " " + abreviatura
                        End If
                    End If
                End If
            Next
            ' For example, "Gestion de activos fisicos" gives " Gest acti fisi": "de" is dropped
            ' because it is too short. The label always begins with a space, and a description
            ' made only of short words gives an empty label.
            Chart1.PlotArea.XAxis.AddItem(Cadena)
        Next
        Chart1.Series.Add(serie)

        Dim serie2 As New Telerik.Reporting.Charting.ChartSeries
        serie2.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie2.Appearance.FillStyle.MainColor = Drawing.Color.Snow
        serie2.Appearance.FillStyle.SecondColor = Drawing.Color.AliceBlue
        serie2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        serie2.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        serie2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Top

        For Each estudio As LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRow In estudioCategorias.TblEstudioCategoria
            ' The residual-risk bars carry no label text and keep one fill color. They are added
            ' after the compliance series, so they appear second.
            serie2.AddItem(CDbl(estudio.riesgoResidualMonitoreo))
        Next

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are placed by hand, 20 units down and rotated 290 degrees, so that the
        ' abbreviated category names fit under narrow bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        Me.Chart1.Series.Add(serie2)
    End Sub

    Private Sub ReporteCumplControlesPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicioAuditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR
        Dim estudioCategorias As LogicaNegocio.DsEstudioCategoria

        servicioAuditoria = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR), LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        estudioCategorias = servicioAuditoria.ConsultarPorcentajeCumplimientoControlesPorCategorias(Me.IdPlanAuditoria)

        ' The data source is set on the processing instance passed as sender, not on the report
        ' definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim table1 = New DataTable("Table")
        ' Merge copies the schema and the rows into a fresh table. That table is named "Table" to
        ' match the DataMember set next.
        table1.Merge(estudioCategorias.TblEstudioCategoria)

        processingReport.DataMember = "Table"
        processingReport.DataSource = table1
    End Sub
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicioEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaDao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        ' Only the first row of the first table is used; it supplies the company name that follows
        ' a fixed prefix and the localized license word.
        Dim dsLicencia As DataSet = empresaDao.LicenciaAdquirida(IdEmpresa)
        Return CStr("ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa"))

    End Function


End Class
