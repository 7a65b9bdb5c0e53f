' Defines a Telerik report for one study and risk category. It shows that category's inherent-risk
' summary and a bar chart of how many threats fall in each loss range for a given level. Setting
' IdEstudio or IdEmpresa also writes the value into the report parameter of the same name.
' IdCategoriaRiesgo and IdNivel are only stored, and both NeedDataSource handlers read them
' directly. All the ids must therefore be set before the report is processed. Shared functions
' return localized label text, or company and study names looked up by id.
Imports System.Drawing
Imports System.Drawing.Printing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReportePerfileriesgoInherentePorCategoriaRiesgoNivel3
    Inherits Telerik.Reporting.Report

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so expressions bound to
            ' the "IdEstudio" parameter see the same value the data handlers later read from this
            ' property.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Private _idEstudio As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Mirrors IdEstudio: the value goes into the "IdEmpresa" report parameter first and is
            ' then kept locally.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Private _idEmpresa As Integer


    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            ' Not copied to any report parameter; only the two data handlers use it, as a query
            ' argument.
            _idCategoriaRiesgo = value
        End Set
    End Property
    Private _idCategoriaRiesgo As Integer

    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal value As Integer)
            ' Like IdCategoriaRiesgo, this is only a query argument for the loss-range
            ' distribution; the category summary query does not use it.
            _idNivel = value
        End Set
    End Property
    Private _idNivel As Integer

    ''' <summary>
    ''' Inicializa Empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa que se desea inicializar</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Depends on the report definition declaring a parameter named "IdEmpresa".
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' retorna el nombre de la empresa que se esta trabajando
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim gestorConfiguracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dataset As DsEmpresa = gestorConfiguracion.CargarEmpresa(IdEmpresa)
        ' Takes the first row of tblEmpresa, so a company id with no rows fails on the index
        ' rather than returning an empty name.
        Return dataset.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort()
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio()
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto()
    End Function

    ''' <summary>
    ''' Inicializa Estudio
    ''' </summary>
    ''' <param name="IdEstudio">Id de del estudio que se desea inicializar</param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' Depends on the report definition declaring a parameter named "IdEstudio".
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' retorna el nombre del estudio que se esta trabajando
    ''' </summary>
    ''' <param name="IdEstudio">Id del estudio</param>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = _
              CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dataset As DsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        ' As with the company name, only the first returned row is read.
        Return dataset.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel3() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel3
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function

    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function ValorInicial() As String
        Return My.Resources.Idioma.ValorInicial
    End Function

    Public Shared Function ValorFinal() As String
        Return My.Resources.Idioma.ValorFinal
    End Function

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds the chart from scratch on each data request, so each loss-range row becomes one bar
    ''' with a matching X-axis label.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        Dim series As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and axis items first keeps repeated data requests from stacking
        ' duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        series.Name = "Riesgos"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = Color.Cyan
        series.Appearance.FillStyle.SecondColor = Color.DarkCyan

        Dim gestorAnalisis As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim dsRangoPerdidaEstudio As DsRangoPerdidaEstudio = gestorAnalisis.ConsultarDistribucionAmenazasEnRangosDePerdida(IdEstudio, IdCategoriaRiesgo, IdNivel)


        Dim i As Integer = 0

        For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangoPerdidaEstudio.TblRangoPerdidaEstudio
            ' A null total is plotted as 0 instead of skipping the row, so the series and the
            ' X-axis items stay the same length and aligned. For example, a row with valorInicial
            ' 0, valorFinal 100 and no total gives a zero-height bar labelled "0-100".
            If row.IstotalAmenazasPorNivelNull Then
                series.AddItem(0)
                Chart1.PlotArea.XAxis.AddItem(row.valorInicial & "-" & row.valorFinal)
            Else
                series.AddItem(row.totalAmenazasPorNivel)
                Chart1.PlotArea.XAxis.AddItem(row.valorInicial & "-" & row.valorFinal)
            End If
        Next

        ' Labels are placed manually and rotated 270 degrees so range texts such as "1000-5000"
        ' read vertically without overlapping.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270
        ' With auto-scale off, the axis shows exactly the items added in the loop rather than
        ' generated ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        ' The series is attached only after it is fully populated.
        Chart1.Series.Add(series)
    End Sub


    ''' <summary>
    ''' Fills the header text boxes from the category summary and binds the loss-range rows as the
    ''' report's detail data.
    ''' </summary>
    Private Sub ReportePerfileriesgoInherentePorCategoriaRiesgoNivel3_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim gestorAnalisis As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim riesgoAmenazaEstudioDS As DsRiesgoAmenazaEstudio = gestorAnalisis.ConsultarDatosCategoriaRiesgo(IdEstudio, IdCategoriaRiesgo)
        ' All four summary values come from row 0, so a study and category pair with no summary
        ' row fails here.
        Me.txtTotalAmenazas.Value = riesgoAmenazaEstudioDS.TblRiesgoAmenazaEstudio.Item(0).TotalAmenazas
        Me.txtDescripcionCategoria.Value = riesgoAmenazaEstudioDS.TblRiesgoAmenazaEstudio.Item(0).descripcionCategoria
        Me.txtRInherente.Value = riesgoAmenazaEstudioDS.TblRiesgoAmenazaEstudio.Item(0).RInherente
        Me.txtSignificadoRiesgo.Value = riesgoAmenazaEstudioDS.TblRiesgoAmenazaEstudio.Item(0).significadoRiesgo

        ' Runs the same distribution query the chart handler runs, separately, so the table and
        ' the chart each fetch their own copy.
        Dim dsRangoPerdidaEstudio As DsRangoPerdidaEstudio = gestorAnalisis.ConsultarDistribucionAmenazasEnRangosDePerdida(IdEstudio, IdCategoriaRiesgo, IdNivel)

        ' The sender is the processing instance for this run, so its data source is set for this
        ' rendering only, not on the report definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        'inicializar DataSource y DataMember de forma manual:  
        Dim dt As New DataTable("Table")
        ' Merge copies the typed table's rows and columns into a plain table named "Table", which
        ' matches the DataMember set next.
        dt.Merge(dsRangoPerdidaEstudio.TblRangoPerdidaEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub

    ''' <summary>
    ''' Obtiene la licencia con la que se trabaja el aplicativo
    ''' </summary>
    ''' <param name="IdEmpresa">identificador de la compañia</param>
    ''' <returns>licencia y nombre de la empresa</returns>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim gestorConfiguracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim DaoEmpre As New DaoEmpresa

        ' The license data comes straight from a DaoEmpresa instance rather than from a service
        ' obtained through LocalizadorServicios.
        Dim dataset As DataSet = DaoEmpre.LicenciaAdquirida(IdEmpresa)
        ' Builds a fixed product-name prefix, the localized "Licencia" text and the company name
        ' from the first row of the first returned table. An empty result fails on the row index.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dataset.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
