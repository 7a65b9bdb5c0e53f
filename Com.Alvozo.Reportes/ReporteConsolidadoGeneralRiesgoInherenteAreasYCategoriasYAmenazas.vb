' Builds a Telerik report of consolidated inherent-risk values per threat, together with a bar
' chart of the same rows. The Id properties write report parameters, and they also choose which of
' two consolidated queries runs. A zero IdTipoProceso selects the general query, and any other
' value selects the per-process-type query. The report's and the chart's NeedDataSource handlers
' each run that query on their own. Shared functions return localized captions, the company name
' and the license line.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idArea As Integer
    Private _idCategoria As Integer
    Private _idTipoProceso As Integer

    ''' <summary>
    ''' DataSource is cleared after InitializeComponent because Telerik raises NeedDataSource only
    ''' while no data source is set, and the handler below fills the data at render time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        DataSource = Nothing
    End Sub

    Property IdEmpresa() As Integer
        Set(ByVal value As Integer)
            ' The setter writes the IdEmpresa report parameter before the backing field. The other
            ' three Id setters follow the same pattern with their own parameter names.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    Property IdArea() As Integer
        Set(ByVal value As Integer)
            InicializarArea(value)
            _idArea = value
        End Set
        Get
            Return _idArea
        End Get
    End Property

    Property IdCategoria() As Integer
        Set(ByVal value As Integer)
            InicializarCategoria(value)
            _idCategoria = value
        End Set
        Get
            Return _idCategoria
        End Get
    End Property

    Property IdTipoProceso() As Integer
        Set(ByVal value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set

        Get
            Return _idTipoProceso
        End Get
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

    Protected Sub InicializarCategoria(ByVal IdCategoria As Integer)
        Me.ReportParameters("IdCategoria").Value = IdCategoria
    End Sub

    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub

    ''' <summary>
    ''' Only the first row of the loaded company table is read, so an empty result makes that access
    ''' throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsConsultaEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsConsultaEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        Return dsConsultaEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function


    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas(ByVal IdTipoProceso As Integer) As String
        Try
            ' For an Integer, Nothing is 0. Any non-zero process type therefore gets a title built
            ' from that type's name, and 0 gets the general title.
            If IdTipoProceso <> Nothing Then
                Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim dsTipoMacroproceso As Com.Alvozo.LogicaNegocio.DsTipoMacroproceso = configuracion.CargarTipoMacroproceso(IdTipoProceso)
                Dim nombreTipo As String = dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
                ' The resource string is used as a format string, with the process-type name
                ' filled into its placeholder.
                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteAreasYCategoriasYAmenazas, nombreTipo)
            Else
                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs when the report needs data. It uses the same IdTipoProceso test as the title and the
    ''' chart, so the table rows, the title and the bars all describe the same query.
    ''' </summary>
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim cons As Com.Alvozo.LogicaNegocio.IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsConsolidado As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        Dim procesingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' The table is named "Table" to match the DataMember set below. Merge copies the typed
        ' rows and their schema into this plain DataTable.
        Dim dt As New DataTable("Table")
        If (IdTipoProceso <> Nothing) Then
            dsConsolidado = cons.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(Me.IdCategoria, Me.IdArea, Me.IdTipoProceso)
        Else
            dsConsolidado = cons.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(Me.IdCategoria, Me.IdArea)
        End If
        dt.Merge(dsConsolidado.TblEstudioAmenaza)
        procesingReport.DataMember = "Table"
        ' Both values are set on the processing instance passed as sender, not on this definition,
        ' so they hold only for the current render.
        procesingReport.DataSource = dt

    End Sub

    ''' <summary>
    ''' Rebuilds the chart from scratch on every render. Clearing the series and the X axis first
    ''' stops bars and labels from accumulating when the report is processed more than once.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.TopRight
        Chart1.Legend.Visible = False

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' A single bar series holds one item per row. Its default green fill applies to rows whose
        ' colour level matches none of the three tested values.
        Dim seriesBarras As New ChartSeries

        seriesBarras.Name = "Amenazas"
        seriesBarras.Type = ChartSeriesType.Bar
        seriesBarras.Appearance.FillStyle.MainColor = Color.YellowGreen
        seriesBarras.Appearance.FillStyle.SecondColor = Color.Green

        seriesBarras.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left

        seriesBarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
        seriesBarras.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim palabrasText As String
        Dim cons As Com.Alvozo.LogicaNegocio.IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsConsolidado As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        ' The query is repeated here rather than taken from the report's data source, so it needs
        ' the same Id values that were set before rendering.
        If (IdTipoProceso <> Nothing) Then
            dsConsolidado = cons.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(Me.IdCategoria, Me.IdArea, Me.IdTipoProceso)
        Else
            dsConsolidado = cons.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(Me.IdCategoria, Me.IdArea)
        End If


        Dim palabraSeparada As String
        Dim cant As Integer = 0

        ' cant is the index of the item just added to the series. It advances once per row, whatever
        ' its colour level.
        For Each fila As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In dsConsolidado.TblEstudioAmenaza.Rows
            ' Bars and X-axis labels are both added in this one loop, so label n lines up with bar
            ' n by position.
            seriesBarras.AddItem(fila.valorRiesgoInherente)

            If (fila.colorNivel = "rojo") Then
                seriesBarras(cant).Appearance.FillStyle.MainColor = Color.Red
                seriesBarras(cant).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the text colour for the whole series rather than for the item, and
                ' every branch uses the same colour.
                seriesBarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cant += 1
            ElseIf (fila.colorNivel = "amarillo") Then
                seriesBarras(cant).Appearance.FillStyle.MainColor = Color.Yellow
                seriesBarras(cant).Appearance.FillStyle.SecondColor = Color.Gold
                seriesBarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cant += 1
            ElseIf (fila.colorNivel = "verde") Then
                seriesBarras(cant).Appearance.FillStyle.MainColor = Color.LightGreen
                seriesBarras(cant).Appearance.FillStyle.SecondColor = Color.Green
                seriesBarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cant += 1
            Else
                cant += 1
            End If

            palabrasText = ""


            ' The label keeps only words among the first four split tokens that are longer than
            ' four characters, each cut to its first four characters. For example, "Falla de
            ' energía eléctrica" gives " Fall ener eléc", and the result keeps a leading space.
            Dim tiraPalabras2 As String = fila.descripcionAmenaza
            Dim vecPalabra As String() = Split(tiraPalabras2, " ")
            Dim ind As Integer


            ' Consecutive spaces produce empty tokens. These are skipped, but they still use up
            ' one of the four indexes.
            For ind = 0 To vecPalabra.Length - 1 Step 1
                If (vecPalabra(ind) <> "") Then
                    If (ind < 4) Then
                        ' Count on a String counts its characters. Words of four characters or
                        ' fewer are dropped rather than kept whole.
                        If (vecPalabra(ind).Count > 4) Then
                            palabraSeparada = vecPalabra(ind).Remove(4)
                            palabrasText = palabrasText & " " & palabraSeparada
                        End If
                    End If
                End If
            Next

            ' A row whose first four tokens are all short still adds an empty label, which keeps
            ' the labels aligned with the bars.
            Chart1.PlotArea.XAxis.AddItem(palabrasText)

        Next

        ' AutoScale is turned off so the axis shows the labels added manually above instead of
        ' generated ones.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' The labels are rotated to 290 degrees, and Y is fixed at 20 with automatic positioning
        ' disabled, so the rotated text sits below the axis.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after all its items and colours are set.
        Chart1.Series.Add(seriesBarras)

    End Sub

    ''' <summary>
    ''' Reads the "nombreEmpresa" column from the first row of the first table returned by
    ''' DaoEmpresa.LicenciaAdquirida. It appends that value after the fixed prefix and the localized
    ''' license text, separated by a space.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
