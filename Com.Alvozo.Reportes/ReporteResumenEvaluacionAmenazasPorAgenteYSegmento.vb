' Telerik report that lists a study's threat evaluation summary by agent and segment, with shared
' helper functions that return localized labels, company and study names, license text and
' per-segment risk strings. Setting IdEmpresa or IdEstudio writes the value into the report
' parameter of the same name before storing it in the backing field. When the engine raises
' NeedDataSource, the handler loads rows for the stored IdEstudio and binds them as a table named
' "Table". The two risk helpers fetch a numeric value for a segment, then look up its description,
' and return "value - description".
Partial Public Class ReporteResumenEvaluacionAmenazasPorAgenteYSegmento
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource null is the condition under which Telerik raises NeedDataSource, so
        ' the handler below supplies the rows at render time.
        DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The parameter is updated before the field, and the lookup relies on the report
            ' defining a parameter named IdEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' No return type is declared, so the result is an Object holding the nombreEmpresa of the
    ''' first row of tblEmpresa; if CargarEmpresa returns no rows, indexing row 0 throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer)
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim d As LogicaNegocio.DsEmpresa

        d = servicio.CargarEmpresa(IdEmpresa)

        Dim Response As Object

        Response = d.tblEmpresa(0).nombreEmpresa

        Return Response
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
    Private _idEstudio As Integer
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(value As Integer)
            ' NeedDataSource reads this field, so IdEstudio must be set before the report is
            ' rendered or the query runs with the default 0.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Like NombreEstudioActual's company counterpart, this returns the first row's nombreEstudio
    ''' as an Object and throws if TblEstudio is empty.
    ''' </summary>
    Public Shared Function NombreEstudioActual(IdEstudio As Integer)
        Dim servicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicio = LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim d As LogicaNegocio.DsEstudio

        d = servicio.CargarEstudio(IdEstudio)

        Dim Response As Object

        Response = d.TblEstudio(0).nombreEstudio

        Return Response
    End Function
    Public Shared Function ReporteResumenEvaluacionAmenazasPorAgenteYSegmento() As String
        Return My.Resources.Idioma.ReporteResumenEvaluacionAmenazasPorAgenteYSegmento
    End Function
    Public Shared Function PromedioSegmento() As String
        Return My.Resources.Idioma.PromedioAgente
    End Function
    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    Public Shared Function Segmento() As String
        Return My.Resources.Idioma.Segmento
    End Function
    Public Shared Function RiesgoDespuesControles() As String
        Return My.Resources.Idioma.RiesgoDespuesControles
    End Function
    Public Shared Function ObtenerRiesgo(idEstudio As Integer, idSegmento As Integer, idEmpresa As Integer) As String
        Dim daoEstudioAmenazaControl As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl
        daoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        Dim baseDatos As Com.Alvozo.AccesoDatos.IDataBase = _
                 Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio( _
                 Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim resumenRecomendacion As String
        ' Despite the variable name, this holds the segment's inherent risk value; its description
        ' is resolved per company, so a value of 12 with a description of "Alto" yields "12 -
        ' Alto".
        Dim valorDespuesControles As Integer = daoEstudioAmenazaControl.ObtenerValorRiesgoInherenteSegmento(idEstudio, idSegmento)
        resumenRecomendacion = daoEstudioAmenazaControl.ObtenerDescripcionRiesgoInherente(valorDespuesControles, idEmpresa)
        Return valorDespuesControles.ToString & " - " & resumenRecomendacion
    End Function
    Public Shared Function ObtenerRiesgoDespuesControles(idEstudio As Integer, idSegmento As Integer, idEmpresa As Integer) As String
        Dim daoEstudioAmenazaControl As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl
        daoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        Dim baseDatos As Com.Alvozo.AccesoDatos.IDataBase = _
                 Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio( _
                 Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim resumenRecomendacion As String
        ' The after-controls value is described through the same ObtenerDescripcionRiesgoInherente
        ' lookup that ObtenerRiesgo uses, so both strings come from one description table per
        ' company.
        Dim valorDespuesControles As Integer = daoEstudioAmenazaControl.ObtenerValorRiesgoDespuesControlesSegmento(idEstudio, idSegmento)
        resumenRecomendacion = daoEstudioAmenazaControl.ObtenerDescripcionRiesgoInherente(valorDespuesControles, idEmpresa)
        Return valorDespuesControles.ToString & " - " & resumenRecomendacion
    End Function
    Private Sub ReporteResumenEvaluacionAmenazasPorAgenteYSegmento_NeedDataSource(sender As Object, e As EventArgs) Handles MyBase.NeedDataSource
        Dim daoEstudioAmenazaControl As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl
        daoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        ' The data is bound to the processing instance passed as sender rather than to the report
        ' definition, so the definition's DataSource stays null.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim baseDatos As Com.Alvozo.AccesoDatos.IDataBase = _
         Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio( _
         Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim dtSource As New DataTable("Table")

        ' Merging into an empty table copies both the schema and the rows of the first table
        ' returned for the study, and the result keeps the name "Table".
        dtSource.Merge(daoEstudioAmenazaControl.ReporteResumenEvaluacionAmenazasPorAgenteYSegmento(IdEstudio).Tables(0))

        ' DataMember must match the table name given to dtSource, or the report items find no
        ' data.
        processingReport.DataMember = "Table"

        processingReport.DataSource = dtSource
    End Sub
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
         LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim master As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim dsMaster As DataSet = master.LicenciaAdquirida(IdEmpresa)


        ' The license line joins a fixed product prefix, the localized Licencia word and the
        ' nombreEmpresa of the first row; an empty result from LicenciaAdquirida throws at
        ' Rows(0).
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsMaster.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
