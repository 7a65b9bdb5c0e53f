' A Telerik report that lists the threats of one study with their frequency of occurrence and loss
' range before and after controls. Setting IdEmpresa or IdEstudio writes the value into the report
' parameter of the same name and keeps a copy in a field. The shared functions return localized
' caption text or look up company, study and licence names through the service locator or a
' data-access object. When the report is processed, NeedDataSource uses the IdEstudio field to
' fetch the comparison rows and binds them, so IdEstudio must be set before rendering.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteGeneralEvaluacionDespuesDeControlesComparacion1
    Inherits Telerik.Reporting.Report
#Region "Empresa"
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' makes the handler below supply the data on every processing run.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Set(value As Integer)
            ' This needs a parameter named IdEmpresa defined on the report; the parameter is
            ' written before the backing field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Only row 0 of tblEmpresa is read, so an id with no company row raises an index error instead
    ''' of returning an empty name. With no As clause, the return type is Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ILN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa
        dsEmp = ILN.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
#End Region

#Region "Estudio"
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Dim _idEstudio As Integer
    Public Property IdEstudio As Integer
        Set(value As Integer)
            ' This keeps the IdEstudio report parameter and the field in step; NeedDataSource
            ' reads the field, not the parameter.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
        Get
            Return _idEstudio
        End Get
    End Property
    Protected Sub InicializarEstudio(IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' As with the company name, only the first study row is used, and a missing study raises an
    ''' index error.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ILN As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio = ILN.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
#End Region
#Region "Reporte General Evaluacion De Riesgo"
    ''' <summary>
    ''' These shared functions return entries from My.Resources.Idioma, so captions follow the
    ''' culture used to resolve the resources.
    ''' </summary>
    Public Shared Function ReporteGeneralDeEvaluacionDespuesDeControles1() As String
        Return My.Resources.Idioma.ReporteGeneralDeEvaluacionDespuesDeControles1
    End Function
    Public Shared Function FrecuenciaOcurrenciaAntesDeControles() As String
        Return My.Resources.Idioma.FrecuenciaOcurrenciaAntesDeControles
    End Function
    Public Shared Function FrecuenciaOcurrenciaDespuesDeControles() As String
        Return My.Resources.Idioma.FrecuenciaOcurrenciaDespuesDeControles
    End Function
    Public Shared Function RangoPerdidaAntesDeControles() As String
        Return My.Resources.Idioma.RangoPerdidaAntesDeControles
    End Function
    Public Shared Function RangoPerdidaDespuesDeControles() As String
        Return My.Resources.Idioma.RangoPerdidaDespuesDeControles
    End Function

    Public Shared Function IdAmenaza() As String
        Return My.Resources.Idioma.IdAmenaza
    End Function
    Public Shared Function NombreAmenaza() As String
        Return My.Resources.Idioma.NombreAmenaza
    End Function
    Public Shared Function FrecuenciaOcurrencia() As String
        Return My.Resources.Idioma.FrecuenciaOcurrencia
    End Function
    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    Private Sub ReporteGeneralEvaluacionDespuesDeControlesComparacion1_NeedDataSource(sender As System.Object, e As System.EventArgs) Handles Me.NeedDataSource
        Dim dtReporteGeneralEvaluacionAntesYDespuesDeControles As DataTable
        Dim dsReporteGeneralEvaluacionAntesYDespuesDeControles As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        Dim ILN As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' The study id comes from the IdEstudio property, so a value set only on the report
        ' parameter would not reach this query.
        dsReporteGeneralEvaluacionAntesYDespuesDeControles = ILN.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(IdEstudio)
        ' The table is named "Table" to match the DataMember set below; Merge copies the schema
        ' and rows of TblEstudioAmenaza into it.
        dtReporteGeneralEvaluacionAntesYDespuesDeControles = New DataTable("Table")
        ' In NeedDataSource the sender is the processing instance, so the binding applies to this
        ' run and leaves the report definition's DataSource empty.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        dtReporteGeneralEvaluacionAntesYDespuesDeControles.Merge(dsReporteGeneralEvaluacionAntesYDespuesDeControles.TblEstudioAmenaza)


        'Load and set the data for the report here.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtReporteGeneralEvaluacionAntesYDespuesDeControles
    End Sub
#End Region
    'Licencia
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ILN As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        ' Licence data comes straight from the DAO, and only the first row of the first table is
        ' used.
        Dim dsLicencia As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The result is the fixed label, a comma, the localized Licencia text, a space, then the
        ' company name, for example label + ", " + Licencia + " " + nombreEmpresa.
        Return String.Concat("ControlRisk®, " + My.Resources.Idioma.Licencia, " ") & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
