' Produces a Telerik report for one study, scenario and level, with fixed text boxes for the
' scenario's totals and a bar chart of how many threats fall into each loss range. Callers set the
' Id properties before rendering. The IdEstudio and IdEmpresa setters also write into report
' parameters, while IdEscenario and IdNivel live only in fields that both NeedDataSource handlers
' read. Each handler calls the business service separately for the same loss-range distribution:
' one feeds the chart and the other becomes the report's detail data source. Shared functions
' return localized captions and a license line.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReportePerfileriesgoInherentePorEscenarioNivel3
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields hold the selection that the NeedDataSource handlers pass to the service
    ''' calls; they stay 0 until the setters run.
    ''' </summary>
    Private _idEstudio As Integer
    Private _idEmpresa As Integer
    Private _idEscenario As Integer
    Private _idNivel As Integer

#Region "Propiedades/Reporte"

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so the parameter named "IdEstudio"
            ' carries the same value the handlers later read from the property.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Mirrors the value into the "IdEmpresa" report parameter; no other member here reads
            ' _idEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdEscenario() As Integer
        Get
            Return _idEscenario
        End Get
        Set(ByVal value As Integer)
            ' Has no matching report parameter, so this value reaches the data only through the
            ' property reads in the two NeedDataSource handlers.
            _idEscenario = value
        End Set
    End Property

    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal value As Integer)
            _idNivel = value
        End Set
    End Property

#End Region

#Region "Idioma reporte"

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Assumes the report definition declares a parameter with exactly this name.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DS As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first company row, so the service must return at least one row for the given
        ' id.
        Return DS.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        ' Returns localized caption text from the Idioma resources; the other parameterless shared
        ' functions below follow the same pattern.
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

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim DS As DsEstudio
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        DS = servicio.CargarEstudio(IdEstudio)
        ' Like NombreEmpresaActual, this reads only row 0 of the loaded study table.
        Return DS.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilRiesgosInherentePorEscenarioNivel3() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorEscenarioNivel3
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

    Public Shared Function ValorInicial() As String
        Return My.Resources.Idioma.ValorInicial
    End Function

    Public Shared Function ValorFinal() As String
        Return My.Resources.Idioma.ValorFinal
    End Function

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function


#End Region

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    
Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        'Configuracion para el grafico
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left Or Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Chart1.Legend.Visible = False

        'Serie que representa la grafica
        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        ' A single bar series is built with one bar per loss range, in the order the service
        ' returns the rows.
        serie.Name = "Riesgos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = Drawing.Color.Cyan
        serie.Appearance.FillStyle.SecondColor = Drawing.Color.DarkCyan


        Dim DS As DsRangoPerdidaEstudio
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        DS = servicio.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(IdEstudio, IdEscenario, IdNivel)

        ' Clearing both the series and the axis first keeps bars and labels from piling up if the
        ' chart asks for data more than once.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim i As Integer = 0
        For Each fila As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In DS.TblRangoPerdidaEstudio

            ' A null count still adds a bar of 0 together with its label, so the series items and
            ' axis items stay paired one to one. For example, a range from 0 to 1000 with no count
            ' gets the label "0-1000" and a zero bar.
            If fila.IstotalAmenazasPorNivelNull() = True Then
                serie.AddItem(0)
                Chart1.PlotArea.XAxis.AddItem(fila.valorInicial & "-" & fila.valorFinal)
            Else
                serie.AddItem(fila.totalAmenazasPorNivel)
                Chart1.PlotArea.XAxis.AddItem(fila.valorInicial & "-" & fila.valorFinal)
            End If
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Turns the range labels to vertical so long "inicial-final" texts do not overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270
        ' With auto scaling off, the axis shows the labeled items added above instead of generated
        ' ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]

        ' The series is attached only after it is fully filled.
        Chart1.Series.Add(serie)

    End Sub

    Private Sub ReportePerfileriesgoInherentePorEscenarioNivel3_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource

        Dim datosRiesgos As DsEstudioAmenazaEscenario
        Dim servicioAplicacion As ISistemaGestionRiesgosEtapaDos
        servicioAplicacion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        datosRiesgos = servicioAplicacion.ConsultarDatosEscenario(IdEstudio, IdEscenario)

        'Presentacion datos del escenario/nivel seleccionado
        Me.txtTotalAmenazas.Value = datosRiesgos.TblEstudioAmenazaEscenario(0).TotalAmenazas
        ' All four text boxes take row 0 of the scenario data, so ConsultarDatosEscenario must
        ' return at least one row for this study and scenario.
        Me.txtDescripcionEscenario.Value = datosRiesgos.TblEstudioAmenazaEscenario(0).descripcionEscenario
        Me.txtRInherente.Value = datosRiesgos.TblEstudioAmenazaEscenario(0).RiesgoInherente
        Me.txtSignificadoRiesgo.Value = datosRiesgos.TblEstudioAmenazaEscenario(0).significadoRiesgo


        'Presentacion datos del nivel/escenario seleccionado

        Dim DS As DsRangoPerdidaEstudio
        ' Runs the same distribution query the chart uses, this time to drive the report's detail
        ' section.
        DS = servicioAplicacion.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(IdEstudio, IdEscenario, IdNivel)

        ' Sender is the processing instance of the report, so the data source is set on that
        ' rendered instance rather than on the definition.
        Dim report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table1 As DataTable = New DataTable("Table")
        ' Merge copies the loss-range rows and their columns into a table named "Table", the name
        ' that DataMember must match on the next line.
        table1.Merge(DS.TblRangoPerdidaEstudio)
        report.DataMember = "Table"
        report.DataSource = table1

    End Sub

#Region "Licencia Reporte"

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        ' The license text depends only on this lookup, and it needs at least one row with a
        ' nombreEmpresa column in the first table.
        Dim DS As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed brand prefix, the localized license word and the licensed company name
        ' into a single string.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & DS.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region

End Class
