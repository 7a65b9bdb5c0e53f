' Builds a Telerik report that lists, for each risk scenario of a study, each control with the
' number of threats and objectives it covers. The IdEmpresa and IdEstudio properties copy their
' values into the report parameters of the same name. The constructor clears DataSource, so the
' NeedDataSource handler builds the rows at render time. That handler gets the study's scenarios
' from the second-stage service and calls ConsultarAlcanceControlesPorEscenario once per scenario.
' It then tags each row with its scenario and gives the merged rows to the processing report.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Partial Public Class ReporteCuantificacionAlcanceControlesEscenarioRiesgo
    Inherits Telerik.Reporting.Report

    Public Sub New()
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing

    End Sub

#Region "Parametros"

#Region "Parametros-IdEmpresa"
    Private _idEmpresa As Integer

    ''' <summary>
    ''' The setter writes the report parameter first and then the field, so both hold the same
    ''' value; IdEstudio follows the same pattern.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get

            Return _idEmpresa
        End Get
        Set(ByVal id As Integer)

            InicializarEmpresa(id)
            _idEmpresa = id
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

#Region "NombreEmpresaActual"

    ''' <summary>
    ''' Loads the company through the configuration service and returns nombreEmpresa from the first
    ''' tblEmpresa row. The return type is undeclared, so callers receive an Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim empresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = empresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
#End Region

#End Region

#End Region

#Region "Constantes"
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
#Region "Parametros-IdEstudio"
    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get

            Return _idEstudio
        End Get
        Set(ByVal id As Integer)

            InicializarEstudio(id)
            _idEstudio = id
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


#Region "NombreEstudioActual"

    ''' <summary>
    ''' Loads the study through the first-stage service and returns nombreEstudio from the first
    ''' TblEstudio row, also as an Object.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As LogicaNegocio.DsEstudio
        estudio = servicioEtapaUno.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio(0).nombreEstudio
    End Function
#End Region
#End Region
    Shared Function ReporteCuantificacionAlcanceControlesEscenarioRiesgo() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesEscenarioRiesgo
    End Function
    Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function
    Shared Function Objetivo() As String
        Return My.Resources.Idioma.Objetivo
    End Function
    Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
#End Region

    ''' <summary>
    ''' Gathers rows for every scenario of IdEstudio into one DsAlcanceControles table, then hands
    ''' them over as a plain DataTable named Table.
    ''' </summary>
    Private Sub ReporteCuantificacionAlcanceControlesEscenarioRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        'Se genera un data Table temporal para almacenar datos
        Dim ds As New Alvozo.LogicaNegocio.DsAlcanceControles
        Dim dt As System.Data.DataTable

        Dim interfazCaracterizacion As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dm As LogicaNegocio.DsEstudioEscenario = interfazCaracterizacion.ConsultarEscenariosPorIdEstudio(Me.IdEstudio)
        Dim dr As Com.Alvozo.LogicaNegocio.DsEstudioEscenario.TblEstudioEscenarioRow
        For Each dr In dm.TblEstudioEscenario

            '--consulta de controles objetivos amenazas  
            Dim dp As LogicaNegocio.DsAlcanceControles = ConsultarAlcanceControlesPorEscenario(dr.idEstudioEscenario)
            Dim sub_dr As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
            ' The per-scenario query is keyed only by idEstudioEscenario. The scenario description
            ' and idEscenario are copied onto each row here, so the merged table can tell
            ' scenarios apart.
            For Each sub_dr In dp.TblControlAmenazaObjetivo
                sub_dr.descripcionEscenario = dr.descripcionEscenario
                sub_dr.idEscenario = dr.idEscenario

            Next
            ' Adds this scenario's rows to the accumulating table. A study with no scenarios
            ' leaves it empty, and the report then gets an empty table.
            ds.TblControlAmenazaObjetivo.Merge(dp.TblControlAmenazaObjetivo)


        Next
        ' The sender is the processing instance of the report, so the data is set on the instance
        ' actually being rendered.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        dt = New System.Data.DataTable("Table")

        ' Merging into an empty table copies both schema and rows, and DataMember selects the
        ' table by the name Table.
        dt.Merge(ds.TblControlAmenazaObjetivo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt


    End Sub
    ''' <summary>
    ''' Builds one row per control of the scenario, with threat and objective totals defaulting to
    ''' zero. For example, controls 7 and 9 with a threats result of (7, 3) and an objectives result
    ''' of (9, 2) give control 7 three threats and no objectives, and control 9 no threats and two
    ''' objectives.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsAlcanceControles

        Dim daoAlcanceDandC As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsReturn As New LogicaNegocio.DsAlcanceControles
        Dim v_countControl As Integer
        Dim v_consultaControles As LogicaNegocio.DsAlcanceControles = daoAlcanceDandC.ConsultarControlesPorIdEstudioEscenario(idEstudioEscenario)
        Dim v_consultaAmenazas As LogicaNegocio.DsAlcanceControles = daoAlcanceDandC.ConsultarTotalAmenazasPorIdEstudioEscenario(idEstudioEscenario)
        Dim v_consultaObjetivos As LogicaNegocio.DsAlcanceControles = daoAlcanceDandC.ConsultarTotalObjetivosPorIdEstudioEscenario(idEstudioEscenario)
        v_countControl = 0
        Dim dt As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
        For Each dt In v_consultaControles.TblControlAmenazaObjetivo
            ' dsReturn starts empty and each new row is appended, so the row just added sits at
            ' index v_countControl, which the next lines rely on.
            dsReturn.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsReturn.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsReturn.TblControlAmenazaObjetivo(v_countControl).idControl = dt.idControl
            dsReturn.TblControlAmenazaObjetivo(v_countControl).descripcionControl = dt.descripcionControl
            dsReturn.TblControlAmenazaObjetivo(v_countControl).totalAmenazas = 0
            dsReturn.TblControlAmenazaObjetivo(v_countControl).totalObjetivos = 0
            v_countControl = v_countControl + 1
        Next
        Dim dn As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
        ' Totals are matched to controls by idControl with a nested scan. Ids missing from the
        ' control list are ignored, and if an id repeats, the last total wins.
        For Each dn In v_consultaAmenazas.TblControlAmenazaObjetivo
            Dim sub_dt As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
            For Each sub_dt In dsReturn.TblControlAmenazaObjetivo
                If sub_dt.idControl = dn.idControl Then
                    sub_dt.totalAmenazas = dn.totalAmenazas
                End If
            Next
        Next
        Dim dp As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
        For Each dp In v_consultaObjetivos.TblControlAmenazaObjetivo
            Dim sub_dp As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow
            For Each sub_dp In dsReturn.TblControlAmenazaObjetivo
                If sub_dp.idControl = dp.idControl Then
                    sub_dp.totalObjetivos = dp.totalObjetivos

                End If
            Next
        Next
        Return dsReturn


    End Function

#Region "Licencia"
    ''' <summary>
    ''' Builds the license line from a fixed brand prefix, the localized Licencia text and
    ''' nombreEmpresa from the first row of the first table that LicenciaAdquirida returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim empresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        daoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim cadenaLicencia As String
        Dim ds As DataSet
        ds = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        cadenaLicencia = "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
        Return cadenaLicencia

    End Function
#End Region

End Class
