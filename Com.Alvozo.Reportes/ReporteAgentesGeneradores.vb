' Telerik report that lists the generator agents of one company. Setting IdEmpresa first copies
' the id into the "IdEmpresa" report parameter and then stores it, and the constructor applies 5
' this way. At render time NeedDataSource loads agents for the current IdEmpresa from the
' configuration service and binds them as a table named "Table". Shared functions return localized
' label text and look up a company's name and license line by id.
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing
Imports System.Data
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteAgentesGeneradores

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is set before the field, so report expressions reading the parameter
            ' see the same id that NeedDataSource uses.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Sub New()
         
        InitializeComponent()
        ' With no source bound, Telerik raises NeedDataSource, which is where the data gets
        ' loaded.
        Me.DataSource = Nothing
         
        ' Assigning through the property also sets the report parameter.
        IdEmpresa = 5

    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        ReportParameters("IdEmpresa").Value = IdEmpresa
  
    End Sub

    Private Sub ReporteAgentesGeneradores_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
           
        ' sender is the processing instance of the report, so the binding below applies to this
        ' rendering.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim Serv1 As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim DsAgente As DsAgenteGenerador = Serv1.ConsultarAgentes(IdEmpresa)

        ' Merge copies the schema and rows of TblAgenteGenerador into a table named "Table", which
        ' matches the DataMember set below.
        Dim sourceTable As New DataTable("Table")
        sourceTable.Merge(DsAgente.TblAgenteGenerador)

        processingReport.DataMember = "Table"
        processingReport.DataSource = sourceTable

    End Sub

#Region "Funciones"
    Public Shared Function Pagina() As String

        Return My.Resources.Idioma.Pagina

    End Function

    Public Shared Function NombreEmpresa() As String

        Return My.Resources.Idioma.NombreEmpresaShort

    End Function

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim Servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = Servicio.CargarEmpresa(IdEmpresa)

        ' Reads the first row, so an id with no matching row throws.
        Return ds.tblEmpresa(0).nombreEmpresa

    End Function

    Public Shared Function ReporteAgentesGeneradores() As String

        Return My.Resources.Idioma.ReporteAgentesGeneradores

    End Function
    Public Shared Function IdAgente() As String

        Return My.Resources.Idioma.IdAgente

    End Function

    Public Shared Function InternoExterno() As String

        Return My.Resources.Idioma.InternoExterno

    End Function

    Public Shared Function Descripcion() As String

        Return My.Resources.Idioma.Descripcion

    End Function

    Public Shared Function TipoAgente(ByVal interno As Boolean) As String


        If interno Then
            Return My.Resources.Idioma.Interno
        Else
            Return My.Resources.Idioma.Externo
        End If

    End Function


    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim Servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim dsEmpresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Yields "ControlRisk®, ", then the Licencia text, a space and nombreEmpresa from the
        ' first row of the first table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function
#End Region

End Class
