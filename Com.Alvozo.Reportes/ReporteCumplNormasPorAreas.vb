' Builds a Telerik report of per-area standards compliance for one audit plan, with a bar chart
' and a data table that each run the same audit-service query. Setting IdPlanAuditoria and
' IdEmpresa copies each value into the matching report parameter. Both NeedDataSource handlers
' read IdPlanAuditoria, so it must be set before the report is processed. Shared functions supply
' localized resource text and company data. The chart handler rebuilds its single series and axis
' labels on every call, pairing each row's existing-protection value with a shortened area name.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteCumplNormasPorAreas
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub
    Dim _idPlanAuditoria As Integer
    ''' <summary>
    ''' The report parameter is written before the field, so if "IdPlanAuditoria" is not a defined
    ''' parameter the setter throws and the field keeps its old value.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property

    Dim _idEmpresa As Integer
    ''' <summary>
    ''' Same order as IdPlanAuditoria: the "IdEmpresa" report parameter is updated first, then the
    ''' backing field.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Gets the configuration service and returns the name in the first row of the loaded company
    ''' table; an empty table throws instead of returning a blank name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub
    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorArea() As String
        Return My.Resources.Idioma.ReporteCumplNormasPorArea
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
        Return My.Resources.Idioma.PorcCumplimientoNorma
    End Function
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Chart1.Legend.Visible = False
        ' Clearing series and axis items first stops repeated data requests from stacking
        ' duplicate bars or labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        serie.Name = My.Resources.Idioma.TipoArea
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' This is the same query the report's own data source runs, keyed by IdPlanAuditoria,
        ' which must already be set.
        Dim CumplimientoPorArea As DsAreaAuditoria = servicioAuditoria.ConsultarPorcentajeCumplimientoNormasPorAreas(Me.IdPlanAuditoria)

        For Each Citem As DsAreaAuditoria.TblAreaAuditoriaRow In CumplimientoPorArea.TblAreaAuditoria
            ' Each row adds one bar, valued and labelled with its existing protection. The axis
            ' item added later in the same iteration keeps bars and labels aligned by position.
            serie.AddItem(Convert.ToDouble(Citem.proteccionExistenteAuditoria), CStr(Citem.proteccionExistenteAuditoria))
            Dim cat As String = ""
            ' Splitting on single spaces yields empty tokens where spaces repeat. These are
            ' skipped but still count toward the first-four-token limit.
            Dim vec() As String = Split(Citem.nombreArea, " ")
            Dim cad As String
            For i As Integer = 0 To vec.Length - 1
                If vec(i) = "" Then
                Else

                    ' Only tokens at index 0 to 3 that are longer than four characters contribute,
                    ' cut to their first four characters; shorter words are dropped. For example,
                    ' "Gestion de Recursos Humanos" becomes " Gest Recu Huma", with a leading
                    ' space.
                    If i < 4 Then
                        If vec(i).Count > 4 Then
                            cad = vec(i).Remove(4)
                            cat = cat & " " & cad
                        Else

                        End If

                    End If
                End If
            Next
            ' If no word qualifies, the axis label for this bar is an empty string.
            Chart1.PlotArea.XAxis.AddItem(cat)
        Next

        'Colores
        Dim cont As Integer = 0
        Dim Colors1 As Color() = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim Colors2 As Color() = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        ' Both palettes hold nine entries, and cont wraps to 0 after index 8. The tenth bar
        ' therefore reuses the first color pair.
        For Each coloritem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If cont > 8 Then
                cont = 0
            End If
            coloritem.Appearance.FillStyle.MainColor = Colors1(cont)
            coloritem.Appearance.FillStyle.SecondColor = Colors2(cont)

            cont += 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        ' The labels get a fixed position and a 290-degree rotation. AutoScale is turned off so
        ' the axis shows the manually added labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21.0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie)
    End Sub

    Private Sub ReporteCumplNormasPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim CumplimientoPorArea As DsAreaAuditoria
        CumplimientoPorArea = servicioAuditoria.ConsultarPorcentajeCumplimientoNormasPorAreas(Me.IdPlanAuditoria)
        ' The data is assigned to the processing report passed as sender, not to this definition
        ' object.
        Dim report As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As System.Data.DataTable = New System.Data.DataTable("Table")
        ' Merge copies the typed table's schema and rows into a plain table named "Table", which
        ' matches the DataMember set next.
        dt.Merge(CumplimientoPorArea.TblAreaAuditoria)
        report.DataMember = "Table"
        report.DataSource = dt
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim dat As System.Data.DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' Joins a fixed prefix, the localized license word and nombreEmpresa from the first row of
        ' the first returned table; no rows throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dat.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
