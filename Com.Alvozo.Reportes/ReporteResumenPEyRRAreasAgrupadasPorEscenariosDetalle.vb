' Telerik report listing existing protection and residual risk by area, grouped by scenario.
' Callers set IdEmpresa and IdEstudio; each setter writes the value into the report parameter of
' the same name and keeps a copy in a field. When the report renders, NeedDataSource uses the
' stored study id to load the detail rows. The shared functions return localized captions from the
' resource file, along with company, study, protection and license text looked up by id through
' the service and data-access locators.
Public Partial Class ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    Public Sub New()
        InitializeComponent()
        ' With no designer-bound source, the report gets its rows from the NeedDataSource handler
        ' below, which Telerik raises when DataSource is Nothing.
        DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so both hold the same id. A
            ' parameter named "IdEmpresa" must be defined on the report for this indexer lookup.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so this returns Object. It reads only the first row of
    ''' tblEmpresa, so the company id must match at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        ' Captions come from the resource manager and follow its current culture, so labels change
        ' with the UI language without code changes.
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Unlike the company id, this field is read again at render time by NeedDataSource. It
            ' must therefore be set on this instance before the report is processed.
            Me.InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Takes the study name from the first row of TblEstudio and returns it as Object. The study id
    ''' must exist.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ControlStudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As LogicaNegocio.DsEstudio = ControlStudio.CargarEstudio(IdEstudio)
        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetallado() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetallado
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function

    Public Shared Function PromedioArea() As String
        Return My.Resources.Idioma.PromedioArea
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdArea As Integer) As String
        Dim ControlEstudioAmenazaControl As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The protection value is converted to text with ToString, so it is formatted with the
        ' current culture.
        Return ControlEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario, IdArea).ToString()
    End Function


    ''' <summary>
    ''' Two-step lookup. The value stored for the study, scenario and area is used as the protection
    ''' id for the company's protection/risk record. For example, if study 10, scenario 2, area 5
    ''' yields 3, the text comes from record 3 for that company.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer, ByVal IdArea As Integer) As String
        Dim ControlEstudioAmenazaControl As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Dim IdProteccion As Integer = ControlEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario, IdArea)
        Dim ea As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = (AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual))
        Dim nuevoDs As LogicaNegocio.DsProteccionRiesgo = ea.ConsultarDatosDeProteccion(IdEmpresa, IdProteccion)
        ' Only the first returned row is read, so a protection id with no record for this company
        ' cannot produce text.
        Return nuevoDs.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    ''' <summary>
    ''' Same two lookups as ObtenerProteccion, but returns the residual-risk description from the
    ''' same record. Each call makes both data-access round trips again.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer, ByVal IdArea As Integer) As String
        Dim ControlEstudioAmenazaControl As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Dim IdProteccion As Integer = ControlEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario, IdArea)
        Dim ea As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = (AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual))
        Dim nuevoDs As LogicaNegocio.DsProteccionRiesgo = ea.ConsultarDatosDeProteccion(IdEmpresa, IdProteccion)
        Return nuevoDs.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function

    Private Sub ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim controlProteccionRiesgo As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the processing instance of the report, so the data is attached to this
        ' render rather than to the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim ds As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' Merging into an empty table named "Table" copies both the schema and the rows of the
        ' first returned table. The name matches the DataMember set just after, so the report
        ' binds to it.
        Dim dt As New DataTable("Table")
        dt.Merge(controlProteccionRiesgo.ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle(IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsEmpresas As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Reads nombreEmpresa from the first row of the first table returned by LicenciaAdquirida.
        ' The result is a fixed prefix, then the localized license label, a space and the company
        ' name.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia & " " & dsEmpresas.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
