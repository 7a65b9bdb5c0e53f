' Builds a Telerik report of inherent risk levels for one scenario of a study, shown as four
' values and a bar chart. Setting IdEstudio or IdEmpresa also writes the value into the report
' parameter of the same name, while IdEscenario is only stored in its field. Both NeedDataSource
' handlers read IdEstudio and IdEscenario, and the chart handler also reads IdEmpresa, so these
' should be set before the report is processed. Level numbers 1 to 4 map to rows 0, 2, 3 and 1 of
' the company's inherent-risk table, and the same mapping is used by MuyAlto, Alto, Aceptable,
' Grave and the chart.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Processing
Imports System.Data.SqlClient
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Partial Public Class ReportePerfileriesgoInherentePorEscenarioNivel2
    Inherits Telerik.Reporting.Report


#Region "Atributo"

    ''' <summary>
    ''' Backing fields for the three identifiers that both data handlers use to query the services.
    ''' </summary>
    Private _idEstudio As Integer
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Unlike the other two identifiers, the scenario is not copied into a report parameter.
    ''' </summary>
    Private _idEscenario As Integer

#End Region

#Region "Propiedades"
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get

        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so a failure there leaves the
            ' field unchanged.
            InicializarEstudio(value)
            _idEstudio = value
        End Set

    End Property

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Public Property IdEscenario() As Integer
        Get
            Return _idEscenario
        End Get

        Set(ByVal value As Integer)
            _idEscenario = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Keeps the "IdEmpresa" report parameter in step with the IdEmpresa property.
    ''' </summary>
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from the first row,
    ''' so the company is expected to exist and yield at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer) As String

        Dim servicioConfigEmp As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa = servicioConfigEmp.CargarEmpresa(IdEmpresa)
        Return DsEmpresa.tblEmpresa(0).nombreEmpresa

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

    ''' <summary>
    ''' Keeps the "IdEstudio" report parameter in step with the IdEstudio property.
    ''' </summary>
    Protected Sub InicializarEstudio(IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Returns the study name from the first row that the stage-one service loads, so the study
    ''' must exist.
    ''' </summary>
    Public Shared Function NombreEstudioActual(IdEstudio As Integer) As String
        Dim resultado As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        resultado = servicio.CargarEstudio(IdEstudio)
        Return resultado.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReportePerfilRiesgosInherentePorEscenarioNivel2() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorEscenarioNivel2
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function

    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    ''' <summary>
    ''' Each of these four lookups queries the service again on every call and reads one fixed row
    ''' by position: MuyAlto row 0, Grave row 1, Alto row 2, Aceptable row 3. This assumes the
    ''' company's table has at least four rows in that order.
    ''' </summary>
    Public Shared Function MuyAlto(idEmpresa As Integer) As String
        Dim descripcion As String
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsRiesgo As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)

        descripcion = CStr(dsRiesgo.TblRiesgoInherente.Rows(0)("descripcion"))

        Return descripcion
    End Function

    Public Shared Function Alto(idEmpresa As Integer) As String
        Dim descripcion As String
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsRiesgo As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)

        descripcion = CStr(dsRiesgo.TblRiesgoInherente.Rows(2)("descripcion"))

        Return descripcion
    End Function

    Public Shared Function Aceptable(idEmpresa As Integer) As String
        Dim descripcion As String
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsRiesgo As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)

        descripcion = CStr(dsRiesgo.TblRiesgoInherente.Rows(3)("descripcion"))

        Return descripcion
    End Function

    Public Shared Function Grave(idEmpresa As Integer) As String
        Dim descripcion As String
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsRiesgo As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)

        descripcion = CStr(dsRiesgo.TblRiesgoInherente.Rows(1)("descripcion"))

        Return descripcion
    End Function

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds the chart each time data is requested: one bar per level row, with the bar's height
    ''' taken from nivelRiesgo and its axis label and colours chosen by idNivel.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False
        ' Clearing the series and the axis items first stops bars and labels from building up if
        ' the chart asks for data more than once.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        Dim barra As New ChartSeries
        barra.Name = "Riesgos"
        barra.Type = ChartSeriesType.Bar
        barra.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim serviceSgr2 As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim dsNivelRiesgo As DsEstudioAmenazaEscenario = serviceSgr2.ConsultarNivelRiesgoInherentePorEscenario(Me.IdEstudio, Me.IdEscenario)
        Dim servicioConfigElementoRi As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsRiesgo As DsRiesgoInherente = servicioConfigElementoRi.ConsultarRiesgoInherente(IdEmpresa)
        ' Row position kept alongside the For Each. It indexes both the typed table and
        ' barra.Items, which only stay aligned while each earlier row has added exactly one bar,
        ' that is, while every idNivel is 1 to 4.
        Dim contador As Integer = 0

        For Each row As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsNivelRiesgo.TblEstudioAmenazaEscenario.Rows
            Select Case dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).idNivel

                ' Example: a row with idNivel 2 and nivelRiesgo 5 falls into Case 2. It adds a bar
                ' of height 5 labelled with the description from row 2 of the company table and
                ' fills it light yellow to yellow.
                Case 1
                    barra.AddItem(CDbl(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgo.TblRiesgoInherente.Rows(0)("descripcion"))
                    barra.Items(contador).Appearance.FillStyle.MainColor = Color.Red
                    barra.Items(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                Case 2
                    barra.AddItem(CDbl(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgo.TblRiesgoInherente.Rows(2)("descripcion"))
                    barra.Items(contador).Appearance.FillStyle.MainColor = Color.LightYellow
                    barra.Items(contador).Appearance.FillStyle.SecondColor = Color.Yellow
                Case 3
                    barra.AddItem(CDbl(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgo.TblRiesgoInherente.Rows(3)("descripcion"))
                    barra.Items(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                    barra.Items(contador).Appearance.FillStyle.SecondColor = Color.Green
                Case 4
                    barra.AddItem(CDbl(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo))
                    Chart1.PlotArea.XAxis.AddItem(dsRiesgo.TblRiesgoInherente.Rows(1)("descripcion"))
                    barra.Items(contador).Appearance.FillStyle.MainColor = Color.Orange
                    barra.Items(contador).Appearance.FillStyle.SecondColor = Color.DarkOrange
            End Select
            contador = contador + 1
        Next
        ' With auto-scale off, the axis keeps the description labels added in the loop instead of
        ' generating numeric ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed manually 20 units down and rotated 290 degrees so that long
        ' descriptions fit under the bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0
        Me.Chart1.PlotArea.XAxis.AutoScale = False  ' Necesario, para poder visualizar las etiquetas.
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is attached only after every item has its colours, so it is added to the
        ' chart fully configured.
        Chart1.Series.Add(barra)
    End Sub

    ''' <summary>
    ''' Supplies the report's detail rows and fills the four value text boxes from the level query.
    ''' </summary>
    Private Sub ReportePerfileriesgoInherentePorEscenarioNivel2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicio As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim dsDatosEscenario As DsEstudioAmenazaEscenario = servicio.ConsultarDatosEscenario(Me.IdEstudio, Me.IdEscenario)
        ' The data source is assigned to the processing instance passed as sender rather than to
        ' this definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge copies the typed table's schema and rows into a plain DataTable. The table is
        ' named "Table" so that it matches the DataMember set next.
        Dim dsReporte As New DataTable("Table")
        dsReporte.Merge(dsDatosEscenario.TblEstudioAmenazaEscenario)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dsReporte

        Dim dsNivelRiesgo As DsEstudioAmenazaEscenario = servicio.ConsultarNivelRiesgoInherentePorEscenario(Me.IdEstudio, Me.IdEscenario)
        ' Defaults of "0" remain for any level the query does not return.
        Me.txtValorAceptable.Value = "0"
        Me.txtValorAlto.Value = "0"
        Me.txtValorMuyAlto.Value = "0"
        Me.txtValorGrave.Value = "0"
        Dim contador As Integer = 0

        ' Each idNivel maps to one text box. If the same level appears twice, the later row
        ' overwrites the earlier value, and levels outside 1 to 4 are ignored.
        For Each row As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsNivelRiesgo.TblEstudioAmenazaEscenario.Rows
            Select Case dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).idNivel
                Case 1
                    Me.txtValorMuyAlto.Value = CStr(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo)
                Case 2
                    Me.txtValorAlto.Value = CStr(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo)
                Case 3
                    Me.txtValorAceptable.Value = CStr(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo)
                Case 4
                    Me.txtValorGrave.Value = CStr(dsNivelRiesgo.TblEstudioAmenazaEscenario(contador).nivelRiesgo)
            End Select
            contador = contador + 1
        Next
    End Sub


    ''' <summary>
    ''' Builds the footer text "ControlRisk®, &lt;localized Licencia&gt; &lt;company&gt;", where the
    ''' company is nombreEmpresa from the first row of the first table that
    ''' DaoEmpresa.LicenciaAdquirida returns, so that row must exist.
    ''' </summary>
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim servicioCE As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim licenciaAdquirida As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return CStr("ControlRisk®" + ", " + My.Resources.Idioma.Licencia + " " & licenciaAdquirida.Tables(0).Rows(0)("nombreEmpresa"))
    End Function

End Class
