' Telerik report that lists a study's impact ranges. Setting IdEstudio or IdEmpresa first writes
' the value into the report parameter of the same name and then stores it in its backing field.
' The shared functions return localized labels from resources, or company and study names fetched
' through LocalizadorServicios. When processing asks for data, the NeedDataSource handler loads
' the ranges for the current IdEstudio and binds them as a table named "Table". Licencia builds a
' license caption from a separate DAO query.
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing

Partial Public Class ReporteRangosEvaluacionDelphy
    Inherits Telerik.Reporting.Report


    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so ReportParameters and _idEstudio carry
            ' the same id.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _idEmpresa As Integer

    Public Overloads Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The company id is kept in the "IdEmpresa" report parameter the same way the study id
            ' is.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' Only the first row's name is returned, so the id must match at least one company row or
        ' the indexing fails.
        Return ds.tblEmpresa(0).nombreEmpresa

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
        ReportParameters("IdEstudio").Value = IdEstudio

    End Sub
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim ds As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        ds = servicio.CargarEstudio(IdEstudio)
        ' As with the company name, this needs at least one study row for the id.
        Return ds.TblEstudio(0).nombreEstudio


    End Function

    ''' <summary>
    ''' Texts for this report come from IdiomaConsolidado, while the shared labels below come from
    ''' Idioma.
    ''' </summary>
    Public Shared Function ReporteRangosEvaluacionDelphy() As String
        Return My.Resources.IdiomaConsolidado.ReporteRangosEvaluacionDelphy
    End Function

    Public Shared Function TextoRangosImpacto() As String
        Return My.Resources.IdiomaConsolidado.TextoRangosImpacto
    End Function

    Public Shared Function TextoCien() As String
        Return My.Resources.IdiomaConsolidado.TextoCien
    End Function

    Public Shared Function De() As String
        Return My.Resources.Idioma.Desde
    End Function

    Public Shared Function A() As String
        Return My.Resources.Idioma.Hasta
    End Function

    Public Shared Function Impacto() As String
        Return My.Resources.Idioma.Impacto
    End Function

    Public Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    Public Sub New()

        ' Esta llamada al Diseñador es necesaria.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' IdEstudio is read here, when processing starts, so it must be set before the report is
    ''' rendered.
    ''' </summary>
    Private Sub ReporteRangosImpactoEvaluacion_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim ds As DsRangoImpacto
        Dim servicio As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        ds = servicio.ConsultaReporteDelphyUno(IdEstudio)


        ' The sender is the processing instance of the report, so the data source set below
        ' applies to this run only.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table = New DataTable("Table")


        ' Merging into an empty untyped table copies the schema and rows of TblRangoImpacto under
        ' the name "Table".
        table.Merge(ds.TblRangoImpacto)


        ' DataMember must equal the table name given above, or the report finds no data member.
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim servicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        ' The license data comes straight from DaoEmpresa as an untyped DataSet.
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)


        ' The caption joins the product name, the localized license word and nombreEmpresa from
        ' the first row of the first table, so that query must return at least one row.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
