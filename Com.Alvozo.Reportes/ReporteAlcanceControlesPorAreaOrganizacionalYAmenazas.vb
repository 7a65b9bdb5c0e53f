' Builds a Telerik report of control scope per organizational area and threat for one study. When
' the report is processed, the NeedDataSource handler loads the study's areas, lists the controls
' of each area, fetches the threat rows for each control in that area, stamps them with the
' control and area, and gathers them into a single table named "Table" for binding. The IdEmpresa
' and IdEstudio setters copy their value into the report parameter of the same name before storing
' it. IdEstudio must be set before processing, because the handler reads it. The shared helpers
' return localized resource strings, or company and study names looked up by id.
Imports System.Drawing.Printing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Leaving DataSource empty is what makes the NeedDataSource handler below supply the rows when
    ''' the report is processed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'Configuración del origen de datos en tiempo de ejecución.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so a report parameter named "IdEmpresa"
            ' must exist in the report definition.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is typed Object. The name comes from the first row
    ''' of the loaded company table, so an id with no row fails on the index.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        Dim nombre As String = ds.tblEmpresa(0).nombreEmpresa
        Return nombre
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

#Region "Filtros"
    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The "IdEstudio" report parameter is updated here, and the stored field is what
            ' NeedDataSource uses to load the areas.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NombreEstudioActual's company counterpart, this reads the first study row, so an
    ''' unknown id has no row to read.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicio.CargarEstudio(IdEstudio)
        Dim nombre As String = dsEstudio.TblEstudio(0).nombreEstudio
        Return nombre
    End Function
#End Region

    Public Shared Function ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalYAmenaza() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalYAmenaza
    End Function


    ''' <summary>
    ''' The number of data calls grows with the data. For example, 3 areas with 4 controls each take
    ''' 1 area query, 3 control queries and 12 threat queries.
    ''' </summary>
    Private Sub ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsControles As DsAlcanceControles = New DsAlcanceControles()


        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsAreas As DsEstudioArea = servicio.ConsultarAreasPorIdEstudio(Me.IdEstudio)
        For Each drAreas As DsEstudioArea.TblEstudioAreaRow In dsAreas.TblEstudioArea
            Dim dsAlcanceControlesPorArea As DsAlcanceControles = ConsultarAlcanceControlesPorArea(drAreas.idEstudioArea)

            For Each drControl As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceControlesPorArea.TblControlAmenazaObjetivo
                drControl.descripcionEscenario = drAreas.nombreArea
                drControl.idEscenario = drAreas.idArea

                ' Threat rows are fetched per pair of area and control. Only these rows reach the
                ' final table.
                Dim dsAlcanceControlesAmeanza As DsAlcanceControles = ConsultarDatosAmenazaPorControlAndArea(drAreas.idEstudioArea, drControl.idControl)

                ' The threat rows get their control and area columns overwritten here, with the
                ' area id and name placed in the escenario columns, so every merged row names its
                ' area and control.
                For Each drControlAmenaza As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceControlesAmeanza.TblControlAmenazaObjetivo
                    drControlAmenaza.idControl = drControl.idControl
                    drControlAmenaza.descripcionControl = drControl.descripcionControl
                    drControlAmenaza.idEscenario = drAreas.idArea
                    drControlAmenaza.descripcionEscenario = drAreas.nombreArea
                Next
                ' Merge copies this batch of rows into the table that collects results across all
                ' areas and controls.
                dsControles.TblControlAmenazaObjetivo.Merge(dsAlcanceControlesAmeanza.TblControlAmenazaObjetivo)


            Next

        Next

        ' The sender is the processing instance of the report, so the binding set here applies
        ' only to this run, not to the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New System.Data.DataTable("Table")
        ' Merging into an empty, untyped table copies in the typed table's columns and rows.
        ' DataMember must match its name, "Table".
        dt.Merge(dsControles.TblControlAmenazaObjetivo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub

    ''' <summary>
    ''' Returns new rows that hold only the control id and description, with both totals set to
    ''' zero. Because newDs starts empty, index i always points at the row just added in that pass.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Dim DaoAlcanceDeControles As IDaoAlcanceDeControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim newDs As DsAlcanceControles = New DsAlcanceControles()


        Dim ds As DsAlcanceControles = DaoAlcanceDeControles.ConsultarControlesPorIdEstudioArea(idEstudioArea)
        Dim i As Integer = 0
        For Each dr As DsAlcanceControles.TblControlAmenazaObjetivoRow In ds.TblControlAmenazaObjetivo
            newDs.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(newDs.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            newDs.TblControlAmenazaObjetivo(i).idControl = dr.idControl
            newDs.TblControlAmenazaObjetivo(i).descripcionControl = dr.descripcionControl
            newDs.TblControlAmenazaObjetivo(i).totalAmenazas = 0
            newDs.TblControlAmenazaObjetivo(i).totalObjetivos = 0
            i = i + 1
        Next


        Return newDs
    End Function

    Public Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim DaoAlcanceDeControles As IDaoAlcanceDeControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Return DaoAlcanceDeControles.ConsultarDatosAmenazaPorControlAndArea(idEstudioArea, idControl)
    End Function

    ''' <summary>
    ''' Builds the licence caption from a fixed product name, the localized licence word and
    ''' nombreEmpresa, read from the first row of the first table that LicenciaAdquirida returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
