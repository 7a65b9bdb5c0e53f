' Builds a Telerik report of a study's control objectives by scenario, plus shared helpers that
' return localized captions or look up company, study, protection and residual-risk text. Setting
' IdEmpresa or IdEstudio copies the value into the report parameter of the same name, then stores
' it in a backing field. When the engine raises NeedDataSource, the handler loads the rows for
' IdEstudio through the data-access locator and binds them under the name "Table". Each lookup
' helper reads only row 0 of the data set it gets back, so an id with no matching row raises an
' exception instead of returning text.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteObjetivosControlPorEscenariosDetalle
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource as Nothing lets the report engine raise NeedDataSource, which is
        ' where the rows are actually supplied.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so a report without an "IdEmpresa"
            ' parameter fails here and the field keeps its old value.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters.Item("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object; it yields the name in the first
    ''' tblEmpresa row for the given id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim daoEmp As IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As LogicaNegocio.DsEmpresa = daoEmp.CargarEmpresa(IdEmpresa)

        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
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

    ''' <summary>
    ''' Backing value for IdEstudio; the NeedDataSource handler reads it through the property to
    ''' choose which study's rows to load.
    ''' </summary>
    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Same order as IdEmpresa: the "IdEstudio" report parameter must exist or the setter
            ' fails before the field changes.
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters.Item("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Has no declared return type; looks up the study through the business-logic locator and
    ''' returns the name from the first TblEstudio row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim daoEmp As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim ds As LogicaNegocio.DsEstudio = daoEmp.CargarEstudio(IdEstudio)

        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteObjetivosControlPorEscenarioDetalle() As String
        Return My.Resources.Idioma.ReporteObjetivosControlPorEscenarioDetalle
    End Function
    Public Shared Function PromedioEscenario() As String
        Return My.Resources.Idioma.PromedioEscenario
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    ''' <summary>
    ''' CInt rounds to the nearest integer with halves going to even, so 2.6 becomes 3, 2.5 becomes
    ''' 2 and 3.5 becomes 4 before the protection row is queried.
    ''' </summary>
    Public Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim daoPro As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
        Dim ds As LogicaNegocio.DsProteccionRiesgo = daoPro.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return ds.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function


    ''' <summary>
    ''' Runs the same query as ObtenerDescripcionProteccion but returns the residual-risk column;
    ''' the Object argument is converted by CInt, so the string "3" becomes 3.
    ''' </summary>
    Public Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Object, ByVal IdEmpresa As Integer) As String
        Dim daoPro As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
        Dim ds As LogicaNegocio.DsProteccionRiesgo = daoPro.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return ds.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function


    ''' <summary>
    ''' Returns as text the stored protection value for one study and scenario, the same number the
    ''' two functions below use as their lookup key.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As String
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        Return dao.ObtenerValorProteccionEscenarioObjetivo(idEstudio, idEscenario).ToString
    End Function

    ''' <summary>
    ''' Two steps: fetch the integer protection value for the study and scenario, then use it with
    ''' the company id to read the protection description.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
        Dim ds As LogicaNegocio.DsProteccionRiesgo
        Dim proteccionExistente As Integer = dao.ObtenerValorProteccionEscenarioObjetivo(idEstudio, idEscenario)

        Dim daoPro As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
        ds = daoPro.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)

        Return ds.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    ''' <summary>
    ''' Same two-step lookup as ObtenerProteccion, but returns the residual-risk description from
    ''' the matched row.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl)
        Dim db As AccesoDatos.IDataBase = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
        Dim ds As LogicaNegocio.DsProteccionRiesgo
        Dim proteccionExistente As Integer = dao.ObtenerValorProteccionEscenarioObjetivo(idEstudio, idEscenario)

        Dim daoPro As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
        ds = daoPro.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)

        Return ds.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function
    Private Sub ReporteObjetivosControlPorEscenariosDetalle_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl)

        ' The sender is the processing instance of the report, so the data bound below applies to
        ' the rendering now in progress.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As AccesoDatos.IDataBase = DirectCast(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        ' Merging the first returned table into a new table named "Table" gives the rows a fixed
        ' name that matches the DataMember set next.
        Dim dataTable As New DataTable("Table")
        dataTable.Merge(dao.ReporteObjetivosControlPorEscenariosDetalle_NeedDataSource(IdEstudio).Tables(0))
        ' DataMember must equal the DataTable's name; if the two differ, the report will not find
        ' its rows.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTable
    End Sub
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function ObjetivoControl() As String
        Return My.Resources.Idioma.Objetivo
    End Function

    ''' <summary>
    ''' Reads the licence holder through a directly created DaoEmpresa rather than the locator; with
    ''' a caption of "Licensed to" and a name of "Acme", the result is the fixed prefix followed by
    ''' "Licensed to Acme".
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim daoEmp As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim daoEmpres As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmpres.LicenciaAdquirida(IdEmpresa)

        ' Uses nombreEmpresa from the first row of the first table, so a company with no licence
        ' row raises an exception here.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
