' Builds a stacked-bar chart that counts a study's threats per loss range, split by criticality
' level. Setting IdEstudio or IdEmpresa first writes the value into the report parameter of the
' same name, then stores it. When the chart asks for data, GenerarTabla reads the company's loss
' ranges and the criticality levels. It builds one row per range with a count column per level and
' a total. The chart handler turns four of those level columns into coloured series, each named
' from a row of the company's inherent-risk data.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports System.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik
Imports System

Partial Public Class ReporteGraficaAmenazasPorRangoPerdida
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Study whose threats GenerarTabla counts.
    ''' </summary>
    Private _idEstudio As Integer
    ''' <summary>
    ''' Company whose loss ranges and inherent-risk descriptions are read.
    ''' </summary>
    Private _idEmpresa As Integer

    Sub New()
        Me.InitializeComponent()
    End Sub

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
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

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Column layout is idRango at index 0, the range label at index 1, then one column per
    ''' recognised criticality row in the order the rows come back, then total last.
    ''' </summary>
    Private Function GenerarTabla() As DataTable
        Dim configuracionElmento As IConfiguracionElementoSGR
        configuracionElmento = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim daoCriticidad As DaoCriticidad
        Dim daoEstudioAmenaza As DaoEstudioAmenaza
        Dim x As Integer
        Dim dsCriticidad As DsCriticidad
        Dim amenazasEncontradas As Integer
        Dim totalAmenazas As Integer
        Dim dsRangoPerdida As DsRangoPerdida
        Dim sistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        sistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsRangoPerdida = configuracionElmento.ConsultarRangos(IdEmpresa, 1)
        daoCriticidad = New DaoCriticidad()
        dsCriticidad = daoCriticidad.ConsultarNivelesRiesgoOrdenColor
        Dim tcriticidad As DsCriticidad.TblCriticidadRow
        Dim tRangoPerdida As DsRangoPerdida.TblRangoPerdidaRow
        Dim tFila As DataRow
        Dim dtGrafico As New DataTable
        Dim tInt As Type
        Dim tString As Type
        tInt = Type.GetType("System.Int32")
        tString = Type.GetType("System.String")
        dtGrafico.Columns.Add("idRango", tInt)
        dtGrafico.Columns.Add("valorInicial_valorFinal", tString)
        x = 0
        For Each tcriticidad In dsCriticidad.TblCriticidad
            ' A colour outside these four adds no column, because there is no Case Else.
            Select Case tcriticidad.colorNivel
                Case "verde"
                    dtGrafico.Columns.Add("aceptable", tString)
                Case "amarillo"
                    dtGrafico.Columns.Add("alto", tString)
                Case "naranja"
                    dtGrafico.Columns.Add("grave", tString)
                Case "rojo"
                    dtGrafico.Columns.Add("muyAlto", tString)
            End Select
        Next
        dtGrafico.Columns.Add("total", tString)
        daoEstudioAmenaza = New DaoEstudioAmenaza()
        For Each tRangoPerdida In dsRangoPerdida.TblRangoPerdida
            tFila = dtGrafico.NewRow
            tFila("idRango") = tRangoPerdida.idRango
            tFila("valorInicial_valorFinal") = tRangoPerdida.valorInicial_valorFinal
            totalAmenazas = 0
            ' The loop skips the two leading columns and the trailing total. With four levels,
            ' Count is 7, so x runs 2 to 5 and the level index x-2 runs 0 to 3. This pairing holds
            ' only if every criticality row added exactly one column, in the same order.
            For x = 2 To dtGrafico.Columns.Count - 2
                ' tFila(0) is the idRango just set. The count is the number of rows the query
                ' returns for that study, range and level.
                amenazasEncontradas = daoEstudioAmenaza.CantidadAmenazasPorRangoYNivel(IdEstudio, CInt(tFila(0)), dsCriticidad.TblCriticidad(x - 2).idNivel).TblEstudioAmenaza.Count
                ' Level columns are typed String, so the count is stored as text. The Integer
                ' total is kept separately.
                tFila(x) = amenazasEncontradas
                totalAmenazas = totalAmenazas + amenazasEncontradas
            Next
            tFila("total") = totalAmenazas
            dtGrafico.Rows.Add(tFila)
        Next
        Return dtGrafico
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        Dim configuracionElmento As IConfiguracionElementoSGR
        configuracionElmento = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' These rows are read by position below: row 3 names green, 2 yellow, 1 orange and 0 red.
        ' So at least four rows must exist.
        Dim dsRiesgoInherente As DsRiesgoInherente = configuracionElmento.ConsultarRiesgoInherente(IdEmpresa)

        Dim datos As DataTable = GenerarTabla()

        Dim tFila2, tFila3, tFila4, tFila5 As DataRow

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)

        Chart1.Legend.Visible = True

        Dim s1 As New Telerik.Reporting.Charting.ChartSeries()
        ' Series and axis items are cleared first, so a repeated data request does not append
        ' duplicates.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        s1.Name = dsRiesgoInherente.TblRiesgoInherente.Rows(3)("descripcion")
        s1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        s1.Appearance.FillStyle.MainColor = System.Drawing.Color.Green
        s1.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

        ' Columns are looked up by name, so GenerarTabla must have created the verde, amarillo,
        ' naranja and rojo columns, or these lookups fail. The same cell supplies both the bar
        ' value and its label.
        For Each tFila2 In datos.Rows
            s1.AddItem(tFila2("aceptable"), tFila2("aceptable"))
            ' Axis labels are added only in this first loop, one per range and in row order, so
            ' they line up with every series' items.
            Chart1.PlotArea.XAxis.AddItem(tFila2("valorInicial_valorFinal"))
        Next

        Dim s2 As New Telerik.Reporting.Charting.ChartSeries()
        s2.Name = dsRiesgoInherente.TblRiesgoInherente.Rows(2)("descripcion")
        s2.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        s2.Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
        s2.Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow

        For Each tFila3 In datos.Rows
            s2.AddItem(tFila3("alto"), tFila3("alto"))
        Next

        Dim s3 As New Telerik.Reporting.Charting.ChartSeries()
        s3.Name = dsRiesgoInherente.TblRiesgoInherente.Rows(1)("descripcion")
        s3.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        s3.Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
        s3.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange

        For Each tFila4 In datos.Rows
            s3.AddItem(tFila4("grave"), tFila4("grave"))
        Next

        Dim s4 As New Telerik.Reporting.Charting.ChartSeries()
        s4.Name = dsRiesgoInherente.TblRiesgoInherente.Rows(0)("descripcion")
        s4.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        s4.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        s4.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed

        For Each tFila5 In datos.Rows
            s4.AddItem(tFila5("muyAlto"), tFila5("muyAlto"))
        Next

        ' Turning auto-scale off keeps the axis on the range labels added above instead of
        ' generated values.
        Chart1.PlotArea.XAxis.AutoScale = False

        ' Series are added in s1 to s4 order, which sets their stacking order.
        Chart1.Series.Add(s1)

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Label placement is manual, offset 50 on Y and rotated 270 degrees, so long range labels
        ' run vertically.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 50.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270.0F
        Chart1.Series.Add(s2)
        Chart1.Series.Add(s3)
        Chart1.Series.Add(s4)
    End Sub


End Class
