' Fills a Telerik report with the threat-control rows of one company and supplies the localized
' labels and company texts it shows. Setting IdEmpresa copies the id into the report parameter of
' the same name. When the report renders, NeedDataSource uses that id to load the data. The shared
' functions return resource strings, or look up a company name or license line by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio.AmenazaControl

Partial Public Class ReporteAmenazaControl
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Company id that NeedDataSource uses for the query; it stays 0 until IdEmpresa is set.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Sub New()
        ' Requerido para la compatibilidad con el Diseñador de Telerik.Reporting.
        InitializeComponent()
        ' A null DataSource makes Telerik raise NeedDataSource at render time, so the data is
        ' loaded lazily for the current IdEmpresa.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get

            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' Writes the report parameter before the field, so report expressions that read the
            ' parameter see the same company as the query.
            Me.InicializarEmpresa(Value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    Private Sub ReporteAmenazaControl_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim report As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim daoAmenazaControl As Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAmenazaControl)
        ' The data is copied into a new table named "Table" so that the DataMember set below
        ' matches its name.
        Dim newTable As New DataTable("Table")
        Dim tabla As DataTable = daoAmenazaControl.ConsultarAmenazaControlPoridEmpresa(Me.IdEmpresa).TblAmenazaControl
        newTable.Merge(tabla)
        ' Binds to the processing instance passed as sender, not to the report definition.
        report.DataMember = "Table"
        report.DataSource = newTable
    End Sub

    Public Shared Function Pagina() As String
        ' Each shared function here returns a localized string from the resource class.
        Return My.Resources.Idioma.Pagina
    End Function


    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicioEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(com.alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Tabla As DsEmpresa

        Tabla = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first company row; an empty result throws instead of returning an empty name.
        Return Tabla.tblEmpresa(0).nombreEmpresa
    End Function


    Public Shared Function ReporteAmenazaControl() As String
        Return My.Resources.Idioma.ReporteAmenazaControl
    End Function
    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function
    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function
    Public Shared Function Eficacia() As String
        Return My.Resources.Idioma.Efectividad
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim Serd As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Serd = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(com.alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim Ds As DataSet
        Ds = Dao.LicenciaAdquirida(IdEmpresa)
        ' Builds the license text from the resource label and the nombreEmpresa column in the
        ' first row of the first returned table.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & Ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
