Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports System.Data.DataTable
Imports System.Data.DataSet
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteOficinas
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, so the rows
        ' are loaded by ReporteOficinas_NeedDataSource below.
        DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The value is pushed into the "IdEmpresa" report parameter, because the header and
            ' footer expressions read Parameters.IdEmpresa, not this field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Called by name from designer expressions, so renaming it breaks them. Only the first row is
    ''' used, and an empty result throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim svc As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = svc.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function


    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal Value As Integer)
            ' Mirrors IdEmpresa: the "IdArea" parameter feeds NombreAreaActual in the header.
            InicializarArea(value)
            _idArea = value
        End Set
    End Property
    Protected Sub InicializarArea(ByVal IdArea As Integer)
        ReportParameters("IdArea").Value = IdArea
    End Sub

    Public Shared Function NombreAreaActual(ByVal IdArea As Integer)
        Dim ds As DsAreaOrganizacional
        Dim svc As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ds = svc.CargarAreaOrganizacional(IdArea)
        Return ds.TblAreaOrganizacional(0).nombreArea
    End Function


    ''' <summary>
    ''' These shared functions are bound by name in designer expressions, such as "=Pagina() +
    ''' PageNumber".
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function IdOficinas() As String
        Return My.Resources.Idioma.IdOficina
    End Function

    Public Shared Function NombreArea() As String
        Return My.Resources.Idioma.NombreArea
    End Function

    Public Shared Function NombreOficina() As String
        Return My.Resources.Idioma.NombreOficina
    End Function

    Public Shared Function ZonaGeografica() As String
        Return My.Resources.Idioma.NombreZonaGeografica
    End Function

    Public Shared Function ReporteOficinas() As String
        Return My.Resources.Idioma.ReporteOficinas
    End Function

    'Proveer la fuente de datos
    Private Sub ReporteOficinas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        'Para crear informes a partir de los datos en directo, el informe debe
        ' declarar una fuente de datos, por lo que el vínculo de datos puede personalizarse.
        ' Esto se hace en el controlador Report.NeedDataSource.
        'La fuente de datos debe reasignarse en el mismo manipulador.

        'Para personalizar el vínculo de datos, el informe debe declarar su propia fuente
        ' de datos. Asigne un nombre a la fuente de datos y vincule los datos de la misma.
        ' El fragmento de código a continuación muestra el uso habitual de NeedDataSource.
        Dim daoOficina As IDaoOficina
        Dim dt As Data.DataTable
        ' The data must be set on the processing instance passed as sender.
        Dim instanciaReporteOficinas As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        daoOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficina)
        ' The "Table" name must match the DataMember set below.
        dt = New Data.DataTable("Table")
        ' Merge copies the columns that the detail row binds: idOficina, nombreOficina and
        ' nombreZona.
        dt.Merge(daoOficina.ConsultarOficinasPoridArea(IdArea).TblOficina)
        instanciaReporteOficinas.DataMember = "Table"
        instanciaReporteOficinas.DataSource = dt


    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim inst As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim instancia1 As DaoEmpresa = New DaoEmpresa()
        Dim ds As DataSet = instancia1.LicenciaAdquirida(IdEmpresa)

        ' Reads the first row of the first table.
        Return CStr("ControlRisk®, " + My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa"))
    End Function

End Class
