' Telerik report that lists, for the study set in IdEstudio, each control of each scenario with
' its control-objective rows, built when the report asks for data. The IdEmpresa and IdEstudio
' setters copy their values into the report parameters of the same name. The shared functions
' return localized texts, company, study and licence names for use in report expressions. The
' NeedDataSource handler walks the study's scenarios, gets one row per control, fetches each
' control's objective rows, and stamps them with control and scenario. It then merges them into
' one table named "Table" and binds it, so IdEstudio must be set before rendering.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa


Partial Public Class ReporteAlcanceControlesPorEscenarioYObjetivosControl
    Inherits Telerik.Reporting.Report

#Region "Constructor"
    ''' <summary>
    ''' Leaving DataSource empty means the report's data comes from the NeedDataSource handler
    ''' below.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the telerik Reporting Designer.
        InitializeComponent()

        ' Needed so the settings could be reverted to the default state
        Me.DataSource = Nothing
    End Sub
#End Region

#Region "Parametro Empresa"
    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter keeps the backing field and the "IdEmpresa" report parameter in step, writing the
    ''' parameter first.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Set(ByVal value As Integer)
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
        Get
            Return Me._idEmpresa
        End Get
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object. It loads the company through the
    ''' service locator and reads the name from the first row, so an id with no company row raises
    ''' an index error.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Función que devuelve el nombre corto de la empresa
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Función que devuelve Estudio (Nombre del Estudio)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Función que devuelve Nombre Estudio: (Nombre del Estudio) 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function


#End Region

#Region "Parametro Estudio"
    'Parametros
    Private _idEstudio As Integer
    ''' <summary>
    ''' The NeedDataSource handler reads this backing field, not the report parameter, so setting
    ''' only the parameter does not change which study is queried.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Set(ByVal value As Integer)
            Me.InicializarEstudio(value)
            Me._idEstudio = value
        End Set
        Get
            Return Me._idEstudio
        End Get
    End Property

    ''' <summary>
    ''' Configura el parámetro del estudio
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <remarks></remarks>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    '''Recupera el nombre del estudio actual y lo renderiza
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        ' Returns Object and, like NombreEstudioActual's company counterpart, reads the first row
        ' only, so an unknown study id fails on the index.
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = servicio.CargarEstudio(IdEstudio)
        Return ds.TblEstudio(0).nombreEstudio
    End Function

#End Region

    Public Shared Function ReporteCuantificacionAlcanceControlesPorEscenarioObjetivoControl() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesPorEscenarioObjetivoControl
    End Function

    ''' <summary>
    ''' Runs only when the report has no data source. It makes one objective query for each control
    ''' of each scenario, so with 3 scenarios of 10 controls each it makes 30 calls plus one per
    ''' scenario for the controls.
    ''' </summary>
    Private Sub ReporteAlcanceControlesPorEscenarioYObjetivosControl_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource

        Dim dsDatosFinales As New DsAlcanceControles()

        Dim servicioDao As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEscenarios As DsEstudioEscenario = servicioDao.ConsultarEscenariosPorIdEstudio(Me.IdEstudio)
        For Each Escenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEscenarios.TblEstudioEscenario
            ' Each returned row carries only the control id and description, with both totals set
            ' to zero.
            Dim dsAlcanceDeControles As DsAlcanceControles = ConsultarAlcanceControlesPorEscenario(Escenario.idEstudioEscenario)
            For Each controlRow As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceDeControles.TblControlAmenazaObjetivo
                Dim dsObjetivoControl As DsAlcanceControles
                controlRow.descripcionEscenario = Escenario.descripcionEscenario
                controlRow.idEscenario = Escenario.idEscenario
                dsObjetivoControl = ConsultarDatosObjetivoControlPorControlAndEscenario(Escenario.idEstudioEscenario, controlRow.idControl)

                ' Each objective row is given the control's id and description and the scenario's
                ' id and description, so every merged row identifies where it came from.
                For Each ObjetivoControlRow As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsObjetivoControl.TblControlAmenazaObjetivo
                    ObjetivoControlRow.idControl = controlRow.idControl
                    ObjetivoControlRow.descripcionControl = controlRow.descripcionControl
                    ObjetivoControlRow.idEscenario = Escenario.idEscenario
                    ObjetivoControlRow.descripcionEscenario = Escenario.descripcionEscenario
                Next
                ' Merge appends the rows. If the table defines a primary key, rows that share a
                ' key are combined instead.
                dsDatosFinales.TblControlAmenazaObjetivo.Merge(dsObjetivoControl.TblControlAmenazaObjetivo)
            Next
        Next

        ' The data is bound to the processing instance passed as sender, not to Me, so it applies
        ' to this rendering.
        Dim report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        ' Merging into an empty DataTable copies the typed table's columns and rows. The name
        ' "Table" must match the DataMember set next.
        Dim summaryTable = New DataTable("Table")
        summaryTable.Merge(dsDatosFinales.TblControlAmenazaObjetivo)
        report.DataMember = "Table"
        report.DataSource = summaryTable


    End Sub

    ''' <summary>
    ''' Builds a fresh set with one row per control of the scenario. The amenaza and objective
    ''' totals are fixed at zero.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEscenario(idEstudioEscenario As Integer) As DsAlcanceControles
        Dim servicioDao As IDaoAlcanceDeControles = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsDatosFinales As New DsAlcanceControles()
        Dim dsControles = servicioDao.ConsultarControlesPorIdEstudioEscenario(idEstudioEscenario)
        Dim dsAmenazas = servicioDao.ConsultarTotalAmenazasPorIdEstudioEscenario(idEstudioEscenario)
        Dim dsObjetivos = servicioDao.ConsultarTotalObjetivosPorIdEstudioEscenario(idEstudioEscenario)
        Dim i = 0
        For Each controlRow As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsControles.TblControlAmenazaObjetivo
            ' The table starts empty and gains one row per pass, so i is the index of the row just
            ' added. For example, the third control is written at index 2.
            dsDatosFinales.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsDatosFinales.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow())
            dsDatosFinales.TblControlAmenazaObjetivo(i).idControl = controlRow.idControl
            dsDatosFinales.TblControlAmenazaObjetivo(i).descripcionControl = controlRow.descripcionControl
            dsDatosFinales.TblControlAmenazaObjetivo(i).totalAmenazas = 0
            dsDatosFinales.TblControlAmenazaObjetivo(i).totalObjetivos = 0
            i = i + 1
        Next
        Return dsDatosFinales
    End Function

    ''' <summary>
    ''' Delegates to the data-access object resolved through the data-access locator, passing both
    ''' ids unchanged.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorControlAndEscenario(idEstudioEscenario As Integer, idControl As Integer) As DsAlcanceControles
        Dim servicioDao As IDaoAlcanceDeControles = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Return servicioDao.ConsultarDatosObjetivoControlPorControlAndEscenario(idEstudioEscenario, idControl)
    End Function


    ''' <summary>
    ''' Builds "ControlRisk®, " followed by the localized licence label, a space and the
    ''' nombreEmpresa of the first row of the first table returned for the company. The final &amp;
    ''' turns that Object value into text.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim LicenciaDao As New DaoEmpresa
        Dim LicenciaDs As DataSet = LicenciaDao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & LicenciaDs.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
