' Builds a Telerik report and chart of inherent risk per risk category for one study, with the
' company's logo, name and license line. Setting IdEstudio or IdEmpresa writes the value into a
' report parameter and into a private field. Both data handlers read those fields, so the values
' must be set before the report is processed. The report handler loads the study's rows from the
' stage-two risk service, binds them as a table named "Table" and loads the logo. The chart
' handler queries the same rows again and plots total threats per category id. The shared
' functions return localized text and names looked up by id, for use in report expressions.
Imports System.Drawing
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>
'''  Clase que define el reporte 
''' </summary>
Partial Public Class ReportePerfileriesgoInherentePorCategoriaRiesgo


    ''' <summary>
    ''' Read by both NeedDataSource handlers, so it stays zero until a caller assigns IdEstudio.
    ''' </summary>
    Private _idEstudio As Integer
    ''' <summary>
    ''' Id del estudio cuyos riesgo inherentes se incluiran en el reporte
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is written first, and the field afterwards, so after the setter
            ' runs both hold the same id.
            InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property


    Private _idEmpresa As Integer
    ''' <summary>
    ''' Id dela empresa cuyo logo se incluira en el reporte
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' Same pattern as IdEstudio: the parameter is updated first, then the field that the
            ' logo lookup reads.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa el parametro IdEmpresa
    ''' </summary>
    ''' <param name="IdEmpresa">Id empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Relies on a report parameter with exactly this name; the name is matched as written.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Consulta el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Id empresa</param>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String

        ' CType fails with an InvalidCastException if the located service does not implement
        ' IConfiguracionEmpresa.
        Dim lServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim lDsEmpresa As DsEmpresa

        lDsEmpresa = lServicio.CargarEmpresa(IdEmpresa)

        ' Only the first row is read, so an id with no matching company makes this index fail
        ' instead of returning an empty name.
        Return lDsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function
#Region "Cabeceras y pies de pagina"

    ''' <summary>
    ''' These are shared so that report expressions can call them without an instance; each returns
    ''' a string from the Idioma resources.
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


#End Region

    ''' <summary>
    ''' Inicializa el parametro IdEstudio
    ''' </summary>
    ''' <param name="IdEstudio">Id estudio</param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)

        ' Mirrors InicializarEmpresa, and relies on a parameter named "IdEstudio".
        Me.ReportParameters("IdEstudio").Value = IdEstudio

    End Sub


    ''' <summary>
    ''' Consulta el nombre del estudio
    ''' </summary>
    ''' <param name="IdEstudio">Id estudio</param>
    ''' <returns>Nombre del estudio</returns>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String

        Dim lDsEstudio As DsEstudio

        Dim lServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        lDsEstudio = lServicio.CargarEstudio(IdEstudio)

        ' As with the company name, only the first row is used, and an empty table makes the index
        ' fail.
        Return lDsEstudio.TblEstudio(0).nombreEstudio

    End Function

#Region "Campos del Reporte"



    ''' <summary>
    ''' Localized captions for the report title and its column headers.
    ''' </summary>
    Public Shared Function ReportePerfilRiesgosInherentePorCategoriaRiesgo() As String

        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorCategoriaRiesgo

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

    Public Shared Function Id() As String

        Return My.Resources.Idioma.Id

    End Function

    Public Shared Function RiesgoInherente() As String

        Return My.Resources.Idioma.RiesgoInherente

    End Function

    Public Shared Function NumeroAmenazas() As String

        Return My.Resources.Idioma.NumeroAmenazas

    End Function

    Public Shared Function Categoria() As String

        Return My.Resources.Idioma.Categorias

    End Function


#End Region

    Public Sub New()
        MyBase.New()
        ' Builds the items this class uses, such as Chart1 and picLogo, before any handler can
        ' run.
        Me.InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False


        Dim serie1 As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and axis items first means that processing the report again redraws
        ' the chart instead of appending duplicate bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie1.Name = "Riesgos"
        serie1.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        serie1.Appearance.FillStyle.MainColor = Color.LightBlue
        serie1.Appearance.FillStyle.SecondColor = Color.Blue
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim lServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim lDataset = lServicio.ConsultarRiesgoInherentePorCategoriaRiesgo(Me.IdEstudio)

        ' Each row adds one bar value and one axis label in the same order, so they stay paired.
        ' For example, rows (category 3, 5 threats) and (category 7, 2 threats) give bars 5 and 2
        ' labelled "3" and "7".
        For Each lFila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In lDataset.TblRiesgoAmenazaEstudio

            serie1.AddItem(CDbl(lFila.TotalAmenazas))
            Chart1.PlotArea.XAxis.AddItem(CStr(lFila.idCategoriaRiesgo))

        Next

        ' With AutoScale off, the axis shows the labels added in the loop rather than generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' The series is attached only after all its items are filled.
        Chart1.Series.Add(serie1)

    End Sub

    Private Sub ReportePerfileriesgoInherentePorCategoriaRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim lServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        ' Binding goes to the processing instance passed as sender, not to the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim lDatos As DsRiesgoAmenazaEstudio

        lDatos = lServicio.ConsultarRiesgoInherentePorCategoriaRiesgo(Me.IdEstudio)

        Dim dt = New DataTable("Table")

        ' Merge copies the schema and rows into a new table named "Table", which is the name
        ' DataMember is set to next.
        dt.Merge(lDatos.TblRiesgoAmenazaEstudio)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt


        Dim lServicioEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim lDsEmpresa As DsEmpresa

        ' Uses the IdEmpresa field, so the logo is empty or fails if no company id was set.
        lDsEmpresa = lServicioEmpresa.CargarEmpresa(IdEmpresa)

        picLogo.Value = lDsEmpresa.tblEmpresa(0).logo

    End Sub

    Public Shared Function de() As String

        ' Surrounded by spaces so it can be joined between two values without further padding.
        Return " " & My.Resources.Idioma.de & " "

    End Function

    ''' <summary>
    ''' Reads the license data directly through DaoEmpresa, taking the "nombreEmpresa" column from
    ''' the first row of the first table.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim lServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim lDaoEmpresa As New DaoEmpresa

        Dim lLicencia As Data.DataSet = lDaoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Produces "ControlRisk®, " followed by the localized license text, a space and the
        ' company name.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & lLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
