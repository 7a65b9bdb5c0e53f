' Builds a Telerik report of an office's monitoring history, with a bar chart of existing
' protection and residual risk per monitoring date. Setting IdEmpresa, IdEstudio, IdOficina and
' TipoMonitoreo also writes each value into the report parameter of the same name. They must be
' set before rendering, because both NeedDataSource handlers read them to query the same data
' access method. The report handler binds the rows and company logo, while the chart handler runs
' the query again to build its series. Shared functions return localized captions from the Idioma
' resources or names looked up by id.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionSistema
Imports Com.Alvozo.LogicaNegocio.ConfiguracionSistema
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Partial Public Class ReporteHistoricoMonitoreosPorOficinas
    Inherits Telerik.Reporting.Report

    'Definir los Parametros de Entrada del Reporte
    '--------------------------------
    Private _idEstudio As Integer
    ''' <summary>
    ''' The setter writes the report parameter before the backing field, so the named parameter must
    ''' exist in the report definition for the assignment to complete.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property
    Private _IdOficina As Integer
    Public Property IdOficina() As Integer
        Get
            Return Me._IdOficina
        End Get
        Set(ByVal value As Integer)
            Me.InicializarIdOficina(value)
            Me._IdOficina = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the report parameter in step with the property, so it is seen by anything that reads
    ''' parameters rather than the field.
    ''' </summary>
    Protected Sub InicializarIdOficina(ByVal IdOficina As Integer)
        Me.ReportParameters("IdOficina").Value = IdOficina
    End Sub
    Private _TipoMonitoreo As Integer
    Public Property TipoMonitoreo() As Integer
        Get
            Return Me._TipoMonitoreo
        End Get
        Set(ByVal value As Integer)
            Me.InicializarTipoMonitoreo(value)
            Me._TipoMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarTipoMonitoreo(ByVal TipoMonitoreo As Integer)
        Me.ReportParameters("TipoMonitoreo").Value = TipoMonitoreo
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Only the first company row is read, so an id with no matching company leaves the table empty
    ''' and Item(0) throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Each of these caption functions returns the resource string for the current UI culture.
    ''' Changing the resource key changes every place that uses the caption.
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
    ''' Like NombreEmpresaActual, this takes the name from the first study row and throws if none is
    ''' loaded.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioEtapaUno.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio.Item(0).nombreEstudio
    End Function
    Public Shared Function ReporteHistoricoMonitoreoPorOficinas() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoPorOficinas
    End Function
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.FechaMonitoreo
    End Function
    ''' <summary>
    ''' The pattern gives the weekday name, a two-digit day, the month name and a four-digit year.
    ''' The names follow the current culture, unlike the numeric dd/MM/yyyy used on the chart axis.
    ''' </summary>
    Public Shared Function Fecha(ByVal fechaMonitoreo As DateTime) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The sender is the processing instance of the report, so the data source is set there rather
    ''' than on the definition.
    ''' </summary>
    Private Sub ReporteHistoricoMonitoreosPorOficinas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        'Creamos la referencia al Objeto que Accede a la Bases de Datos

        Dim daoAmenaza As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim baseDatos As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim table As New DataTable("Table")
        ' Merging the query's first table into a new DataTable named "Table" makes the DataMember
        ' assigned below resolve to these rows.
        table.Merge(daoAmenaza.ReporteHistoricoMonitoreosPorOficinas(Me.IdEmpresa, Me.IdEstudio, Me.IdOficina, Me.TipoMonitoreo).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = table

        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row, loaded separately from the report rows.
        Me.picLogo.Value = dsEmpresa.tblEmpresa.Item(0).logo
    End Sub

    ''' <summary>
    ''' The chart is rebuilt on each data request. Series and X axis items are cleared first, so a
    ''' repeated request does not add a second set of bars and date labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.TopLeft
        Me.Chart1.Legend.Visible = False
        Dim serie As New ChartSeries


        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.Monitoreos
        serie.Type = ChartSeriesType.Bar

        serie.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Right

        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        'Creamos la referencia al Objeto que Accede a la Bases de Datos
        Dim daoEstudio As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim table As New DataTable("Table")
        table.Merge(daoEstudio.ReporteHistoricoMonitoreosPorOficinas(Me.IdEmpresa, Me.IdEstudio, Me.IdOficina, Me.TipoMonitoreo).Tables(0))
        ' i is the index of the item just added to serie, so the colors below go to that row's
        ' bar. It moves forward only in the four handled color cases.
        Dim i As Integer = 0
        For Each Row As DataRow In table.Rows
            ' The same column is used as value and label, so each bar shows its own number.
            serie.AddItem(Row("proteccionExistenteMonitoreo"), Row("proteccionExistenteMonitoreo"))
            Dim fecha As Date = Row("fechaMonitoreo")
            ' One axis label is added per row, in query order, so label k matches bar k of each
            ' series.
            Chart1.PlotArea.XAxis.AddItem(fecha.ToString("dd/MM/yyyy"))

            ' colorNivel is compared with the exact strings below. MainColor and SecondColor give
            ' each bar its two-color fill.
            Select Case Row("colorNivel")
                Case "amarillo"
                    serie(i).Appearance.FillStyle.MainColor = Color.Yellow
                    serie(i).Appearance.FillStyle.SecondColor = Color.Gold
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "naranja"
                    serie(i).Appearance.FillStyle.MainColor = Color.Orange
                    serie(i).Appearance.FillStyle.SecondColor = Color.OrangeRed
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "verde"
                    serie(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    serie(i).Appearance.FillStyle.SecondColor = Color.Green
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                Case "rojo"
                    serie(i).Appearance.FillStyle.MainColor = Color.Red
                    serie(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
            End Select
        Next

        ' The residual-risk series uses one fixed fill for all bars. Its items are added from the
        ' same table in the same row order, so each bar lines up with its date label and
        ' protection bar.
        Dim serieRR As New ChartSeries
        serieRR.Type = ChartSeriesType.Bar
        serieRR.Appearance.FillStyle.MainColor = Color.Snow
        serieRR.Appearance.FillStyle.SecondColor = Color.AliceBlue

        serieRR.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Right
        serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieRR.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        For Each Row As DataRow In table.Rows
            serieRR.AddItem(Row("riesgoResidualMonitoreo"), Row("riesgoResidualMonitoreo"))
        Next
        ' With autoscale off, the axis shows the date labels added above instead of generated
        ' ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        ' Series are added in this order, so each date shows the protection bar before the
        ' residual-risk bar.
        Me.Chart1.Series.Add(serie)
        Me.Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True

        Me.Chart1.Series.Add(serieRR)

    End Sub

    ''' <summary>
    ''' Joins the fixed product name, the localized license caption and nombreEmpresa from the first
    ''' row that LicenciaAdquirida returns. If no row comes back, Rows(0) throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DaoEmpresa As DaoEmpresa = New DaoEmpresa
        Dim ds As DataSet = DaoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
