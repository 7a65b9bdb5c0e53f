' Builds a Telerik report that lists, for one study, the controls identified per threat. Callers
' set IdEmpresa and IdEstudio; each setter writes the value into the report parameter of the same
' name before storing it in the backing field. When Telerik raises NeedDataSource, the handler
' loads that study's rows through the data-access locator and binds them under the member "Table".
' The shared functions return captions from the Idioma resources. NombreEmpresaActual,
' NombreEstudioActual and Licencia each read row 0 of a company, study or license lookup.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


Partial Public Class ReporteIdentificacionControlesPorAmenaza
    Inherits Telerik.Reporting.Report


    Public Sub New()
        Me.InitializeComponent()
        ' DataSource is cleared so that Telerik raises NeedDataSource, and the data is then loaded
        ' in the handler below.
        Me.DataSource = Nothing
    End Sub

    'IdEmpresa
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report must define a parameter named "IdEmpresa", or this lookup by name fails
            ' before the field is updated.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Has no As clause, so the name comes back typed as Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'conexion con la logica de configuracion con empresas
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresaActual As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmpresaActual = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads only the first row. An id with no matching company leaves the table empty, and
        ' indexing row 0 then throws.
        Return dsEmpresaActual.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The shared caption functions from here onward all return localized text from
    ''' My.Resources.Idioma.
    ''' </summary>
    Public Shared Function Pagina() As String
        Pagina = My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        NombreEmpresa = My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        NombreEstudio = My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        NombreEstudioCompleto = My.Resources.Idioma.NombreEstudioCompleto
    End Function

    'IdEstudio
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' The report must define a parameter named "IdEstudio". The setter calls this first, so a
        ' failing lookup leaves _idEstudio unchanged.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        'conexion con la logica de configuracion con empresas
        Dim iSgrEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudioActual As Com.Alvozo.LogicaNegocio.DsEstudio = iSgrEtapaUno.CargarEstudio(IdEstudio)

        ' As with the company lookup, a study id with no rows makes Item(0) throw.
        Return dsEstudioActual.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReporteIdentificacionControlesPorAmenaza() As String
        ReporteIdentificacionControlesPorAmenaza = My.Resources.Idioma.ReporteIdentificacionControlesPorAmenaza
    End Function

    Public Shared Function Tipo() As String
        Tipo = My.Resources.Idioma.Tipo
    End Function

    Public Shared Function Clase() As String
        Clase = My.Resources.Idioma.Clase
    End Function

    Public Shared Function SeUtiliza() As String
        SeUtiliza = My.Resources.Idioma.SeUtiliza
    End Function

    Public Shared Function Si() As String
        Si = My.Resources.Idioma.Si
    End Function

    Public Shared Function No() As String
        No = My.Resources.Idioma.No
    End Function

    Public Shared Function Frecuencia() As String
        ' Returns the FrecuenciaOcurrencia resource, not a resource named Frecuencia.
        Frecuencia = My.Resources.Idioma.FrecuenciaOcurrencia
    End Function

    ''' <summary>
    ''' Reads Me.IdEstudio, so IdEstudio must be set before the report is processed. If it is never
    ''' set, it is still 0 and that is the id queried.
    ''' </summary>
    Private Sub ReporteIdentificacionControlesPorAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)

        ' The data is bound to the processing instance passed as sender, so it applies to this
        ' rendering run rather than to the report definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dt As New Data.DataTable("Table")
        ' Merge copies the schema and rows of the first returned table into a table named "Table".
        ' That name matches the DataMember set on the next line.
        dt.Merge(daoEstudioAmenazaControl.ReporteIdentificacionControlesPorAmenaza(Me.IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub
    Public Shared Function Amenaza() As String
        Amenaza = My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function Control() As String
        Control = My.Resources.Idioma.Control
    End Function
    Public Shared Function CalificacionRI() As String
        CalificacionRI = My.Resources.Idioma.CalificacionRiesgoInherente
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        'conexion con la logica de configuracion con empresas
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' Creates DaoEmpresa directly instead of getting it through a service locator.
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As DataSet

        dsEmpresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Concatenates "ControlRisk®, ", the Licencia caption, a space and the nombreEmpresa
        ' column of the first license row. For example, caption "Licencia" and name "Acme" give
        ' "ControlRisk®, Licencia Acme". An empty result throws on Rows(0).
        Return ("ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsEmpresa.Tables(0).Rows(0)("nombreEmpresa"))

    End Function

End Class
