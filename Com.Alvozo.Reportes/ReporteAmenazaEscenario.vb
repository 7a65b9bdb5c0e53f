' Builds a Telerik report that breaks the threats of one study down by scenario, as a table and a
' bar chart. Setting IdEmpresa and IdEstudio stores each value in a field and in the matching
' report parameter. LlenarDatos reads IdEstudio, so it must be set before rendering. The report
' and its chart each handle NeedDataSource by calling LlenarDatos. LlenarDatos loads per-scenario
' threat counts through the service locator, writes each row's share of the grand total back into
' the rows, and shows that total in txtTotal. The shared functions return localized text, or
' company and study names looked up by id.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteAmenazaEscenario
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With no DataSource set, Telerik raises NeedDataSource, and
        ' ReporteAmenazaEscenario_NeedDataSource supplies the rows at processing time.
        Me.DataSource = Nothing
    End Sub


    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report parameter is updated before the field, so report expressions and the logo
            ' lookup see the same company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object; it reads row 0, so an id with no
    ''' matching company makes the lookup throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim empresaSeleccionada As DsEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresaSeleccionada = servicio.CargarEmpresa(IdEmpresa)
        Return empresaSeleccionada.tblEmpresa(0).nombreEmpresa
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
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(value As Integer)
            ' Apart from the parameter, LlenarDatos reads this field to choose which study's
            ' counts to load.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(IdEstudio As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        Dim estudioSeleccionado As DsEstudio

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        estudioSeleccionado = servicio.CargarEstudio(IdEstudio)

        Return estudioSeleccionado.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteAmenazasEscenario() As String
        Return My.Resources.Idioma.ReporteAmenazasEscenario
    End Function

    Public Shared Function Escenarios() As String
        Return My.Resources.Idioma.Escenarios
    End Function

    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.Cantidad
    End Function

    Public Shared Function Amenazas() As String
        Return My.Resources.Idioma.Amenazas
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomCenter

        Me.Chart1.Legend.Visible = False
        Dim series As New Telerik.Reporting.Charting.ChartSeries
        ' Series and X axis are cleared first so that a repeated NeedDataSource call does not
        ' stack earlier bars or labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        series.Name = "Riesgos"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        ' Calls LlenarDatos a second time, so the service is queried again; the chart plots the
        ' computed percentages, not the raw counts.
        Dim dsE As DsEstudioAmenazaEscenario = Me.LlenarDatos

        For Each detail As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsE.TblEstudioAmenazaEscenario
            ' The bar value is the percentage string converted back to Double; the label joins the
            ' localized Id text, the scenario id and the percentage, so scenario 5 at 75 reads as
            ' Id text, then 5 - 75%.
            series.AddItem(CType(detail.significadoRiesgo, Double), My.Resources.Idioma.Id & " " & CType(detail.idEscenario, String) & " - " & detail.significadoRiesgo & "%")
        Next

        Me.Chart1.Series.Add(series)
    End Sub

    Private Function LlenarDatos() As DsEstudioAmenazaEscenario
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaRiesgos As DsEstudioAmenazaEscenario

        dsEstudioAmenazaRiesgos = servicio.ConsultarRiesgoInherentePorEscenario(Me.IdEstudio)

        ' The first pass sums TotalAmenazas over all scenarios, because every percentage in the
        ' second pass needs the finished total.
        Dim total As Integer = 0

        For Each detail As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaRiesgos.TblEstudioAmenazaEscenario
            total = total + detail.TotalAmenazas
        Next


        For Each detail As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaRiesgos.TblEstudioAmenazaEscenario
            ' Each share is rounded to two places: counts 3 and 1 give a total of 4 and shares of
            ' 75 and 25, while 1 out of 3 gives 33.33.
            Dim significadoRiesgo As Double
            'Si total es 0, no se podrá dividir y provocará una excepción
            If total > 0 Then
                'Agregado convert.todouble() ya que existia un error con
                'al mandar a imprimir uno de los reportes marcaba division entre cero
                significadoRiesgo = Math.Round((Convert.ToDouble(detail.TotalAmenazas) / Convert.ToDouble(total)) * Convert.ToDouble(100), 2)
            Else
                ' When there are no rows or every count is zero, each scenario gets 0 instead of a
                ' division by zero.
                significadoRiesgo = 0
            End If
            ' The share is stored as a string in the row itself, so the table and the chart both
            ' read the formatted number.
            detail.significadoRiesgo = significadoRiesgo.ToString()
        Next

        ' The grand total is set as a side effect of every LlenarDatos call.
        txtTotal.Value = total

        Return dsEstudioAmenazaRiesgos
    End Function

    Private Sub ReporteAmenazaEscenario_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim ds As DsEstudioAmenazaEscenario = LlenarDatos()

        ' sender is the processing instance of the report, so data must be attached to it while
        ' the definition's DataSource stays Nothing.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt = New System.Data.DataTable("Table")

        ' Merging copies the rows and columns into a standalone table named Table, which
        ' DataMember then selects.
        dt.Merge(ds.TblEstudioAmenazaEscenario)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim empresaSeleccionada As DsEmpresa

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresaSeleccionada = servicio.CargarEmpresa(Me.IdEmpresa)

        ' The logo comes from the first company row for IdEmpresa, so IdEmpresa must be set before
        ' rendering.
        picLogo.Value = empresaSeleccionada.tblEmpresa(0).logo

    End Sub

    Public Shared Function de() As String
        ' Padded with spaces so it can sit between two values without extra joining text.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Dao propio del reporte
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim ds As DataSet
        ' The license holder's name is read through the data access object directly, from the
        ' first row of the first returned table.
        ds = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
