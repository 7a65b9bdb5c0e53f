' Builds a Telerik bar-chart report of per-office averages of existing protection and residual
' risk for one company, study and monitoring. The IdEmpresa, IdEstudio and IdMonitoreo setters
' copy each value into a report parameter of the same name and into a field. The report's
' NeedDataSource handler and the chart's NeedDataSource handler both read those fields and call
' CumplimientoXOficinaPromedio, so all three ids should be set before rendering. The report
' handler binds the rows and the company logo, while the chart handler turns the same rows into
' two bar series. Shared functions return localized captions from the Idioma resources, or look up
' company and study names by id.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteRiesgoResidualYProteccionExistentePorOficina
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idEstudio As Integer
    ''' <summary>
    ''' The setter writes the report parameter before the field, so after assignment both hold the
    ''' same value; the getter reads only the field.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property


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

    ''' <summary>
    ''' Requires the report definition to declare a parameter named "IdEmpresa", since the value is
    ''' assigned through the ReportParameters indexer by that name.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa 'INICIALIZAMOS EL PARAMETROS DE LA EMPRESA
    End Sub

    Private _idMonitoreo As Integer
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo 'INICIALIZAMOS EL PARAMETROS DEL MONITOREO
    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from row 0 of
    ''' tblEmpresa, so the call fails if no company row comes back for the id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa

        ds = servicio.CargarEmpresa(IdEmpresa)

        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These shared functions each return one string from the Idioma resource class, so the
    ''' captions follow the resource culture in use when they are called.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Mirrors NombreEmpresaActual for studies, returning nombreEstudio from the first TblEstudio
    ''' row loaded for the id.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio

        ds = servicio.CargarEstudio(IdEstudio)

        Return ds.TblEstudio(0).nombreEstudio
    End Function

    ''' <summary>
    ''' Returns the resource string named after this report.
    ''' </summary>
    Public Shared Function cr() As String
        Return My.Resources.Idioma.ReporteRiesgoResidualYProteccionExistentePorOficina
    End Function

    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function Oficinas() As String
        Return My.Resources.Idioma.Oficinas
    End Function

    ''' <summary>
    ''' Supplies the report's data at processing time, using the company, study and monitoring
    ''' fields with 0 as the last argument to CumplimientoXOficinaPromedio.
    ''' </summary>
    Private Sub ReporteRiesgoResidualYProteccionExistentePorOficina_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio = servicio.CargarEstudio(Me.IdEstudio)
        Dim idMonitoreoCurso As Integer = estudio.TblEstudio(0).idMonitoreoActual
        Dim dtData As DataSet
        dtData = daoCumplimiento.CumplimientoXOficinaPromedio(Me.IdEmpresa, Me.IdEstudio, Me.IdMonitoreo, 0)

        ' The sender is the processing instance of the report, so the data source is set on the
        ' instance being rendered rather than on this definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        ' Merge copies the schema and rows of the first result table into a table named "Table",
        ' which is the name DataMember points at on the next line.
        dt.Merge(dtData.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        'INICIALIZAMOS EL LOGO DE LA EMPRESA
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dt2 As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first tblEmpresa row of the company set in IdEmpresa.
        picLogo.Value = dt2.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Rebuilds the chart on every data request; clearing the series and X-axis items first keeps
    ''' repeated renders from piling up bars and labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' The numeric alignment is cast straight to AlignedPositions, though the legend is hidden
        ' on the next line.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False

        Dim ser As New Telerik.Reporting.Charting.ChartSeries()
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        ' i indexes the item just added to ser and advances only when the row's colour keyword
        ' matches one of the four branches.
        Dim i As Integer

        ser.Name = My.Resources.Idioma.ProteccionExistente
        ser.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        ser.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ser.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim servicio2 As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio = servicio2.CargarEstudio(Me.IdEstudio)
        Dim idMonitoreoCurso As Integer = estudio.TblEstudio(0).idMonitoreoActual
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim dtCumplimiento As DataSet = daoCumplimiento.CumplimientoXOficinaPromedio(Me.IdEmpresa, Me.IdEstudio, Me.IdMonitoreo, 0)

        'CARGAMOS LOS VALORES DE PROTECCION EXISTENTE AL GRAFICO DE BARRAS
        For Each dr As DataRow In dtCumplimiento.Tables(0).Rows
            ' Each bar uses promedioPE both as its value and as its label.
            ser.AddItem(dr("promedioPE"), dr("promedioPE"))
            ' The colour keyword selects a two-colour gradient for the bar just added; for
            ' example, a row with "naranja" fills item i from Orange to OrangeRed, and i then
            ' moves to the next item.
            If dr("promedioColorPE") = "amarillo" Then
                ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ser(i).Appearance.FillStyle.MainColor = Color.Yellow
                ser(i).Appearance.FillStyle.SecondColor = Color.Gold
                i = i + 1
            ElseIf dr("promedioColorPE") = "naranja" Then
                ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ser(i).Appearance.FillStyle.MainColor = Color.Orange
                ser(i).Appearance.FillStyle.SecondColor = Color.OrangeRed
                i = i + 1
            ElseIf dr("promedioColorPE") = "verde" Then
                ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ser(i).Appearance.FillStyle.MainColor = Color.LightGreen
                ser(i).Appearance.FillStyle.SecondColor = Color.Green
                i = i + 1
            ElseIf dr("promedioColorPE") = "rojo" Then
                ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ser(i).Appearance.FillStyle.MainColor = Color.Red
                ser(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                i = i + 1
            End If

            ' One axis label per row, taken from idOficina, so label k and bar k come from the
            ' same office row.
            Me.Chart1.PlotArea.XAxis.AddItem(dr("idOficina"))
        Next

        ' Label placement is switched to manual with a fixed Y offset of 5, and autoscale is
        ' turned off so the axis shows only the office items added above.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False 'NO AUTO ESCALABLE
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The protection series is added first, so its bars come before the residual-risk bars in
        ' each office group.
        Me.Chart1.Series.Add(ser)

        'GRAFICO RIESGO RESIDUAL.
        ser = New Telerik.Reporting.Charting.ChartSeries()
        ser.Name = My.Resources.Idioma.RiesgoResidual
        ser.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        ser.Appearance.FillStyle.MainColor = Color.Snow
        ser.Appearance.FillStyle.SecondColor = Color.AliceBlue

        ser.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ser.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ser.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' Rows are read in the same order as in the first loop, so each office's residual bar sits
        ' beside its protection bar.
        For Each dr As DataRow In dtCumplimiento.Tables(0).Rows
            ser.AddItem(dr("promedioRR"), dr("promedioRR"))
        Next

        Me.Chart1.Series.Add(ser)
    End Sub

    ''' <summary>
    ''' Builds the licence caption from a fixed brand text, the localized licence word and the
    ''' nombreEmpresa column of the first row that LicenciaAdquirida returns for the company.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
