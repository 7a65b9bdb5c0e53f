' Telerik report that lists, for one study, the existing protection and residual risk of each
' scenario grouped by risk category. Callers set IdEmpresa and IdEstudio, and each setter copies
' the value into the report parameter of the same name. When the report renders, NeedDataSource
' reads those two fields, loads the detail rows for the study into a table bound to the processing
' instance, and loads the company logo. Shared helper functions return localized captions from the
' resources or look up names and protection texts through the service and data-access locators,
' each reading only the first row of what it loads.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Summary description for ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle.
''' </summary>
Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Company id used by NeedDataSource to load the logo; it stays 0 until IdEmpresa is set.
    ''' </summary>
    Dim _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
        ' The report definition must have no data source so that Telerik raises NeedDataSource,
        ' where the rows are actually loaded.
        Me.DataSource = Nothing

    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Keeps the report parameter IdEmpresa equal to the field, so the report parameters
            ' and NeedDataSource see the same company.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters.Item("IdEmpresa").Value = IdEmpresa

    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from its first row;
    ''' an id that loads no rows fails on the index.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object

        Dim servicioEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        Return datosEmpresa.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Caption helpers: each returns a string from the localized resources, resolved for the
    ''' current UI culture.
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

    ''' <summary>
    ''' Study id passed to the data-access call in NeedDataSource; it is 0 until set.
    ''' </summary>
    Dim _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa: the report parameter IdEstudio is updated together with
            ' the field.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters.Item("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object

        Dim servicio As ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim datosEstudio As DsEstudio = servicio.CargarEstudio(IdEstudio)

        Return datosEstudio.TblEstudio(0).nombreEstudio

    End Function

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasDetalle() As String

        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasDetalle

    End Function

    Public Shared Function Escenario() As String

        Return My.Resources.Idioma.Escenario

    End Function

    Public Shared Function Categoria() As String

        Return My.Resources.Idioma.Categoria

    End Function

    Public Shared Function Amenaza() As String

        Return My.Resources.Idioma.Amenaza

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
    ''' Returns the protection id stored for the study, scenario and category as text. The arguments
    ''' arrive as Object and go through CInt, so DBNull or non-numeric values fail in the
    ''' conversion.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Object, ByVal idEscenario As Object, ByVal IdCategoriaRiesgo As Object) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Return daoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoEscenario(CInt(idEstudio), CInt(idEscenario), CInt(IdCategoriaRiesgo)).ToString()

    End Function

    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Object, ByVal IdCategoriaRiesgo As Object) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' First step: the same protection id that ObtenerValorProteccion returns, used here as the
        ' key for the company's protection descriptions.
        Dim idProteccionRiesgo As Integer = daoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoEscenario(idEstudio, idEscenario, CInt(IdCategoriaRiesgo))

        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim datosProteccion As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(CInt(IdEmpresa), idProteccionRiesgo)

        ' Only the first matching row is read; an empty result fails on the index.
        Return datosProteccion.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function

    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Object, ByVal idEscenario As Object, ByVal IdEmpresa As Object, ByVal IdCategoriaRiesgo As Object) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Same two-step lookup as ObtenerProteccion, but every id arrives as Object and is
        ' converted with CInt.
        Dim idProteccionRiesgo As Integer = daoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoEscenario(CInt(idEstudio), CInt(idEscenario), CInt(IdCategoriaRiesgo))

        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim datosProteccion As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(CInt(IdEmpresa), idProteccionRiesgo)

        ' Reads the residual-risk text from the same row where ObtenerProteccion reads
        ' descripcionPE.
        Return datosProteccion.TblProtExistenteRiesgoResidual(0).descripcionRR

    End Function

    Private Sub ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' Telerik passes the processing instance as sender. Binding data there leaves the
        ' definition's DataSource at Nothing.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dt As New DataTable("Table")

        ' Merging into the empty table copies the schema and rows of the first table in the DAO
        ' result. The table keeps the name Table, which DataMember refers to.
        dt.Merge(daoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle(Me.IdEstudio).Tables.Item(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim servicioEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' IdEmpresa must be set before rendering; the logo comes from the first company row.
        Dim datosEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(Me.IdEmpresa)
        picLogo.Value = datosEmpresa.tblEmpresa(0).logo

    End Sub

    Public Shared Function de() As String

        ' Surrounds the resource word with single spaces so it can sit between two numbers, such
        ' as a page number 2 and a total of 5, without extra padding in the layout.
        Return " " + My.Resources.Idioma.de + " "

    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim servicioEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dao As DaoEmpresa = New DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' Puts the resource label after the fixed product text, then appends nombreEmpresa from
        ' the first row of the license data set that DaoEmpresa reads for this company.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
