' Feeds a Telerik report that profiles inherent risk for one organisational area within a study.
' The IdEstudio and IdEmpresa setters copy their values into report parameters, while IdArea is
' only stored. The report's NeedDataSource handler binds the area rows and fills four per-level
' totals, and the chart's handler draws one coloured bar per risk level. Both handlers read
' IdEstudio, IdArea and IdEmpresa, so these must be set before the report is processed. The shared
' functions supply localised captions and company, study and licence names, presumably for report
' expressions.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Labels
Imports Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Partial Public Class ReportePerfileriesgoInherentePorAreaNivel2
    Inherits Telerik.Reporting.Report

    Private _idEstudio As Integer
    Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so the parameter and the
            ' property hold the same value once the setter returns.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _idEmpresa As Integer
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idArea As Integer
    ''' <summary>
    ''' Unlike the other two ids, this value is never copied into a report parameter. Only the two
    ''' NeedDataSource handlers read it.
    ''' </summary>
    Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company through the service locator and returns the name from the first row. An id
    ''' with no matching row makes the Rows(0) access throw instead of returning an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa),
                      IConfiguracionEmpresa)

        Dim empresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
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
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(IdEstudio As Integer) As String
        Dim servicio As ISistemaGestionRiesgosEtapaUno =
               CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno),
                     ISistemaGestionRiesgosEtapaUno)

        Dim estudio As DsEstudio = servicio.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilRiesgosInherentePorAreaNivel2() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorAreaNivel2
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

    ''' <summary>
    ''' Each of these four functions calls the service again and picks one row of TblRiesgoInherente
    ''' by fixed position. Here row 0 gives the "very high" caption, Grave uses row 1, Alto row 2
    ''' and Aceptable row 3. The chart and the totals rely on this same ordering.
    ''' </summary>
    Public Shared Function MuyAlto(idEmpresa As Integer) As String

        Dim servicio As IConfiguracionElementoSGR =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR),
                      IConfiguracionElementoSGR)
        Dim monedas As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)
        Return monedas.TblRiesgoInherente.Rows(0).Item("descripcion")
    End Function

    Public Shared Function Alto(idEmpresa As Integer) As String

        Dim servicio As IConfiguracionElementoSGR =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR),
                      IConfiguracionElementoSGR)
        Dim monedas As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)
        Return monedas.TblRiesgoInherente.Rows(2).Item("descripcion")
    End Function

    Public Shared Function Aceptable(idEmpresa As Integer) As String

        Dim servicio As IConfiguracionElementoSGR =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR),
                      IConfiguracionElementoSGR)
        Dim monedas As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)
        Return monedas.TblRiesgoInherente.Rows(3).Item("descripcion")
    End Function

    Public Shared Function Grave(idEmpresa As Integer) As String

        Dim servicio As IConfiguracionElementoSGR =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR),
                      IConfiguracionElementoSGR)
        Dim monedas As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(idEmpresa)
        Return monedas.TblRiesgoInherente.Rows(1).Item("descripcion")
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' Rebuilds the bar chart from the per-level risk totals of the current study and area. Each
    ''' row's idNivel chooses both the bar colours and the label row from the company's
    ''' inherent-risk table.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition =
            Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft

        Chart1.Legend.Visible = False

        Dim itemsRiesgos As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing series and axis items first means a repeated NeedDataSource starts from an
        ' empty chart rather than stacking bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        itemsRiesgos.Name = "Riesgos"
        itemsRiesgos.Type = ChartSeriesType.Bar
        itemsRiesgos.Appearance.LabelAppearance.LabelLocation = ItemLabelLocation.Auto

        Dim servicio As IConfiguracionElementoSGR
        Dim i As Integer

        Dim servidor As ISistemaGestionRiesgosEtapaDos =
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos),
                 ISistemaGestionRiesgosEtapaDos)
        ' This is the same query the report-level handler uses for its totals, so the bars and the
        ' text boxes show the same numbers.
        Dim estudio As DsEstudioAmenazaArea =
            servidor.ConsultarNivelRiesgoInherentePorArea(Me.IdEstudio, Me.IdArea)

        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Dim monedas As DsRiesgoInherente = servicio.ConsultarRiesgoInherente(Me.IdEmpresa)

        ' i is the row's position. It reads the row through Item(i) and also addresses the bar
        ' just added by AddItem for that row.
        i = 0
        For Each row As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In estudio.TblEstudioAmenazaArea.Rows

            ' The level-to-row mapping is 1→0, 2→2, 3→3, 4→1, matching MuyAlto, Alto, Aceptable
            ' and Grave above. For example, a row with idNivel 4 and nivelRiesgo 7 adds a bar of 7
            ' labelled from row 1, shaded orange to dark orange. A row whose idNivel is outside
            ' 1–4 adds no bar and no label.
            Select Case (estudio.TblEstudioAmenazaArea.Item(i).idNivel)

                Case 1

                    itemsRiesgos.AddItem(estudio.TblEstudioAmenazaArea.Item(i).nivelRiesgo)
                    Me.Chart1.PlotArea.XAxis.AddItem(monedas.TblRiesgoInherente.Rows(0).Item("descripcion"))
                    itemsRiesgos.Items(i).Appearance.FillStyle.MainColor = Color.Red
                    itemsRiesgos.Items(i).Appearance.FillStyle.SecondColor = Color.DarkRed

                Case 2

                    itemsRiesgos.AddItem(estudio.TblEstudioAmenazaArea.Item(i).nivelRiesgo)
                    Me.Chart1.PlotArea.XAxis.AddItem(monedas.TblRiesgoInherente.Rows(2).Item("descripcion"))
                    itemsRiesgos.Items(i).Appearance.FillStyle.MainColor = Color.LightYellow
                    itemsRiesgos.Items(i).Appearance.FillStyle.SecondColor = Color.Yellow

                Case 3

                    itemsRiesgos.AddItem(estudio.TblEstudioAmenazaArea.Item(i).nivelRiesgo)
                    Me.Chart1.PlotArea.XAxis.AddItem(monedas.TblRiesgoInherente.Rows(3).Item("descripcion"))
                    itemsRiesgos.Items(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    itemsRiesgos.Items(i).Appearance.FillStyle.SecondColor = Color.Green

                Case 4

                    itemsRiesgos.AddItem(estudio.TblEstudioAmenazaArea.Item(i).nivelRiesgo)
                    Me.Chart1.PlotArea.XAxis.AddItem(monedas.TblRiesgoInherente.Rows(1).Item("descripcion"))
                    itemsRiesgos.Items(i).Appearance.FillStyle.MainColor = Color.Orange
                    itemsRiesgos.Items(i).Appearance.FillStyle.SecondColor = Color.DarkOrange

            End Select

            i += 1
        Next


        ' With AutoScale off, the X axis shows the labels added in the loop, one per bar in the
        ' same order, instead of generating its own.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        ' A 290° rotation together with the fixed Y offset of 20 slants the level descriptions so
        ' that long captions stay clear of each other under the bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is attached only after all its items and colours are set.
        Me.Chart1.Series.Add(itemsRiesgos)

    End Sub

    ''' <summary>
    ''' Binds the report body to the area's study data and fills the four per-level totals shown
    ''' beside the chart.
    ''' </summary>
    Private Sub ReportePerfileriesgoInherentePorAreaNivel2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim servidor As ISistemaGestionRiesgosEtapaDos =
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos),
                 ISistemaGestionRiesgosEtapaDos)

        Dim estudio As DsEstudioAmenazaArea =
            servidor.ConsultarDatosArea(Me.IdEstudio, Me.IdArea)

        ' The sender is the processing instance of the report, so the data source is set on the
        ' copy being rendered rather than on this definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merge copies the typed table's schema and rows into a plain table named "Table".
        ' DataMember must match that name for the binding to find it.
        Dim tabla As New System.Data.DataTable("Table")
        tabla.Merge(estudio.TblEstudioAmenazaArea)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla

        Dim riesgos As DsEstudioAmenazaArea =
            servidor.ConsultarNivelRiesgoInherentePorArea(Me.IdEstudio, Me.IdArea)

        ' Each total starts at "0", so a level with no row in the result still shows zero instead
        ' of an earlier or empty value.
        txtValorAceptable.Value = "0"
        txtValorAlto.Value = "0"
        txtValorMuyAlto.Value = "0"
        txtValorGrave.Value = "0"

        Dim i As Integer = 0
        For Each row As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In riesgos.TblEstudioAmenazaArea.Rows

            ' The idNivel values map to the same levels as in the chart. If two rows share a
            ' level, the later row overwrites the earlier total.
            Select Case (riesgos.TblEstudioAmenazaArea.Item(i).idNivel)

                Case 1
                    txtValorMuyAlto.Value = riesgos.TblEstudioAmenazaArea.Item(i).nivelRiesgo

                Case 2
                    txtValorAlto.Value = riesgos.TblEstudioAmenazaArea.Item(i).nivelRiesgo

                Case 3
                    txtValorAceptable.Value = riesgos.TblEstudioAmenazaArea.Item(i).nivelRiesgo

                Case 4
                    txtValorGrave.Value = riesgos.TblEstudioAmenazaArea.Item(i).nivelRiesgo

            End Select

            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Builds the licence footer from the company name in the first row of the first table that
    ''' DaoEmpresa returns. For example, a company "X" yields "ControlRisk®, " + the localised
    ''' Licencia text + " X". The + operators join strings, and &amp; converts the cell value to
    ''' text.
    ''' </summary>
    Public Shared Function Licencia(IdEmpresa As Integer) As String

        Dim servicio As IConfiguracionEmpresa =
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa),
                      IConfiguracionEmpresa)


        Dim dao As New DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function


End Class
