' Defines a Telerik report that lists one company's risk categories. Setting IdEmpresa stores the
' id and also copies it into the "IdEmpresa" report parameter. When the report is processed,
' NeedDataSource uses the stored id to load the categories and binds them to the processing
' instance. The shared functions return localized resource strings, or company text looked up by
' id.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteCategoriasriesgo
	Inherits Telerik.Reporting.Report

       Private _idEmpresa As Integer

       Public Sub New()
           Me.InitializeComponent()
           ' Leaving DataSource empty lets Telerik raise NeedDataSource at processing time, where
           ' the data is loaded.
           Me.DataSource = Nothing

       End Sub

       Public Property IdEmpresa() As Integer
           Set(ByVal Valor As Integer)
               ' The report parameter is set before the field, so both hold the same id
               ' afterwards.
               Me.InicializarEmpresa(Valor)
               _idEmpresa = Valor
           End Set
           Get
               Return _idEmpresa
           End Get
       End Property

       Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

           Me.ReportParameters("IdEmpresa").Value = IdEmpresa
       End Sub

       Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

           Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
           Dim dsEmpresa As DsEmpresa = servicioConfiguracion.CargarEmpresa(IdEmpresa)

           ' Reads the first company row, so an id with no matching row throws instead of
           ' returning a value.
           Return dsEmpresa.tblEmpresa(0).nombreEmpresa
       End Function

       Private Sub ReporteCategoriasriesgo_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

           ' Binding is applied to the processing instance passed as sender.
           Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
           Dim dato As IConfiguracionElementoSGR
           Dim table As DataTable
           Dim DsCategoriaRiesgo As DsCategoriaRiesgo
           dato = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
           DsCategoriaRiesgo = dato.ConsultarCategorias(IdEmpresa)
           table = New DataTable("Table")
           ' Merge copies the category rows and schema into a table named "Table", which the
           ' DataMember below refers to.
           table.Merge(DsCategoriaRiesgo.TblCategoriaRiesgo)
           processingReport.DataMember = "Table"

           processingReport.DataSource = table
       End Sub

       Public Shared Function Pagina() As String
           Return My.Resources.Idioma.Pagina
       End Function

       Public Shared Function NombreEmpresa() As String
           Return My.Resources.Idioma.NombreEmpresaShort
       End Function

       Public Shared Function ReporteCategoriasRiesgo() As String
           Return My.Resources.Idioma.ReporteCategoriasRiesgo
       End Function

       Public Shared Function Categoria() As String
           Return My.Resources.Idioma.CategoriaRiesgo
       End Function

       Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
           Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
           Dim factory As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
           Dim dsLicenciaAdquirida As DataSet = factory.LicenciaAdquirida(IdEmpresa)

           ' Takes nombreEmpresa from the first row of the first returned table, so an empty
           ' result throws.
           Return ("ControlRisk®, " + My.Resources.Idioma.Licencia + " ") & dsLicenciaAdquirida.Tables(0).Rows(0)("nombreEmpresa")
       End Function
End Class
