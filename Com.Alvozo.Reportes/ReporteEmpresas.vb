Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos
Imports System.Data
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Reporte de empresas con la licencia adquirida.
''' </summary>
Partial Public Class ReporteEmpresas
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' The data source stays Nothing so that NeedDataSource is raised on every render and the
    ''' company list is queried fresh each time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'Set the binding for this report
        Me.DataSource = Nothing
    End Sub

    ''' <summary>   
    ''' Consulta las empresas y las asigna como origen de datos del reporte.  
    ''' </summary>  
    Private Sub ReporteEmpresas_NeedDataSource(sender As Object, _
              e As System.EventArgs) Handles Me.NeedDataSource

        Dim processingReport = _
            DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim logicaEmpresa As IDaoEmpresa
        logicaEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

        ' The table name must match the DataMember set below, "Table".
        Dim dataTable As New DataTable("Table")

        ' The result must hold the columns idEmpresa and nombreEmpresa, which the detail text
        ' boxes bind to.
        dataTable.Merge(logicaEmpresa.ConsultarEmpresa())

        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTable
    End Sub
    ''' <summary>
    ''' Título del reporte
    ''' </summary>
    ''' <returns>Título del reporte</returns>
    Public Shared Function t() As String
        Return My.Resources.Idioma.ReporteEmpresas
    End Function
    ''' <summary>
    ''' Identificador de la empresa.
    ''' </summary>
    ''' <returns>Identificador de la empresa</returns>
    Public Shared Function IdEmpresa() As String
        ' Shared so that report expressions can call it, here "=IdEmpresa()"; renaming it breaks
        ' that binding.
        Return My.Resources.Idioma.IdEmpresa
    End Function

    ''' <summary>
    ''' Nombre de la empresa.
    ''' </summary>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresa
    End Function

    ''' <summary>   
    ''' Hace referencia al atributo "Página" 
    ''' </summary>  
    ''' <returns>Atributo página en el idioma especificado</returns>  
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>   
    ''' Función que despliega la licencia    
    ''' </summary>  
    Public Shared Function Licencia(IdEmpresa As Integer) As String


        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresas As New DaoEmpresa()
        Dim resultado As DataSet = daoEmpresas.LicenciaAdquirida(IdEmpresa)

        ' The footer calls this through "=Licencia(Parameters.IdEmpresa)"; if no licence row comes
        ' back, Rows(0) throws instead of printing an empty footer.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & resultado.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
