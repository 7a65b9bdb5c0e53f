' Builds a detail report that summarizes existing protection and residual risk by risk category,
' grouped by scenario, for one study and one company. Setting IdEstudio and IdEmpresa stores each
' value and copies it into the matching report parameter. At render time the NeedDataSource
' handler loads the study's rows through the data-access layer. The report's expressions call the
' shared functions to get localized labels, company and study names, and per-row protection and
' residual-risk descriptions.
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.Reportes.My.Resources
Imports Telerik.Reporting.Processing

Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle

    Public Sub New()
        'This call is required by the Telerik Report Designer.
        InitializeComponent()

        ' Leaving the definition without a data source makes the engine raise NeedDataSource,
        ' where the rows are loaded for the current IdEstudio.
        Me.DataSource = Nothing
    End Sub
#Region "Encabezado"
    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so the parameter and the
            ' property carry the same id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa los parámetros para el servidor de reportes
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Looks up the parameter by name, so a parameter named "IdEmpresa" must be defined on the
        ' report.
        Dim IdEmpresaParam As Telerik.Reporting.ReportParameter = ReportParameters("IdEmpresa")
        IdEmpresaParam.Value = IdEmpresa
    End Sub


    ''' <summary>
    ''' Nombre de la empresa
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim serviceConfEmp As IConfiguracionEmpresa
        serviceConfEmp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Only the first row of the company table is read, so the id must match at least one
        ' company row. No return type is declared, so the caller receives the name as Object.
        Dim ds As DsEmpresa = serviceConfEmp.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Número de la página del reporte
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        ' These label functions return strings from the Idioma resources, so the report text
        ' follows the resource culture that is in effect.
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

    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa los parámetros para el servidor de reportes
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' Same pattern as InicializarEmpresa, here for the "IdEstudio" parameter.
        Dim IdEstudioParam As Telerik.Reporting.ReportParameter = ReportParameters("IdEstudio")
        IdEstudioParam.Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim serviceSGR As ISistemaGestionRiesgosEtapaUno
        serviceSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Assumes the study exists, because row 0 is read without a row check.
        Dim ds As DsEstudio = serviceSGR.CargarEstudio(IdEstudio)

        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorEscenariosDetalle() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorEscenariosDetalle
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function PromedioCategoria() As String
        Return My.Resources.Idioma.PromedioCategoria
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Object, ByVal idEscenario As Object, _
                                                 ByVal IdCategoriaRiesgo As Object) As String
        Dim service As IDaoEstudioAmenazaControl
        service = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim daoAccessBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Returns the protection value id for the study, scenario and category as text, without
        ' resolving it to a description.
        Return service.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idEscenario, IdCategoriaRiesgo).ToString
    End Function

    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, _
                                                 ByVal IdEmpresa As Object, ByVal IdCategoriaRiesgo As Object) As String
        Dim service As IDaoEstudioAmenazaControl
        service = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim SrProteccion As IDaoProteccionExistenteRiesgoResidual
        Dim daoBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsProteccionRiesgo As DsProteccionRiesgo

        ' Step one of a two-step lookup: this id selects the company's protection entry, which is
        ' read in the next call.
        Dim idValorProteccionCategoriaRiesgo As Integer = service.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idEscenario, IdCategoriaRiesgo)
        SrProteccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        dsProteccionRiesgo = SrProteccion.ConsultarDatosDeProteccion(IdEmpresa, idValorProteccionCategoriaRiesgo)
        ' Only the first returned row is used, and its existing-protection description is the
        ' result. ObtenerRiesgoResidual repeats the same two queries for the residual-risk column.
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Object, ByVal idEscenario As Object, _
                                                 ByVal IdEmpresa As Object, ByVal IdCategoriaRiesgo As Object) As String
        Dim service As IDaoEstudioAmenazaControl
        service = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim SrRiesgoResidual As IDaoProteccionExistenteRiesgoResidual
        Dim daoBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsProteccionRiesgo As DsProteccionRiesgo

        ' Takes Object ids where ObtenerProteccion takes Integer. Report field values are
        ' therefore converted implicitly here and in the service call.
        Dim idValorProteccionCategoriaRiesgo As Integer = service.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idEscenario, IdCategoriaRiesgo)
        SrRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        dsProteccionRiesgo = SrRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, idValorProteccionCategoriaRiesgo)
        ' Same lookup as ObtenerProteccion, but returns the residual-risk description from the
        ' first row.
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function


#End Region

    Private Sub ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim service As IDaoEstudioAmenazaControl
        service = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the processing instance of the report, so the data is set on that instance
        ' while the definition's DataSource stays Nothing.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim daoAccessBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The table is named "Table" so that it matches the DataMember assigned below.
        Dim ds As New System.Data.DataTable("Table")

        ' Merge copies the schema and rows of the first table returned for IdEstudio into the
        ' named table. IdEstudio must therefore be set before the report is rendered.
        ds.Merge(service.ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = ds
    End Sub
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim serviceConfEmp As IConfiguracionEmpresa
        serviceConfEmp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoAccessConfEmp As New DaoEmpresa
        ' Reads the license data through a new DaoEmpresa directly rather than through the
        ' configuration service.
        Dim ds As DataSet = daoAccessConfEmp.LicenciaAdquirida(IdEmpresa)

        ' Builds the footer text from the product mark, the localized license label and the
        ' company name in the first row. For example, a company named X produces "ControlRisk®,
        ' <label> X".
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
