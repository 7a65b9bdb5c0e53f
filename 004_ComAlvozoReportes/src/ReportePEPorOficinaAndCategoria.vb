Imports System.Web
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReportePEPorOficinaAndCategoria
    Inherits Telerik.Reporting.Report

#Region "Parametros"
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Each setter writes the report parameter before the field. Designer expressions such as
    ''' =NombreEmpresaActual(Parameters.IdEmpresa) and =Licencia(Parameters.IdEmpresa) read the
    ''' parameter, not the field.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private _idOficina As Integer
    Public Property IdOficina() As Integer
        Get
            Return _idOficina
        End Get
        Set(ByVal value As Integer)
            InicializarOficina(value)
            _idOficina = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter names used in these three methods must match the names registered in
    ''' InitializeComponent.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarOficina(ByVal IdOficina As Integer)
        Me.ReportParameters("IdOficina").Value = IdOficina
    End Sub

#End Region

#Region "Métodos que se utilizan en el reporte"



    ''' <summary>
    ''' Called from the header expression. Reads the first row of tblEmpresa, so an id with no
    ''' company leaves the table empty and reading row 0 throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        Dim nombre As String
        empresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        nombre = empresa.tblEmpresa(0).nombreEmpresa
        Return nombre
    End Function

    ''' <summary>
    ''' Designer expressions such as =Pagina() call these helpers by name, so they must stay
    ''' Public Shared. Each returns localized text from the Idioma resources.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function ReportePEyRRPorOficinaAndCategoria() As String
        Return My.Resources.Idioma.ReportePEyRRPorOficinaAndCategoria
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

#End Region

#Region "metodos que no son utilizados en el reporte"

    ''' <summary>
    ''' DataSource stays Nothing so the report raises NeedDataSource, which loads rows for the
    ''' current parameters.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.DataSource = Nothing
    End Sub

#End Region

End Class
