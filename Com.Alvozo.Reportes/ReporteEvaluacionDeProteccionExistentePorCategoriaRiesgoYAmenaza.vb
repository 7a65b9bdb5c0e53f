' Builds a Telerik report of threats grouped by risk category, with a colour matrix drawn from the
' company's traffic-light settings. The caller sets IdEmpresa, IdEstudio and IdMonitoreo; each
' setter also copies the value into the report parameter of the same name. Because the constructor
' clears DataSource, the NeedDataSource handler runs when the report is processed. That handler
' reads the stored ids, merges per-category threat rows into one table, loads the company logo and
' paints the matrix cells. The shared functions return localized labels or look up names, threat
' lists and licence text for the report's layout.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.Accesodatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Accesodatosimpl
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Directiva "Sub New", contructor del reporte
    ''' (Inicilizar componentes)
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource, which is where the rows are
        ' built.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The value goes to the report parameter first and then to the field; NeedDataSource
            ' reads the field, so it must be set before the report is processed.
            Me.InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Expects a report parameter named IdEmpresa in the report definition; the two Inicializar
        ' methods below follow the same rule for their own names.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            Me.InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Private _idMonitoreo As Integer
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal Value As Integer)
            Me.InicializarMonitoreo(Value)
            _idMonitoreo = Value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
             CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)


        ' Uses only the first row of tblEmpresa, so the company must exist and load at least one
        ' row.
        Dim dsEmpresaActual As DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
        Dim empresa As String = dsEmpresaActual.tblEmpresa(0).nombreEmpresa
        Return empresa
    End Function

    ''' <summary>
    ''' These shared functions return texts from the Idioma resources, so the labels follow the
    ''' resource culture in use when they are called.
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

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ServicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
       CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudioActual As DsEstudio
        ' As with the company name, only the first TblEstudio row is read and at least one row is
        ' expected.
        dsEstudioActual = ServicioEtapaUno.CargarEstudio(IdEstudio)

        Dim NombreEstudio As String = dsEstudioActual.TblEstudio(0).nombreEstudio

        Return NombreEstudio
    End Function
    Public Shared Function ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza() As String
        Return My.Resources.Idioma.ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function RiesgoAntesControles() As String
        Return My.Resources.Idioma.RiesgoAntesControles
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function


    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function Amenazas(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer, ByVal IdMonitoreo As Integer, ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioArea As Integer) As String
        Dim servicio As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim servicioAccesoDatos As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim DS_Estudio As DsEstudioAmenaza

        ' The rows are filtered by company, study, monitoring, study area, the
        ' risk-before-controls value and the existing-protection value, in the argument order this
        ' DAO method takes.
        DS_Estudio = servicio.CumplimientoXCategoriaAreaSemaforo(IdEmpresa, IdEstudio, IdMonitoreo, IdEstudioArea, RiesgoAntesControles, ProteccionExistente)

        Dim nombreAmenazas As String
        nombreAmenazas = ""

        ' Joins the idAmenaza values with ", " and no trailing separator. For rows 4, 7 and 9 the
        ' result is "4, 7, 9". An empty table returns the starting string unchanged.
        For Each tblEstudio As DsEstudioAmenaza.TblEstudioAmenazaRow In DS_Estudio.TblEstudioAmenaza
            If nombreAmenazas = "" Then
                nombreAmenazas = tblEstudio.idAmenaza
            Else
                nombreAmenazas = nombreAmenazas & ", " & tblEstudio.idAmenaza
            End If
        Next
        Return nombreAmenazas


    End Function


    Private Sub ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim ServicioSGREtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        Dim servicio As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim Ds_EstudioMonitoreo As DsEstudioCategoria

        ' One row per category linked to the study; each row drives one threat query below.
        Ds_EstudioMonitoreo = ServicioSGREtapaSiete.ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(Me.IdEstudio)

        Dim VariableDataset As New DsEstudioAmenaza

        For Each TblEstudio As DsEstudioCategoria.TblEstudioCategoriaRow In Ds_EstudioMonitoreo.TblEstudioCategoria

            Dim DS_Estudio As DsEstudioAmenaza

            ' The category's idEstudioCategoria is passed where the area filter goes, so each
            ' query returns the threat rows for that category.
            DS_Estudio = servicio.CumplimientoXCategoriaArea(Me.IdEmpresa, Me.IdEstudio, Me.IdMonitoreo, TblEstudio.idEstudioCategoria)

            For Each tblEstudio1 As DsEstudioAmenaza.TblEstudioAmenazaRow In DS_Estudio.TblEstudioAmenaza
                ' The area fields of each threat row are overwritten with the category id and
                ' description, so layout parts bound to idEstudioArea and nombreArea show the
                ' category instead of the area.
                tblEstudio1.idEstudioArea = TblEstudio.idEstudioCategoria
                tblEstudio1.nombreArea = TblEstudio("descripcionCategoria")
            Next

            ' Rows from every category are gathered into one TblEstudioAmenaza table. Zero
            ' categories leave it empty, and the report then renders with no detail rows.
            VariableDataset.TblEstudioAmenaza.Merge(DS_Estudio.TblEstudioAmenaza)
        Next

        ' The sender is the processing instance of the report, so the data source set on it
        ' applies to this run only.
        Dim Report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim servicioAccesoDatos As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)


        Dim dt As New DataTable("Table")

        ' Merging into an empty DataTable copies both the columns and the rows, giving a table
        ' named "Table" that matches the DataMember set next.
        dt.Merge(VariableDataset.TblEstudioAmenaza)

        Report.DataMember = "Table"
        Report.DataSource = dt

        Dim ConfigEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        Dim ds As DsEmpresa = ConfigEmpresa.CargarEmpresa(Me.IdEmpresa)
        Me.picLogo.Value = ds.tblEmpresa(0).logo

        ConfigEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        ' The same service is fetched again and ds is reused, now holding the company's method
        ' record; its first row must supply idMetodo.
        ds = ConfigEmpresa.ObtenerNombreMetodoPorEmpresa(Me.IdEmpresa)

        Dim semaforo = New AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo

        Dim dtSemaforo As DataSet
        ' The traffic-light configuration for the company's method; only its first table is passed
        ' on to the matrix painter.
        dtSemaforo = semaforo.ConsultarSemaforo(ds.tblEmpresa(0).idMetodo, 0, 0)

        PintarMatriz(dtSemaforo.Tables(0))
    End Sub

    Private Sub PintarMatriz(ByVal Semaforo As DataTable)
        ' Each row sets one matrix cell: ejeX picks the column (1 to 5) and ejeY picks the row,
        ' counting from the bottom. For example ejeX = 2, ejeY = 1 and color "rojo" turn txt3_2
        ' red. Rows with ejeX outside 1–5 or ejeY outside 1–4 change nothing, and a later row for
        ' the same cell overwrites an earlier one.
        For Each Fila As DataRow In Semaforo.Rows

            Dim estudioArea As Object = Fila("ejeX")

            ' ejeX and ejeY are compared as Object, so the values are converted at run time when
            ' they are compared with the numbers.
            If estudioArea = 1 Then
                Dim probabilidad As Object = Fila("ejeY")
                ' ejeY 1, 2 and 3 map to the txt3_, txt2_ and txt1_ boxes in that reversed order;
                ' ejeY 4 maps to a separately named TextBox for each column.
                If probabilidad = 1 Then
                    txt3_1.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 2 Then
                    txt2_1.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 3 Then
                    txt1_1.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 4 Then
                    TextBox19.Style.BackgroundColor = ColorFondo(Fila("color"))
                End If
            ElseIf estudioArea = 2 Then
                Dim probabilidad As Object = Fila("ejeY")
                If probabilidad = 1 Then
                    txt3_2.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 2 Then
                    txt2_2.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 3 Then
                    txt1_2.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 4 Then
                    Me.TextBox21.Style.BackgroundColor = ColorFondo(Fila("color"))
                End If
            ElseIf estudioArea = 3 Then
                Dim probabilidad As Object = Fila("ejeY")
                If probabilidad = 1 Then
                    txt3_3.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 2 Then
                    txt2_3.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 3 Then
                    txt1_3.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 4 Then
                    TextBox24.Style.BackgroundColor = ColorFondo(Fila("color"))
                End If
            ElseIf estudioArea = 4 Then
                Dim probabilidad As Object = Fila("ejeY")
                If probabilidad = 1 Then
                    txt3_4.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 2 Then
                    txt2_4.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 3 Then
                    txt1_4.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 4 Then
                    Me.TextBox25.Style.BackgroundColor = ColorFondo(Fila("color"))
                End If
            ElseIf estudioArea = 5 Then
                Dim probabilidad As Object = Fila("ejeY")
                If probabilidad = 1 Then
                    txt3_5.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 2 Then
                    txt2_5.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 3 Then
                    txt1_5.Style.BackgroundColor = ColorFondo(Fila("color"))
                ElseIf probabilidad = 4 Then
                    TextBox26.Style.BackgroundColor = ColorFondo(Fila("color"))
                End If
            End If
        Next
    End Sub

    Private Function ColorFondo(ByVal Fondo As String) As System.Drawing.Color
        Dim color As System.Drawing.Color
        ' The match is exact and case-sensitive on the Spanish colour names. Any other text,
        ' including "Rojo", falls through and returns the default Color value.
        Select Case Fondo
            Case "amarillo"
                Return System.Drawing.Color.Yellow
            Case "rojo"
                Return System.Drawing.Color.Red
            Case "naranja"
                Return System.Drawing.Color.Orange
            Case "verde"
                Return System.Drawing.Color.Green
        End Select
        Return color
    End Function

    Private Sub TextBox27_ItemDataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox27.ItemDataBound
        Dim value As String
        ' Runs for each bound instance of TextBox27 and rewrites the shown value. A value of "75"
        ' becomes the PE resource text, then ": 75 %".
        value = CType(CType(sender, Telerik.Reporting.Processing.TextBox).Value, String)
        CType(sender, Telerik.Reporting.Processing.TextBox).Value = My.Resources.Idioma.PE + ": " + value + " %"
    End Sub

    Private Sub TextBox29_ItemDataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox29.ItemDataBound
        Dim value As String
        value = CType(CType(sender, Telerik.Reporting.Processing.TextBox).Value, String)
        ' Same formatting as the handler above, with the RR resource text as the prefix.
        CType(sender, Telerik.Reporting.Processing.TextBox).Value = My.Resources.Idioma.RR + ": " + value + " %"
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
             CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        ' Uses the nombreEmpresa column of the first row of the first table, so the licence query
        ' must return at least one row.
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
