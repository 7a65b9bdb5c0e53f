' Builds a Telerik report of norm-compliance percentages per office for one audit plan and area.
' The IdPlanAuditoria, IdArea and IdEmpresa setters push their values into the report parameters
' of the same name. Both data callbacks query the audit service with IdPlanAuditoria and IdArea,
' so those must be set before rendering. The report table and the bar chart each run that query
' themselves. Shared functions return localized captions and company and license text.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class ReporteCumplNormasPorOficina
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing values read by the report and chart data callbacks; each setter writes the matching
    ''' report parameter before storing the field.
    ''' </summary>
    Private _idPlanAuditoria, _idArea, _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            Me.InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            Me.InicializarArea(value)
            _idArea = value
        End Set
    End Property
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Returns the name in the first row of the loaded company table, so an id with no row makes
    ''' the indexing throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim empresa As IConfiguracionEmpresa
        empresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaDS As DsEmpresa
        empresaDS = empresa.CargarEmpresa(IdEmpresa)
        Return empresaDS.tblEmpresa(0).nombreEmpresa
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

    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorOficina() As String
        Return My.Resources.Idioma.ReporteCumplControlesPorOficina
    End Function

    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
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

    ''' <summary>
    ''' Builds one bar per office row, with a parallel X-axis label for each bar added in the same
    ''' order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.TopLeft
        Me.Chart1.Legend.Visible = False

        Dim csCumpl As New ChartSeries()
        ' Clearing the series and axis items first keeps bars and labels from piling up if this
        ' handler runs again on the same chart.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        csCumpl.Name = My.Resources.Idioma.TipoArea
        csCumpl.Type = ChartSeriesType.Bar
        csCumpl.Appearance.FillStyle.MainColor = Color.YellowGreen
        csCumpl.Appearance.FillStyle.SecondColor = Color.Green
        csCumpl.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Top
        csCumpl.Appearance.TextAppearance.TextProperties.Color = Color.Black
        csCumpl.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsOficinas As DsOficinaAuditoria = servicioAuditoria.ConsultarPorcentajeCumplimientoNormasPorOficinas(IdPlanAuditoria, IdArea)

        For Each renglon As DsOficinaAuditoria.TblOficinaAuditoriaRow In dsOficinas.TblOficinaAuditoria
            ' The bar height is the protection value converted to Double, and its label is that
            ' same value as shown text.
            csCumpl.AddItem(Convert.ToDouble(renglon.proteccionExistenteAuditoria), renglon.proteccionExistenteAuditoria)
            Dim nombreOficina As String
            nombreOficina = ""
            Dim palabraOficina As String
            Dim palabraOficinaNueva As String
            Dim separa As String
            separa = renglon.nombreOficina
            ' Splitting on a single space means repeated spaces yield empty entries, which are
            ' skipped below.
            Dim separada() As String = Split(separa, " ")
            ' The label keeps only the first four words (indices 0 to 3), truncated to four
            ' characters, and drops any word of four characters or fewer. For example, "Oficina
            ' Central de Ventas" becomes " Ofic Cent Vent", with a leading space. A name with no
            ' qualifying word gives an empty label.
            For i As Integer = 0 To (separada.Length - 1)
                If separada(i) <> "" Then
                    If i < 4 Then
                        If separada(i).Count > 4 Then
                            palabraOficina = separada(i)
                            palabraOficinaNueva = palabraOficina.Remove(4)
                            nombreOficina = nombreOficina & " " & palabraOficinaNueva
                        End If
                    End If
                End If
            Next
            Me.Chart1.PlotArea.XAxis.AddItem(nombreOficina)
        Next
        ' Each bar gets a main and a second fill colour from two arrays of the same length (nine).
        ' The index wraps to 0 after the ninth bar, so the tenth bar reuses the first pair.
        Dim indiceColor As Integer = 0

        Dim listColores As System.Drawing.Color()
        listColores = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim listColoresSF As System.Drawing.Color()
        listColoresSF = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each CumplimientoItem As ChartSeriesItem In csCumpl.Items()
            If indiceColor > (listColores.Length - 1) Then
                indiceColor = 0
            End If
            CumplimientoItem.Appearance.FillStyle.MainColor = listColores(indiceColor)
            CumplimientoItem.Appearance.FillStyle.SecondColor = listColoresSF(indiceColor)
            indiceColor = indiceColor + 1
        Next
        ' The label position is switched off, and then a fixed Y offset and a 290-degree rotation
        ' are applied, so the long office labels slant under the bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' Auto scaling is turned off so the axis uses the office labels added in the loop instead
        ' of generated ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Me.Chart1.Series.Add(csCumpl)
    End Sub

    ''' <summary>
    ''' Copies the typed office table into a plain DataTable named "Table" and binds the processing
    ''' report to it by that member name. The two names must match for the detail section to find
    ''' its rows.
    ''' </summary>
    Private Sub ReporteCumplNormasPorOficina_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsOficinas As DsOficinaAuditoria = servicioAuditoria.ConsultarPorcentajeCumplimientoNormasPorOficinas(IdPlanAuditoria, IdArea)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt1 As New DataTable("Table")
        dt1.Merge(dsOficinas.TblOficinaAuditoria)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt1
    End Sub

    ''' <summary>
    ''' Reads the company name from the first row of the first table returned by LicenciaAdquirida.
    ''' It prefixes the name with the product mark and the localized license word, and it throws if
    ''' no row comes back.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim Empresas As IConfiguracionEmpresa
        Dim empresaDao As New DaoEmpresa
        Dim dsLincAdqu As DataSet
        Empresas = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsLincAdqu = empresaDao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLincAdqu.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
