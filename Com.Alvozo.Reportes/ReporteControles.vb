' Defines a Telerik report that lists one company's controls. Setting IdEmpresa copies the id into
' the report parameter "IdEmpresa" and into a field. When the report renders, the NeedDataSource
' handler reads that field. It loads the company's controls through LocalizadorServicios and binds
' them as a table named "Table". IdEmpresa must therefore be set before rendering. Shared
' functions return localized captions from Idioma, the company name and the license text.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes.My.Resources
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteControles
    Inherits Telerik.Reporting.Report


#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' makes the handler below supply the data.
        DataSource = Nothing
    End Sub
#End Region

#Region "Atributos"
    Private _idEmpresa As Integer
#End Region

#Region "Propiedades"
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is updated before the field, so both hold the same company id.
            InicializarEmpresa(Value)
            Me._idEmpresa = Value
        End Set
    End Property
#End Region

#Region "Métodos"
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so an empty tblEmpresa makes this index fail.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    Private Sub ReporteControles_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The data is bound to this processing instance, not to the report definition, whose
        ' DataSource stays Nothing.
        Dim report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim servicio As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsControl = servicio.ConsultarControlesPorEmpresa(IdEmpresa)

        Dim Tabla As New DataTable("Table")
        ' Merge copies the schema and rows of TblControl into a table named "Table", the name set
        ' as DataMember next.
        Tabla.Merge(ds.TblControl)
        report.DataMember = "Table"
        report.DataSource = Tabla
    End Sub
#End Region

#Region "Traducciones dinámicas"
    Public Shared Function Pagina() As String
        Return Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteControles() As String
        Return Idioma.ReporteControles
    End Function

    Public Shared Function NombreTipo() As String
        Return Idioma.NombreTipo
    End Function

    Public Shared Function NombreClase() As String
        Return Idioma.NombreClase
    End Function

    Public Shared Function NombreEfectividad() As String
        Return Idioma.Efectividad
    End Function

    Public Shared Function Control() As String
        Return Idioma.Control
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The license text uses nombreEmpresa from the first row of the first table that
        ' LicenciaAdquirida returns.
        Return "ControlRisk®, " + Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region


End Class
