' Builds a Telerik report that shows, for each organizational area of a study, how many threats
' and objectives each control covers. Setting IdEmpresa or IdEstudio also writes the value into
' the report parameter of the same name. The shared functions return localized strings, or company
' and study names looked up by id. When the report requests data, the NeedDataSource handler loads
' the study's areas and builds control rows for each area with ConsultarAlcanceControlesPorArea.
' It tags each row with its area and binds all rows as one table named "Table", so IdEstudio must
' be set before processing starts.
Imports System.Drawing.Printing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.ObjetoValor
Partial Public Class ReporteCuantificacionAlcanceControlesPorAreaOrganizacional
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing the data source at design time means data arrives only through the
        ' NeedDataSource handler below, which Telerik raises when no data source is set.
        Me.DataSource = Nothing
    End Sub
    'Empresa'
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so both carry the same
            ' company id once the setter finishes.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    ' Inicializa los valores de los parámetros del reporte'
    ' relacionados con la empresa seleccionada'
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so the id must match an existing company; with an empty
        ' table, index 0 throws.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    ' Founcion que retorna la cadena pagina'
    ' que es usada en el reporte'
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    ' Founcion que retorna la cadena nombre empresa'
    ' que es usada en el reporte'
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    ' Retorna la cadena de Nombre de estudio siglas NE'
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    ' Retorna la cadena de Nombre de estudio'
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    'Estudio'
#Region "Codigo De Consulta De Nombre Por Estudio"
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The study id is stored both as a report parameter and in the field, because the
            ' NeedDataSource handler reads the field through the IdEstudio property.
            Me.InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    ' Inicializa los valores de los parámetros del reporte'
    ' relacionados con el estudio seleccionado'
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        ' Like NombreEmpresaActual, this expects at least one row for the given study id.
        Return ds.TblEstudio(0).nombreEstudio
    End Function
#End Region
    'Datos del reporte'
    ' Founcion que retorna la cadena ReporteCuantificacionAlcanceControlesAreaOrganizacional'
    ' que es usada en el reporte'
    Public Shared Function ReporteCuantificacionAlcanceControlesAreaOrganizacional() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesAreaOrganizacional
    End Function
    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function
    Public Shared Function Objetivo() As String
        Return My.Resources.Idioma.Objetivo
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    Private Sub ReporteCuantificacionAlcanceControlesPorAreaOrganizacional_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsAlcance As New DsAlcanceControles
        'Consultar las áreas'
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' Uses whatever IdEstudio holds when the report runs; an id with no areas yields an empty
        ' table and an empty report.
        Dim dsAreas As DsEstudioArea = servicioEstudio.ConsultarAreasPorIdEstudio(IdEstudio)
        For Each row As DsEstudioArea.TblEstudioAreaRow In dsAreas.TblEstudioArea
            'Para cada área se cargan los controles'
            Dim dsTemporal As DsAlcanceControles = Me.ConsultarAlcanceControlesPorArea(row.idEstudioArea)
            For Each filaControl As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsTemporal.TblControlAmenazaObjetivo
                ' The escenario columns are reused to carry the area name and id, so rows from
                ' different areas stay distinguishable once merged into one table.
                filaControl.descripcionEscenario = row.nombreArea
                filaControl.idEscenario = row.idArea
            Next
            ' Each area's rows are appended to the shared dataset, building one table for the
            ' whole study.
            dsAlcance.TblControlAmenazaObjetivo.Merge(dsTemporal.TblControlAmenazaObjetivo)
        Next
        'asignar datasets'
        Dim reporte = DirectCast(sender, Telerik.Reporting.Processing.Report)
        ' Rows are copied into a plain DataTable named "Table", and DataMember below must use that
        ' same name.
        Dim tabla = New DataTable("Table")
        tabla.Merge(dsAlcance.TblControlAmenazaObjetivo)
        reporte.DataMember = "Table"
        reporte.DataSource = tabla
    End Sub
    ''' <summary>
    ''' Combines three queries for one area: the list of controls, threat counts per control and
    ''' objective counts per control, joined in memory on idControl.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Dim daoAlcance As AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsAlcance As New DsAlcanceControles
        Dim dsAlcanceControlesTemporales = daoAlcance.ConsultarControlesPorIdEstudioArea(idEstudioArea)
        Dim dsTotalAmenazas = daoAlcance.ConsultarTotalAmenazasPorIdEstudioArea(idEstudioArea)
        Dim dsTotalObjetivos = daoAlcance.ConsultarTotalObjetivosPorIdEstudioArea(idEstudioArea)
        'Crear el dataset'
        Dim indice As Integer = 0
        ' Each control gets a new row whose totals start at 0, so a control missing from the count
        ' queries still reports zero. The counter indice follows the appended rows; for three
        ' controls it takes the values 0, 1 and 2.
        For Each row As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceControlesTemporales.TblControlAmenazaObjetivo
            dsAlcance.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsAlcance.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsAlcance.TblControlAmenazaObjetivo(indice).idControl = row.idControl
            dsAlcance.TblControlAmenazaObjetivo(indice).descripcionControl = row.descripcionControl
            dsAlcance.TblControlAmenazaObjetivo(indice).totalAmenazas = 0
            dsAlcance.TblControlAmenazaObjetivo(indice).totalObjetivos = 0
            indice += 1
        Next
        ' Nested scan matching on idControl: a count for a control absent from the control list is
        ' ignored, and if a control appears twice in the counts, the last value wins.
        For Each row As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsTotalAmenazas.TblControlAmenazaObjetivo
            For Each rowTemporal As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcance.TblControlAmenazaObjetivo
                If rowTemporal.idControl = row.idControl Then
                    rowTemporal.totalAmenazas = row.totalAmenazas
                End If
            Next
        Next
        ' Same matching as above, applied to objective counts.
        For Each row As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsTotalObjetivos.TblControlAmenazaObjetivo
            For Each rowTemporal As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcance.TblControlAmenazaObjetivo
                If rowTemporal.idControl = row.idControl Then
                    rowTemporal.totalObjetivos = row.totalObjetivos
                End If
            Next
        Next
        Return dsAlcance
    End Function
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds = dao.LicenciaAdquirida(IdEmpresa)
        ' The text joins a fixed brand prefix, the localized license word and the company name
        ' from the first row of the first table returned by LicenciaAdquirida.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
