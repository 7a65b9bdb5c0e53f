' Builds a Telerik report of the backup history, with its caption and column texts supplied by
' shared functions that read the language resources. Setting IdEmpresa stores the company id and
' also copies it into the report parameter of the same name. When the report is processed,
' NeedDataSource loads the backup history into the processing instance and reads that company's
' record to show its logo. IdEmpresa therefore has to be set before rendering, or the lookup runs
' with the default of zero.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.Core.Seguridad.Dao
Imports Com.Alvozo.LogicaNegocio


Partial Public Class CopiaBDControlRisk
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()

        ' En caso de no utilizar un origen de datos, asigne nulo (puede agregar parámetros con nombre o posición aquí)
        DataSource = Nothing
    End Sub


#Region "Propiedades del reporte"

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Writes the report parameter first, so the report definition is expected to declare a
            ' parameter named IdEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
#End Region

#Region "Textos con idioma"

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'Obtenemos el servicio
        Dim srCE As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Obtenemos la empresa
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = srCE.CargarEmpresa(IdEmpresa)

        ' Returns the name from the first row of tblEmpresa only.
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    Public Shared Function Reporte() As String
        Return My.Resources.Idioma.ReporteHistorialBackups
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function NombreBackup() As String
        Return My.Resources.Idioma.NombreBackup
    End Function
    Public Shared Function UsuarioRealizoBackup() As String
        Return My.Resources.Idioma.UsuarioRealizoBackup
    End Function
    Public Shared Function ComentarioBackup() As String
        Return My.Resources.Idioma.ComentarioBackup
    End Function

    Private Sub ReporteHistorialBackups_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' The sender is the processing instance for this run, so the data is bound there rather
        ' than to the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' bind the report to the DataSet object
        Dim dao As New DaoBackup()
        Dim ds As DataSet = dao.consultarHistorialBackup("")

        processingReport.DataSource = ds
        Dim srCE As LogicaNegocio.Configuracion.IConfiguracionEmpresa

        srCE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Obtenemos la empresa
        Dim dsEmpresa As DsEmpresa
        ' Uses the id stored by the IdEmpresa setter; an unset property gives zero.
        dsEmpresa = srCE.CargarEmpresa(Me.IdEmpresa)

        ' display the logo of the company
        picLogo.Value = dsEmpresa.tblEmpresa.Item(0).logo

    End Sub

#End Region

#Region "Propiedades del reporte"
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function
    Public Shared Function ModuloDato() As String
        Return My.Resources.Idioma.modSeguridad
    End Function
    Public Shared Function de() As String
        ' Pads the resource text with a space on each side so it reads cleanly between two page
        ' numbers in expressions such as page 2 of 5.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim srCE As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        srCE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim LicenciasEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsDatosLicencia As DataSet = LicenciasEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The license line ends with the nombreEmpresa column of the first row of the first table
        ' returned by LicenciaAdquirida.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsDatosLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region
End Class
