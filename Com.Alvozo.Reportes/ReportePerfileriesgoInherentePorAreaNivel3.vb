' Builds a Telerik report for one study, area and level: a summary of the area's inherent risk
' plus how its threats are spread across loss ranges. Setting IdEstudio or IdEmpresa also writes
' the value into the report parameter of the same name, while IdArea and IdNivel are only stored.
' When the report needs data, one handler fills the summary text boxes and binds the loss-range
' rows, and the chart handler fetches the same distribution again to draw one bar per range. All
' handlers read the properties, so the ids must be set before rendering.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos


Partial Public Class ReportePerfileriesgoInherentePorAreaNivel3
    Inherits Telerik.Reporting.Report

    Private _idEstudio As Integer
    Private _idEmpresa As Integer
    Private _idArea As Integer
    Private _idNivel As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is updated before the backing field, so both hold the same
            ' study id once the setter returns.
            InicializarEstudio(Value)

            _idEstudio = Value
        End Set
    End Property

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            InicializarEmpresa(Value)

            _idEmpresa = Value
        End Set
    End Property

    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the study and company ids, the area id is not copied into a report parameter;
            ' only the data handlers read it.
            _idArea = Value
        End Set
    End Property

    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal Value As Integer)
            _idNivel = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Looks up the company through the configuration service and reads only row 0, so the lookup
    ''' must return at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String

        Dim serv As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsemp As DsEmpresa = serv.CargarEmpresa(IdEmpresa)
        Return dsemp.tblEmpresa(0).nombreEmpresa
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

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio

    End Sub

    ''' <summary>
    ''' Reads only the first study row returned for the id, so an id with no study gives no name.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String

        Dim serv As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsest As DsEstudio = serv.CargarEstudio(IdEstudio)

        Return dsest.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilRiesgosInherentePorAreaNivel3() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorAreaNivel3
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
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
        ' The upper-bound label uses the generic Valor resource text.
        Return My.Resources.Idioma.Valor
    End Function

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Builds the chart series by hand from the loss-range distribution for the current study, area
    ''' and level.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Chart1.Legend.Visible = False
        Dim series As New Telerik.Reporting.Charting.ChartSeries
        ' Series and axis items are cleared first; without this, a repeated data request would add
        ' a second set of bars and labels.
        Chart1.Series.Clear()

        'Clears the old entries
        Chart1.PlotArea.XAxis.Clear()
        series.Name = "Riesgos"

        ' Set series type.
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        ' Set series style
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Cyan
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkCyan

        Dim servicioSgr As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsRangoPerdidaEtapa2 As DsRangoPerdidaEstudio = servicioSgr.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(IdEstudio, IdArea, IdNivel)
        Dim maximo As Integer = 0
        ' Each row adds exactly one bar and one axis label, in table order, so the bars and labels
        ' stay paired. A row from 1000 to 5000 with a null count is drawn as a zero bar labelled
        ' "1000-5000".
        For Each rangoPerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangoPerdidaEtapa2.TblRangoPerdidaEstudio
            If rangoPerdida.IstotalAmenazasPorNivelNull = True Then
                series.AddItem(0)
                Chart1.PlotArea.XAxis.AddItem(rangoPerdida.valorInicial & "-" & rangoPerdida.valorFinal)

            Else
                series.AddItem(rangoPerdida.totalAmenazasPorNivel)
                Chart1.PlotArea.XAxis.AddItem(rangoPerdida.valorInicial & "-" & rangoPerdida.valorFinal)

            End If

        Next
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Automatic label placement and axis scaling are turned off so the axis shows the labels
        ' added above, turned 270 degrees to read vertically.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        ' The series is attached only after all its items have been added.
        Chart1.Series.Add(series)
    End Sub

    ''' <summary>
    ''' Fills the header text boxes and binds the detail rows each time the report is processed.
    ''' </summary>
    Private Sub ReportePerfileriesgoInherentePorAreaNivel3_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim serv As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dtArea As DsEstudioAmenazaArea = serv.ConsultarDatosArea(IdEstudio, IdArea)

        ' Only the first area row is used, so the query must return at least one row for the study
        ' and area.
        txtTotalAmenazas.Value = dtArea.TblEstudioAmenazaArea(0).totalAmenazas
        txtNombreArea.Value = dtArea.TblEstudioAmenazaArea(0).nombreArea
        txtRInherente.Value = dtArea.TblEstudioAmenazaArea(0).RiesgoInherente
        txtSignificadoRiesgo.Value = dtArea.TblEstudioAmenazaArea(0).significadoRiesgo

        Dim dsRangoPerdidaEtapa2 As DsRangoPerdidaEstudio = serv.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(IdEstudio, IdArea, IdNivel)

        ' The data is bound to the processing instance passed as sender, not to the report
        ' definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table = New System.Data.DataTable("Table")
        ' Merge copies the typed table's columns and rows into a plain table whose name matches
        ' the DataMember set next.
        table.Merge(dsRangoPerdidaEtapa2.TblRangoPerdidaEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    ''' <summary>
    ''' Returns "ControlRisk®, " followed by the localized license text and the company name from
    ''' the first row of the license data.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim servEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmp As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dstLicencia As DataSet = daoEmp.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dstLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
