' Drives a Telerik report of per-category Delphy evaluation results for one study, with a bar
' chart and a detail table. Setting IdEstudio or IdEmpresa also writes the matching report
' parameter. Both NeedDataSource handlers query ConsultaReporteDelphyDos with the IdEstudio field,
' so it must be set before the report is processed. The shared functions return localized
' captions, or look up company, study and license names through LocalizadorServicios.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteResultadosEvaluacionDelphy
    Inherits Telerik.Reporting.Report

    'Recuperar el Id Estudio
    Private _idEstudio As Integer
    ''' <summary>
    ''' The setter writes the "IdEstudio" report parameter before storing the field, so both hold
    ''' the same value. The data handlers read the field, not the parameter.
    ''' </summary>
    Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    'Recuperar el Id Empresa
    Private _idEmpresa As Integer
    ''' <summary>
    ''' This works like IdEstudio but for the "IdEmpresa" parameter. The handlers in this class do
    ''' not read _idEmpresa.
    ''' </summary>
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns nombreEmpresa from the first
    ''' tblEmpresa row. An id with no rows fails on the index instead of returning an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dirdireccionActual = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return dirdireccionActual.tblEmpresa(0).nombreEmpresa
    End Function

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
    ''' Loads the study through the stage-one service and returns nombreEstudio from the first
    ''' TblEstudio row. As in NombreEstudioActual's company counterpart, a missing study fails on
    ''' index 0.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function TituloReporte() As String
        Return My.Resources.IdiomaConsolidado.ReporteResultadosEvaluacionDelphy
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function PuntajeMaximo() As String
        Return My.Resources.IdiomaConsolidado.PuntajeMaximo
    End Function

    Public Shared Function PuntajeObtenido() As String
        Return My.Resources.IdiomaConsolidado.PuntajeObtenido
    End Function

    Public Shared Function PorcentajeObtenido() As String
        Return My.Resources.IdiomaConsolidado.PorcentajeObtenido
    End Function

    Public Shared Function Impacto() As String
        Return My.Resources.Idioma.Impacto
    End Function

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds the chart each time it asks for data, as a single series with one bar per
    ''' TblEstudioCategoria row.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Leyenda gráfica
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and the x-axis items first stops a second render from stacking old
        ' bars and labels onto the new ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Name = "Riesgos"
        serie.Type = 1
        serie.Appearance.FillStyle.MainColor = Color.Cyan
        serie.Appearance.FillStyle.SecondColor = Color.DarkCyan
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = 0

        Dim servicioDelphy As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsVerDelphy = servicioDelphy.ConsultaReporteDelphyDos(Me.IdEstudio)
        Dim reg As DsDelphy.TblEstudioCategoriaRow

        ' Values and axis labels are added in the same pass, so the nth bar matches the nth label.
        ' For example, rows (idCategoriaRiesgo 3, 40.5) and (7, 12) give bars 40.5 and 12,
        ' labelled 3 and 7.
        For Each reg In dsVerDelphy.TblEstudioCategoria.Rows
            serie.AddItem(Convert.ToDouble(reg.porcentajeObtenido))
            Chart1.PlotArea.XAxis.AddItem(reg.idCategoriaRiesgo)
        Next

        ' With auto-scaling off, the axis shows the items added in the loop rather than generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        Chart1.Series.Add(serie)
    End Sub

    ''' <summary>
    ''' Supplies the report body's data by running the same query as the chart again for the current
    ''' study.
    ''' </summary>
    Private Sub ReportePerfileriesgoInherentePorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim servicioDelphy As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsVerDelphy = servicioDelphy.ConsultaReporteDelphyDos(Me.IdEstudio)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' The table is named "Table" so that the DataMember set below resolves to it.
        Dim dsVerDelphyAux As New DataTable("Table")

        ' Merge copies both the schema and the rows of TblEstudioCategoria into the standalone
        ' table.
        dsVerDelphyAux.Merge(dsVerDelphy.TblEstudioCategoria)

        processingReport.DataMember = "Table"
        ' Assigning the data to the processing instance passed as sender binds it for this
        ' rendering.
        processingReport.DataSource = dsVerDelphyAux
    End Sub

    ''' <summary>
    ''' Builds the license line: a literal prefix, ", ", the localized license word, a space, then
    ''' nombreEmpresa from the first row of LicenciaAdquirida's first table. An empty result fails
    ''' on the row index.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds = dao.LicenciaAdquirida(IdEmpresa)
        Dim textoLicencia As String = "ControlRisk®" & ", " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")

        Return textoLicencia


    End Function

End Class
