' Builds a Telerik report of the threats left without controls in one study, with the client
' company's logo. The caller sets IdEmpresa and IdEstudio, and each setter copies its value into
' the report parameter of the same name before storing it. When the report is rendered, the
' NeedDataSource handler reads both fields to load the study's evaluation rows and the company
' logo. The shared functions return localized captions and look up company, study and license text
' by identifier.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl.Usuario
Imports Com.Alvozo.LogicaNegocio.Usuario

Partial Public Class AmenazasSinControles
    Inherits Telerik.Reporting.Report
    Public Sub New()
        Me.InitializeComponent()
        ' With no data source set, Telerik raises NeedDataSource at render time, so the rows are
        ' loaded in that handler from the identifiers set after construction.
        Me.DataSource = Nothing
    End Sub

#Region "Empresa"
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Identificador único de la empresa que contrató el estudio con la empresa a la que pertenece el usuario del 
    ''' sistema. Esta propiedad debe ser inicializada antes de poder utilizar el reporte. 
    ''' Corresponde a un parámetro del reporte.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so both always hold the same value. The
            ' data handler reads the field, not the parameter.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Obtiene el nombre de la empresa contratante con su identificador único
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador único de la empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name "IdEmpresa" must match a parameter defined on the report.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' With no As clause the return type is Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read. An empty result makes Item(0) throw.
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function 'NombreEmpresaActual

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

#End Region

#Region "Lenguaje"
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

#End Region

#Region "Estudio"
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written first, as in IdEmpresa. NeedDataSource passes this field to
            ' the data access call.
            Me.InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)
        ' Only the first row of TblEstudio is used. A study id with no rows throws here.
        Return dsEstudio.TblEstudio.Item(0).nombreEstudio
    End Function

#End Region

#Region "Títulos"
    Public Shared Function ReporteProteccionExistentePorEscenarioYAmenaza() As String
        Return My.Resources.Idioma.ReportePEEscenarioAmenazaSinControl
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function
    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    Public Shared Function RiesgoDespuesDeControles() As String
        Return My.Resources.Idioma.RiesgoDespuesDeControles
    End Function
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    Public Shared Function PromedioPorClaseControl() As String
        Return My.Resources.Idioma.PromedioPorClaseControl
    End Function
    Public Shared Function CumpleLaMezcla() As String
        Return My.Resources.Idioma.CumpleLaMezcla
    End Function
    ''' <summary>
    ''' Turns the mix flag into localized yes or no text.
    ''' </summary>
    Public Shared Function CumpleMezcla(ByVal criterio As Boolean) As String
        If (criterio = True) Then
            Return My.Resources.Idioma.Si
        Else
            Return My.Resources.Idioma.No
        End If
    End Function
    ''' <summary>
    ''' Turns the cost-benefit flag into localized reasonable or not reasonable text.
    ''' </summary>
    Public Shared Function CostoBen(ByVal criterio As Boolean) As String
        If (criterio = True) Then
            Return My.Resources.Idioma.Razonable
        Else
            Return My.Resources.Idioma.NoRazonable
        End If
    End Function
    Public Shared Function CostoBeneficio() As String
        Return My.Resources.Idioma.CostoBeneficio
    End Function

    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function
    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function
#End Region

    ''' <summary>
    ''' The data is bound to the processing instance passed as sender, not to the report definition.
    ''' IdEstudio and IdEmpresa must both be set before rendering, because this handler reads them
    ''' directly.
    ''' </summary>
    Private Sub ReporteProteccionExistentePorEscenarioAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim reporte As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim proteccionRiesgoResidual As New DaoProteccionExistenteRiesgoResidual
        Dim dt As New DataTable
        ' Only the first table of the returned set is used. Merge copies its schema and rows into
        ' the new, empty DataTable.
        dt.Merge(proteccionRiesgoResidual.EvaluacionAmenazasSinControles(Me.IdEstudio).Tables(0))
        reporte.DataMember = "Table"
        reporte.DataSource = dt
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row for IdEmpresa. An unknown id throws before the
        ' picture is set.
        Me.picLogo.Value = dsEmpresa.tblEmpresa.Item(0).logo
    End Sub

    Public Shared Function de() As String
        ' The localized word gets a space on each side, so it can be placed between two values
        ' without extra spacing.
        Return " " + My.Resources.Idioma.de + " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As New DaoEmpresa
        ' The license row is looked up through DaoEmpresa, not through the service-located
        ' configuration.
        Dim ds As DataSet = empresa.LicenciaAdquirida(IdEmpresa)
        ' The & operator converts the nombreEmpresa field from the first row to text. An empty
        ' result set makes Rows(0) throw.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
