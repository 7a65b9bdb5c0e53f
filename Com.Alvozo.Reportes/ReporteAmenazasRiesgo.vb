Imports System.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.Entidades
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>
''' Reporte de amenazas por categoria
''' </summary>
''' <remarks></remarks>
Partial Public Class ReporteAmenazasRiesgo
    Inherits Telerik.Reporting.Report

#Region "Propiedades"

    ''' <summary>
    ''' Id de la empresa
    ''' </summary>
    ''' <remarks></remarks>
    Private _idEmpresa As Integer

    ''' <summary>
    ''' Id de la empresa
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The value goes into the report parameter as well, because the header and footer
            ' expressions read Parameters.IdEmpresa, not this property.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Inicializar empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    ''' <remarks></remarks>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la empresa actual 
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    ''' <returns>Nombre de la empresa</returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim interfaz As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datos As DsEmpresa

        datos = interfaz.CargarEmpresa(IdEmpresa)
        ' Expects the company query to return at least one row. Row 0 is read without a check.
        Return datos.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Traduccion de la palabra Pagina
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Obtiene el nombre de la empresa
    ''' </summary>
    ''' <returns>Nombre de la empresa</returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Obtiene el nombre Estudio
    ''' </summary>
    ''' <returns>Nombre</returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio()
    End Function

    ''' <summary>
    ''' Obtiene el nombre estudio
    ''' </summary>
    ''' <returns>Nombre</returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto()
    End Function

    ''' <summary>
    ''' Id del estudio
    ''' </summary>
    ''' <remarks></remarks>
    Private _idEstudio As Integer

    ''' <summary>
    ''' Id del Estudio
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The header reads Parameters.IdEstudio, so the parameter is kept in step with the
            ' field.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializar Estudio
    ''' </summary>
    ''' <param name="IdEstudio">IdEstudio</param>
    ''' <remarks></remarks>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Obtiene el nombre Estudio
    ''' </summary>
    ''' <param name="IdEstudio">Id del estudio</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object
        Dim interfaz As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datos As DsEstudio
        datos = interfaz.CargarEstudio(IdEstudio)
        ' Expects the study query to return at least one row.
        Return datos.TblEstudio(0).nombreEstudio
    End Function

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Traducciones
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReporteAmenazasRiesgo() As String
        Return My.Resources.Idioma.ReporteAmenazasRiesgo
    End Function

    ''' <summary>
    ''' Traduccion de la palabra Riesgos
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Riesgos() As String
        Return My.Resources.Idioma.Riesgos
    End Function

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, so rows are
        ' loaded from the current IdEstudio rather than at construction.
        Me.DataSource = Nothing
    End Sub

    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.Cantidad
    End Function

    Public Shared Function Amenazas() As String
        Return My.Resources.Idioma.Amenazas
    End Function

#End Region

#Region "Graficos"

    ''' <summary>
    ''' Inicializacion de la grafica
    ''' </summary>
    ''' <param name="sender">Propiedades dependiendo de la actividad</param>
    ''' <param name="e">Tipo de dato de la actividad</param>
    ''' <remarks></remarks>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim series As Telerik.Reporting.Charting.ChartSeries

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False


        series = New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and axis first keeps repeated renders from stacking a second pie on
        ' the first.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        series.Name = "Riesgos"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie

        Dim daRiesgoAmenaza As DsRiesgoAmenazaEstudio
        ' The chart needs the shares that LlenarDatos computes. A direct query would leave
        ' significadoRiesgo unfilled.
        daRiesgoAmenaza = LlenarDatos()
        For Each rwRiesgoAmenaza As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In daRiesgoAmenaza.TblRiesgoAmenazaEstudio

            ' The label joins the category id and its share, for example category 4 with 25 gives
            ' "4 - 25%" after the Id text.
            series.AddItem(CDbl(rwRiesgoAmenaza.significadoRiesgo), My.Resources.Idioma.Id & " " & CStr(rwRiesgoAmenaza.idCategoriaRiesgo) & " - " & rwRiesgoAmenaza.significadoRiesgo & "%")

        Next

        Me.Chart1.Series.Add(series)
    End Sub

    ''' <summary>
    ''' Carga los datos de amenazas por categoria de riesgo
    ''' </summary>
    ''' <remarks></remarks>
    Private Function LlenarDatos() As DsRiesgoAmenazaEstudio

        Dim interfaz As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim completado As Double

        ' IdEstudio must be set before rendering, or the query runs with 0.
        datos = interfaz.ConsultarRiesgoInherentePorCategoriaRiesgo(IdEstudio)
        Dim totalAmenazas As Integer = 0

        For Each RwRiesgoAmenaza As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            totalAmenazas = totalAmenazas + RwRiesgoAmenaza.TotalAmenazas
        Next

        For Each rwRiesgoAmenaza As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datos.TblRiesgoAmenazaEstudio
            ' When no row has threats, every share is set to 0 and no division takes place.
            If (totalAmenazas > 0) Then
                ' Each row's share of all threats as a percentage, rounded to two decimals; for
                ' example, 3 threats out of 12 gives 25.
                completado = Math.Round(System.Convert.ToDouble(rwRiesgoAmenaza.TotalAmenazas) / System.Convert.ToDouble(totalAmenazas) * System.Convert.ToDouble(100), 2)
            Else
                completado = 0
            End If
            ' The share is written back into the row as text. The detail line appends "%" to it,
            ' and the chart converts it back with CDbl.
            rwRiesgoAmenaza.significadoRiesgo = completado.ToString()
        Next


        ' The footer total is the raw threat count, not a percentage. It is overwritten on every
        ' call, and both the report and the chart call this method.
        txtTotal.Value = totalAmenazas

        Return datos
    End Function

    ''' <summary>
    ''' Carga de la Informacion a Reporte
    ''' </summary>
    ''' <param name="sender">Propiedades dependiendo de la actividad</param>
    ''' <param name="e">Tipo de dato de la actividad</param>
    ''' <remarks></remarks>
    Private Sub ReporteAmenazasRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim daRiesgoAmenaza As DsRiesgoAmenazaEstudio
        daRiesgoAmenaza = LlenarDatos()

        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' The rows are copied into a table named "Table", and DataMember must match that name. Its
        ' columns feed the Fields.* expressions in the detail section.
        Dim dt As DataTable = New DataTable("Table")

        dt.Merge(daRiesgoAmenaza.TblRiesgoAmenazaEstudio)

        processingReport.DataMember = "Table"

        processingReport.DataSource = dt

        Dim interfaz As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datos As DsEmpresa

        datos = interfaz.CargarEmpresa(IdEmpresa)
        ' The logo is loaded again on every render from the first company row.
        picLogo.Value = datos.tblEmpresa(0).logo
    End Sub
#End Region

#Region "Pie de Pagina"

    ''' <summary>
    ''' pie de pagina traducido
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function de() As String
        ' The surrounding spaces separate the word from the page numbers in the footer expression.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' Texto de la licencia adquirida por la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    ''' <returns>Texto de la licencia</returns>
    ''' <remarks></remarks>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim interfaz As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As DaoEmpresa = New DaoEmpresa()
        Dim datos As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' Reads the company name from the first row of the first table returned for the licence.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datos.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region

End Class
