' Defines a report on threat monitoring by organisational area. Its three ID properties each write
' their value into the report parameter of the same name before storing it. When the report needs
' data, the NeedDataSource handler uses those stored IDs to load the rows and the company logo.
' The shared functions return localised label text from the resource file, or look up the company
' name, study name and licence line for a given ID.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class MonitoreoAnteriorAmenaza

    ''' <summary>
    ''' Backing fields for the three IDs. _idEmpresa starts at 5 from the constructor, and the other
    ''' two stay 0 until set.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer

    Public Sub New()
        InitializeComponent()
        ' With no DataSource set here, data comes only from the NeedDataSource handler below,
        ' which fills the processing instance.
        Me.DataSource = Nothing
        ' Assigns the field directly, bypassing the setter, so the "IdEmpresa" report parameter
        ' keeps its designer value until the property itself is set.
        _idEmpresa = 5
    End Sub

    'Función para obtener y ponerle valor al ID de la empresa actual
    Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the parameter lookup throws, the
            ' stored ID keeps its old value.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property
    'Función para obtener el ID del estudio actual
    Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    'Fución para obtener y ponerle valor al ID del monitoreo actual.
    Property IdMonitoreo As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            Me._idMonitoreo = value
        End Set
    End Property

    'Sub para inicializar el Id del Monitoreo y hacerlo parámetro del reporte
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        ' The name "IdMonitoreo" must match a parameter declared on the report. The same holds for
        ' the two subs below.
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

    'Sub para inicializar el Id de la empresa y hacerlo parámetro del reporte
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    'Sub para inicializar el Id del Estudio y hacerlo parámetro del reporte
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    'Función para obtener el Nombre de la empresa actual
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim empresas As DsEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresas = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Return empresas.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each of these label functions returns the resource string for the current UI culture.
    ''' </summary>
    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    'Función para obtener el Nombre del estudio actual
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno
        Dim Estudio As DsEstudio

        servicioEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Estudio = servicioEstudio.CargarEstudio(IdEstudio)

        ' As with the company name, only row 0 is read, so the study must exist.
        Return Estudio.TblEstudio(0).nombreEstudio
    End Function

    Shared Function TituloReporte() As String
        Return My.Resources.Idioma.ReporteMonitoreoAmenazaArea
    End Function

    Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Shared Function Amenaza() As String
        Return My.Resources.Idioma.NombreAmenaza
    End Function

    Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Private Sub ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEvaluacion = New Accesodatosimpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        ' Passes the property values, which are the stored fields and not the report parameters,
        ' with 0 as the last argument.
        Dim data As DataSet = daoEvaluacion.CumplimientoXAmenazaArea(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        ' The data is bound to the runtime processing report passed as sender, not to this
        ' definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merging into a new table named "Table" copies the schema and rows of the first result
        ' table, so the DataMember set next resolves to it.
        Dim tabla = New DataTable("Table")
        tabla.Merge(data.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
        Dim cfgEmpresa As IConfiguracionEmpresa
        Dim dsEmpresas As DsEmpresa

        cfgEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresas = cfgEmpresa.CargarEmpresa(IdEmpresa)

        ' The logo comes from the first row of the company record, using the same IdEmpresa as the
        ' data query.
        picLogo.Value = dsEmpresas.tblEmpresa(0).logo
    End Sub

    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim cfgEmpresa As IConfiguracionEmpresa
        Dim daoEmpresa As Accesodatosimpl.ConfiguracionEmpresa.DaoEmpresa
        Dim data As DataSet

        cfgEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        daoEmpresa = New Accesodatosimpl.ConfiguracionEmpresa.DaoEmpresa

        ' The licence data is read straight from the DAO, by company ID.
        data = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Builds a fixed product prefix, the localised licence word and the company name from the
        ' first licence row. If that table is empty, this line throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & data.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

End Class
