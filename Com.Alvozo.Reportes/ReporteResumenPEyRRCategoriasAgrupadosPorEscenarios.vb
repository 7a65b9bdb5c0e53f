' Defines a Telerik report that summarizes existing protection and residual risk by category and
' scenario for one study. Setting IdEmpresa or IdEstudio writes the value into the report
' parameter of the same name and also keeps it in a backing field. When the report is processed,
' the NeedDataSource handler reads the IdEstudio field and binds the rows the study DAO returns,
' so IdEstudio must be set before rendering. The shared functions return localized captions from
' resources, or resolve services through the locators and read names and descriptions from the
' first row of the returned dataset.
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Telerik raises NeedDataSource only when the report definition has no data source, so
    ''' clearing it here makes the handler below supply the data on every processing run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Set the data source to a null value.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter updates the "IdEmpresa" report parameter before storing the field, while the
    ''' getter returns only the field, so changes made to the parameter elsewhere are not reflected
    ''' here.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return (Me._idEmpresa)
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from the first row;
    ''' no return type is declared, so the result is typed Object, and an Id that matches no row
    ''' makes Item(0) fail.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim sConfEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa),
                                            IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = sConfEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' This function and the caption functions that follow each return one string from the
    ''' localized Idioma resources.
    ''' </summary>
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

    Private _idEstudio As Integer
    ''' <summary>
    ''' Works like IdEmpresa: it pushes the value into the "IdEstudio" report parameter, and the
    ''' stored field is what NeedDataSource passes to the DAO.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return (Me._idEstudio)
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Resolves the stage-one risk management service, loads the study, and returns the name from
    ''' its first row, with the same untyped return and first-row rule as NombreEmpresaActual.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim sEstudio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno),
                                            ISistemaGestionRiesgosEtapaUno)
        dsEstudio = sEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorEscenarios() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorEscenarios
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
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
    ''' The protection value arrives as a Double, and CInt rounds it to the nearest integer, with
    ''' halves going to the even value (2.6 becomes 3, 2.5 becomes 2, 3.5 becomes 4), before the
    ''' company's protection row is looked up; the PE description is taken from the first row.
    ''' </summary>
    Public Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim sPER As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual),
                                    IDaoProteccionExistenteRiesgoResidual)
        Dim ds As DsProteccionRiesgo = sPER.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return ds.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    ''' <summary>
    ''' Performs the same protection lookup for the company but returns the residual-risk
    ''' description (descriptionRR) from the first row.
    ''' </summary>
    Public Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim sPER As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual),
                                    IDaoProteccionExistenteRiesgoResidual)
        Dim ds As DsProteccionRiesgo = sPER.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)
        Return ds.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function

    ''' <summary>
    ''' Returns the scenario's protection value from the study/threat/control DAO as text.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As String
        Dim daoEstAmeCon As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl),
                                                      IDaoEstudioAmenazaControl)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase),
                                                      IDataBase)
        Return daoEstAmeCon.ObtenerValorProteccionEscenario(idEstudio, idEscenario).ToString
    End Function

    ''' <summary>
    ''' Chains two lookups: it first gets the scenario's protection value as an Integer, with no
    ''' rounding step, then fetches the company's row for that value and returns the
    ''' existing-protection description.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim sper As IDaoProteccionExistenteRiesgoResidual
        Dim daoEstAmeCon As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl),
                                                    IDaoEstudioAmenazaControl)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase),
                                                    IDataBase)
        Dim proteccionExistente As Integer = daoEstAmeCon.ObtenerValorProteccionEscenario(idEstudio, idEscenario)
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        sper = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual),
                                    IDaoProteccionExistenteRiesgoResidual)
        dsProteccionRiesgo = sper.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    ''' <summary>
    ''' Identical chain to ObtenerProteccion, but returns the residual-risk description from the
    ''' same row.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim sper As IDaoProteccionExistenteRiesgoResidual
        Dim daoEstAmeCon As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl),
                                                    IDaoEstudioAmenazaControl)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase),
                                                    IDataBase)
        Dim proteccionExistente As Integer = daoEstAmeCon.ObtenerValorProteccionEscenario(idEstudio, idEscenario)
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        sper = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual),
                                    IDaoProteccionExistenteRiesgoResidual)
        dsProteccionRiesgo = sper.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function

    ''' <summary>
    ''' The sender is the processing instance of the report, not this definition; data is bound to
    ''' that instance, so the definition's DataSource stays Nothing and the event fires again on
    ''' each render.
    ''' </summary>
    Private Sub ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles Me.NeedDataSource
        Dim daoEstAmeCon As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl),
                                                      IDaoEstudioAmenazaControl)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase),
                                                      IDataBase)

        ' Merge copies the DAO's first table into a new table named "Table", and DataMember below
        ' is set to that same name.
        Dim dtDatos As New DataTable("Table")
        dtDatos.Merge(daoEstAmeCon.ReporteResumenPEyRREscenariosAgrupadosPorCategorias(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtDatos
    End Sub

    ''' <summary>
    ''' Builds the license line from the literal product name, the localized Licencia caption, a
    ''' space, and the nombreEmpresa column of the first row; DaoEmpresa is constructed directly
    ''' rather than through the locator.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim sConfEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa),
                                                IConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
