' Builds a Telerik report that lists, for each organizational area of a study, the controls of
' that area together with their control-objective rows. Setting IdEmpresa or IdEstudio copies the
' value into the report parameter of the same name. When the report asks for data, the
' NeedDataSource handler follows a fixed path: it loads the study's areas, gets the controls of
' each area, fetches the objective rows for each control in that area, and stamps each objective
' row with the control and area. It then merges everything into one flat table named "Table".
' Shared helpers return localized captions, and company, study and license names looked up by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Drawing.Printing


Partial Public Class ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' The data source is cleared so that Telerik raises NeedDataSource, where the data is built at
    ''' processing time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so the report definition
            ' must declare a parameter named IdEmpresa.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object. It reads the first row of the
    ''' company table, so the id must match a stored company.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim cfgEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        cfgEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = cfgEmpresa.CargarEmpresa(IdEmpresa)

        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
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
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Mirrors IdEmpresa. The definition must declare an IdEstudio parameter.
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NombreEmpresaActual, it takes the name from the first row returned for the study id.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim cfgEstudio As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As LogicaNegocio.DsEstudio
        cfgEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = cfgEstudio.CargarEstudio(IdEstudio)

        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalObjetivoControl() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalObjetivoControl
    End Function

    ''' <summary>
    ''' Reads the IdEstudio property of this definition instance, not the report parameter, so
    ''' IdEstudio must be set before the report is processed.
    ''' </summary>
    Private Sub ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsGlobal As New DsAlcanceControles

        Dim cfgServiciosAlcanceControles As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim areas As DsEstudioArea = cfgServiciosAlcanceControles.ConsultarAreasPorIdEstudio(IdEstudio)

        'Ciclo para filtrar el alcance de controles por area seprados por id Estudio Area'
        For Each area As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In areas.TblEstudioArea
            ' The rows returned here carry only the control id and description, with both totals
            ' set to zero.
            Dim dsAlcanceControles As LogicaNegocio.DsAlcanceControles = ConsultarAlcanceControlesPorArea(area.idEstudioArea)
            For Each result As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceControles.TblControlAmenazaObjetivo
                result.descripcionEscenario = area.nombreArea
                result.idEscenario = area.idArea

                ' Each control gets its own query of objective rows for this area. For example, an
                ' area with 2 controls, each with 3 objective rows, adds 6 rows to dsGlobal.
                Dim dsResultadoObjetivoControl As DsAlcanceControles = ConsultarDatosObjetivoControlPorControlAndArea(area.idEstudioArea, result.idControl)
                For Each objetivoControl As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsResultadoObjetivoControl.TblControlAmenazaObjetivo
                    'Insertamos los datos obtenidos de 'dsAlcanceControles' en la tabla 'TblControlAmenazaObjetivo' manualmete.
                    objetivoControl.idControl = result.idControl
                    ' The control and area values are copied onto every objective row, so the flat
                    ' table can group by area and control without joins.
                    objetivoControl.descripcionControl = result.descripcionControl
                    objetivoControl.idEscenario = area.idArea
                    objetivoControl.descripcionEscenario = area.nombreArea
                Next
                ' Only the objective rows reach dsGlobal, one merge per control, which accumulates
                ' across all areas.
                dsGlobal.TblControlAmenazaObjetivo.Merge(dsResultadoObjetivoControl.TblControlAmenazaObjetivo)
            Next

        Next

        Dim dt As New DataTable("Table")
        ' Merging into an empty untyped DataTable copies both the columns and the rows. The table
        ' name "Table" must match the DataMember set below.
        dt.Merge(dsGlobal.TblControlAmenazaObjetivo)

        ' The data is bound to the processing instance passed as sender, so it applies to this
        ' rendering run only.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub

    ''' <summary>
    ''' Copies each control into a new dataset with zeroed totals. Because the result table starts
    ''' empty, contador always indexes the row just added; for example, the third control goes to
    ''' row index 2.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As LogicaNegocio.DsAlcanceControles
        Dim cfg As IDaoAlcanceDeControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsResultadoControles As New DsAlcanceControles
        Dim dsControlesAltoAntes As LogicaNegocio.DsAlcanceControles
        dsControlesAltoAntes = cfg.ConsultarControlesPorIdEstudioArea(idEstudioArea)
        Dim contador As Integer = 0
        For Each objetoControl As LogicaNegocio.DsAlcanceControles.TblControlAmenazaObjetivoRow In dsControlesAltoAntes.TblControlAmenazaObjetivo
            dsResultadoControles.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsResultadoControles.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            ' Guardamos en el dataset consolidado'
            dsResultadoControles.TblControlAmenazaObjetivo(contador).idControl = objetoControl.idControl
            dsResultadoControles.TblControlAmenazaObjetivo(contador).descripcionControl = objetoControl.descripcionControl
            dsResultadoControles.TblControlAmenazaObjetivo(contador).totalAmenazas = 0
            dsResultadoControles.TblControlAmenazaObjetivo(contador).totalObjetivos = 0
            contador = contador + 1
        Next
        Return dsResultadoControles
    End Function

    ''' <summary>
    ''' Delegates directly to the data-access service and passes its dataset through unchanged.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles
        Dim cfg As IDaoAlcanceDeControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Return cfg.ConsultarDatosObjetivoControlPorControlAndArea(idEstudioArea, idControl)
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim cfgEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        cfgEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim resultado As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The company name comes from column "nombreEmpresa" of the first row of the first table
        ' that LicenciaAdquirida returns.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & resultado.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
