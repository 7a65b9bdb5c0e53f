' A Telerik report that summarizes existing protection and residual risk for one study's
' scenarios, grouped by risk category. Setting IdEmpresa and IdEstudio copies each value into the
' report parameter of the same name and into a backing field. The NeedDataSource handler reads
' both fields: the study to fetch rows and the company to load the logo, so both should be set
' before the report is processed. The shared functions keep no state; they return localized
' captions from resources, or look up names and protection descriptions through the service and
' data-access locators from the arguments they are given.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa


Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorCategorias
	Inherits Telerik.Reporting.Report

	''' <summary>
	''' Backing field read by the NeedDataSource handler when it loads the company logo.
	''' </summary>
	Dim _idEmpresa As Integer
	Public Sub New()
		InitializeComponent()
		' With no data source set at design time, the rows come only from the NeedDataSource
		' handler, which attaches them to the processing instance.
		DataSource = Nothing
	End Sub

	''' <summary>
	''' The setter writes the report parameter before the field, and it depends on a parameter named
	''' IdEmpresa being defined by InitializeComponent.
	''' </summary>
	Property IdEmpresa As Integer
		Get
			Return _idEmpresa
		End Get
		Set(value As Integer)
			' Llamar al método que inicializa los datos del parámetro.
			InicializarEmpresa(value)
			' Asignar el valor del Parámetro al miembro de la clase que almacena el valor del Parámetro.
			_idEmpresa = value
		End Set

	End Property

	Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
		ReportParameters("IdEmpresa").Value = IdEmpresa
	End Sub
	''' <summary>
	''' Reads only the first row of tblEmpresa, so the company must exist. With no declared return
	''' type, the function returns Object.
	''' </summary>
	Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
		Dim servicioconfEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		Dim DatosEmpresa As DsEmpresa
		DatosEmpresa = servicioconfEmpresa.CargarEmpresa(IdEmpresa)
		Return DatosEmpresa.tblEmpresa(0).nombreEmpresa
	End Function

	''' <summary>
	''' These caption functions return resource strings, so the text follows the resource culture in
	''' effect when they run.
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

	Dim _idEstudio As Integer

	''' <summary>
	''' Mirrors IdEmpresa. The value reaches the IdEstudio report parameter and the field that the
	''' data handler uses to fetch rows.
	''' </summary>
	Property IdEstudio As Integer
		Get
			Return _idEstudio
		End Get
		Set(value As Integer)
			InicializarEstudio(value)
			_idEstudio = value
		End Set

	End Property

	Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
		ReportParameters("IdEstudio").Value = IdEstudio
	End Sub
	''' <summary>
	''' Like NombreEmpresaActual, it assumes the study has at least one row and returns Object.
	''' </summary>
	Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
		Dim servicioSGE1 As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
		Dim datosEstudio As DsEstudio
		datosEstudio = servicioSGE1.CargarEstudio(IdEstudio)
		Return datosEstudio.TblEstudio(0).nombreEstudio
	End Function

	Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorCategorias() As String
		Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorCategorias
	End Function
	Shared Function Escenario() As String
		Return My.Resources.Idioma.Escenario
	End Function
	Shared Function PromedioCategoria() As String
		Return My.Resources.Idioma.PromedioCategoria
	End Function
	Shared Function ProteccionExistente() As String
		Return My.Resources.Idioma.ProteccionExistente
	End Function
	Shared Function RiesgoResidual() As String
		Return My.Resources.Idioma.RiesgoResidual
	End Function

	''' <summary>
	''' CInt rounds to the nearest even integer at .5, so 2.5 looks up level 2 and 3.5 looks up
	''' level 4. The description comes from the first matching row for that company.
	''' </summary>
	Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
		Dim daoProteccionRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
		Dim DatosProtecciones As LogicaNegocio.DsProteccionRiesgo
		DatosProtecciones = daoProteccionRR.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
		Return DatosProtecciones.TblProtExistenteRiesgoResidual(0).descripcionPE
	End Function

	''' <summary>
	''' Same lookup and rounding as ObtenerDescripcionProteccion, but returns the residual-risk
	''' column descripcionRR instead of descripcionPE.
	''' </summary>
	Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
		Dim daoProteccionRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
		Dim DatosProtecciones As DsProteccionRiesgo
		DatosProtecciones = daoProteccionRR.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
		Return DatosProtecciones.TblProtExistenteRiesgoResidual(0).descripcionRR
	End Function
	''' <summary>
	''' Returns the raw protection value computed for the category within the study, converted to
	''' text.
	''' </summary>
	Shared Function ObtenerValorProteccion(idEstudio As Integer, idCategoriaRiesgo As Integer) As String
		Dim objDao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
		Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Return objDao.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idCategoriaRiesgo).ToString
	End Function

	''' <summary>
	''' Two-step resolution: get the category's protection value for the study, then map it to the
	''' company's protection row and return descripcionPE.
	''' </summary>
	Shared Function ObtenerProteccion(idEstudio As Integer, idCategoriaRiesgo As Integer, IdEmpresa As Integer) As String
		Dim objDao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
		Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim valorProteccion As Integer
		Dim DatosProtecciones As LogicaNegocio.DsProteccionRiesgo
		valorProteccion = objDao.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idCategoriaRiesgo)
		Dim objDaoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
		DatosProtecciones = objDaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)
		Return DatosProtecciones.TblProtExistenteRiesgoResidual(0).descripcionPE
	End Function
	''' <summary>
	''' Same two-step path as ObtenerProteccion, ending at descripcionRR. Both functions depend on
	''' the company having a row for every value the study can produce.
	''' </summary>
	Shared Function ObtenerRiesgoResidual(idEstudio As Integer, idCategoriaRiesgo As Integer, IdEmpresa As Integer) As String
		Dim objDao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
		Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim valorProteccion As Integer
		Dim DatosProtecciones As LogicaNegocio.DsProteccionRiesgo
		valorProteccion = objDao.ObtenerValorProteccionCategoriaRiesgo(idEstudio, idCategoriaRiesgo)
		Dim objDaoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
		DatosProtecciones = objDaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)
		Return DatosProtecciones.TblProtExistenteRiesgoResidual(0).descripcionRR
	End Function

	''' <summary>
	''' Runs when the report has no data source. It copies the study's first result table into a
	''' table named "Table" and assigns it to the processing report, so the report definition itself
	''' keeps no data.
	''' </summary>
	Private Sub ReporteResumenPEyRREscenariosAgrupadosPorCategorias_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
		Dim DaoEstudio As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
		Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
		Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim dataTable As New DataTable("Table")
		Dim datosReporte As DataTable
		' Uses the IdEstudio property, so a study that was never set is queried as 0.
		datosReporte = (DaoEstudio.ReporteResumenPEyRREscenariosAgrupadosPorCategorias(IdEstudio).Tables(0))
		dataTable.Merge(datosReporte)
		' DataMember must match the name given to the merged table, or the report would not find
		' its rows.
		processingReport.DataMember = "Table"
		processingReport.DataSource = dataTable

		Dim servicioconfEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		Dim DatosEmpresa As DsEmpresa
		DatosEmpresa = servicioconfEmpresa.CargarEmpresa(IdEmpresa)
		' The logo is loaded per run from the company record for IdEmpresa.
		picLogo.Value = DatosEmpresa.tblEmpresa(0).logo
	End Sub
	''' <summary>
	''' The leading and trailing spaces let callers join this word between two values without adding
	''' separators.
	''' </summary>
	Shared Function de() As String
		Return " " & My.Resources.Idioma.de & " "
	End Function
	''' <summary>
	''' Builds the license line from the nombreEmpresa column in the first row of the license query.
	''' The company must have a row there.
	''' </summary>
	Shared Function Licencia(ByVal IdEmpresa As Integer) As String
		Dim servicioDatosEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		Dim daoEmpresa As New DaoEmpresa
		Dim datos As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
		Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datos.Tables(0).Rows(0).Item("nombreEmpresa")
	End Function

End Class
