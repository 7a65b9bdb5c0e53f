' Builds a Telerik report of inherent-risk threat counts per risk category for one company, either
' for all processes or for a single process type. Setting IdEmpresa and IdTipoProceso writes each
' value into a report parameter and keeps it in a field. The two NeedDataSource handlers read
' those fields, so both ids must be set before the report is processed; a process type of 0
' selects the general query and the general title. The report handler loads the category rows into
' a table and fills the total text boxes, while the chart handler runs the same query again and
' draws four stacked bar series. The shared functions return localized label text, or text looked
' up by company or process-type id.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReportePerfilRIPorCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' With DataSource cleared, the report has no data of its own, so Telerik raises NeedDataSource
    ''' at processing time and the handler below supplies the rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Report Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing
    End Sub
    ' Variables Miembro
    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the report parameter before the field. Reading the property back returns
    ''' the field, not the parameter.
    ''' </summary>
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Private _idTipoProceso As Integer
    ''' <summary>
    ''' A value of 0 means no process-type filter, both for the data queries and for the title built
    ''' by ReportePerfilRIPorCategoria.
    ''' </summary>
    Public Property IdTipoProceso As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property
    ''' <summary>
    ''' Requires a report parameter named IdTipoProceso to be defined on the report; the indexer
    ''' lookup depends on that exact name.
    ''' </summary>
    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Takes the name from the first row of the company table, so an id that matches no company
    ''' fails with an index error instead of returning empty text.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim empresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = empresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function
    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
    ''' <summary>
    ''' The four risk-level labels are chosen by row position, not by a key. MuyAlto is row 0, Grave
    ''' row 1, Alto row 2 and Aceptable row 3, so the service must return the levels in that order
    ''' and with at least four rows. Each call runs its own service query.
    ''' </summary>
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = configuracionElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return dsRiesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion")
    End Function
    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = configuracionElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return dsRiesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion")
    End Function
    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = configuracionElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return dsRiesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion")
    End Function
    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = configuracionElementoSGR.ConsultarRiesgoInherente(idEmpresa)

        Return dsRiesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion")
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    ''' <summary>
    ''' The title comes from a resource template. For a non-zero id, the type name from the first
    ''' macroprocess row fills the template's placeholder, so a type named "Operativo" is inserted
    ''' into the per-type title. For 0, the fixed general title is returned and no lookup is done.
    ''' </summary>
    Public Shared Function ReportePerfilRIPorCategoria(ByVal IdTipoProceso As Integer) As String
        Try
            Dim titulo As String

            If IdTipoProceso <> 0 Then
                Dim empresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim tipo As String
                Dim dsTipoObject As DsTipoMacroproceso = empresa.CargarTipoMacroproceso(IdTipoProceso)
                tipo = dsTipoObject.TblTipoMacroproceso(0).NOMBRETIPO
                titulo = String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRIPorTipoProcesoPorCategoria, tipo)
            Else
                titulo = My.Resources.IdiomaConsolidado.ReportePerfilRIGeneralPorCategoria
            End If
            Return titulo
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The sender is the processing instance of the report, not the definition, so the data source
    ''' is assigned to that instance.
    ''' </summary>
    Private Sub ReportePerfilRIPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsRangoPerdidaPerfil As DsRangoPeridaPerfil
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As System.Data.DataTable

        ' The table is named "Table" so that its name matches the DataMember set below.
        dt = New System.Data.DataTable("Table")

        If Me.IdTipoProceso <> 0 Then
            dsRangoPerdidaPerfil = consolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(Me.IdEmpresa, Me.IdTipoProceso)
        Else
            'Obtener rangos
            dsRangoPerdidaPerfil = consolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(Me.IdEmpresa)
        End If

        ' Merging into the empty table copies both the schema and the rows of the service result
        ' into dt.
        dt.Merge(dsRangoPerdidaPerfil.TblRangoPerdidaPerfil)
        'Asignar origen de datos
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        ' The totals are computed from the same table that is bound to the report, so the footer
        ' sums always match the detail rows.
        CalcularTotales(dt)

    End Sub

    ''' <summary>
    ''' This handler does not share data with the report handler. It repeats the same service query,
    ''' chosen by the same IdTipoProceso test.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim serie1 As New Telerik.Reporting.Charting.ChartSeries
        Dim serie2 As New Telerik.Reporting.Charting.ChartSeries
        Dim serie3 As New Telerik.Reporting.Charting.ChartSeries
        Dim serie4 As New Telerik.Reporting.Charting.ChartSeries
        Dim AxisName As String

        ' Clearing the series and axis items first keeps a repeated data request from adding a
        ' second set of bars and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        'Leyenda
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Styles.AlignedPositions.TopRight
        Me.Chart1.Legend.Visible = False

        'Forma
        Me.Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        serie1.Name = My.Resources.Idioma.MuyAlto
        serie1.Type = ChartSeriesType.StackedBar
        serie1.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        serie1.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed

        serie2.Name = "Grave"
        serie2.Type = ChartSeriesType.StackedBar
        serie2.Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
        serie2.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange

        serie3.Name = My.Resources.Idioma.Alto
        serie3.Type = ChartSeriesType.StackedBar
        serie3.Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
        serie3.Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow

        serie4.Name = My.Resources.Idioma.Aceptable
        serie4.Type = ChartSeriesType.StackedBar
        serie4.Appearance.FillStyle.MainColor = System.Drawing.Color.Green
        serie4.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

        Dim consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsRangoPerdidaPerfil As DsRangoPeridaPerfil
        If Me.IdTipoProceso <> 0 Then
            'Obtener dsRangoPerdidaPerfil
            dsRangoPerdidaPerfil = consolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(Me.IdEmpresa, Me.IdTipoProceso)
        Else

            'Obtener rangos
            dsRangoPerdidaPerfil = consolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(Me.IdEmpresa)
        End If

        Dim splitcad As String
        Dim i As Integer = 0
        ' Each row adds one x-axis item plus one item to each of the four series. The counter i
        ' indexes the item just added, so that item can be colored.
        For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfil.TblRangoPerdidaPerfil.Rows

            AxisName = ""
            ' The axis label is an abbreviation of the category description. The description is
            ' split on single spaces, so consecutive spaces produce empty words, which are
            ' skipped. Only the first four words (j 0 to 3) are considered, and of those, only
            ' words longer than four characters are kept, cut to their first four characters. For
            ' example, "Fallas en sistemas informaticos" gives " Fall sist info". A description
            ' with no qualifying word gives an empty label.
            Dim words() As String = Split(perfil.descripcionCategoria, " ")
            For j As Integer = 0 To words.Length - 1

                If words(j) <> "" Then
                    If (j < 4) Then
                        ' Enumerable.Count over a string counts its characters, so this is the
                        ' word length.
                        If (Linq.Enumerable.Count(words(j)) > 4) Then
                            splitcad = words(j).Remove(4)
                            AxisName += " " + splitcad
                        End If
                    End If
                End If
            Next

            Me.Chart1.PlotArea.XAxis.AddItem(AxisName)

            ' Each bar item gets its colors set again, repeating the series colors. For serie4 the
            ' item second color is DarkGreen, while the series itself uses Green.
            serie1.AddItem(perfil.totalAmenazasMuyAlto)
            serie1.Items(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
            serie1.Items(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
            serie2.AddItem(perfil.totalAmenazasGrave)
            serie2.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
            serie2.Items(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkOrange
            serie3.AddItem(perfil.totalAmenazasAlto)
            serie3.Items(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
            serie3.Items(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
            serie4.AddItem(perfil.totalAmenazasAceptable)
            serie4.Items(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Green
            serie4.Items(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkGreen
            i += 1
        Next

        ' Auto-scaling is turned off so that the axis shows only the items added above. The labels
        ' are placed manually with a Y offset of 20 and rotated by 290 degrees to fit the
        ' abbreviations.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series are stacked in the order they are added: MuyAlto, Grave, Alto, Aceptable.
        Me.Chart1.Series.Add(serie1)
        Me.Chart1.Series.Add(serie2)
        Me.Chart1.Series.Add(serie3)
        Me.Chart1.Series.Add(serie4)

    End Sub
    ''' <summary>
    ''' Sums five count columns over all rows and writes the sums into the footer text boxes. Each
    ''' cell is an Object that is converted to Integer when added, so a DBNull cell raises a
    ''' conversion error. An empty table leaves every total at 0. For example, two rows with
    ''' totalAmenazas of 3 and 5 give 8.
    ''' </summary>
    Private Sub CalcularTotales(ByVal datosPerfil As System.Data.DataTable)
        Dim totalAmenazas As Integer = 0
        Dim totalMuyAlto As Integer = 0
        Dim totalGrave As Integer = 0
        Dim totalAlto As Integer = 0
        Dim totalAceptable As Integer = 0

        For Each row As System.Data.DataRow In datosPerfil.Rows
            totalAmenazas += row.Item("totalAmenazas")
            totalMuyAlto += row.Item("totalAmenazasMuyAlto")
            totalAlto += row.Item("totalAmenazasAlto")
            totalAceptable += row.Item("totalAmenazasAceptable")
            totalGrave += row.Item("totalAmenazasGrave")
        Next

        Me.txtTotalAmenazas.Value = totalAmenazas
        Me.txtTotalAmenazasNivelMuyAlto.Value = totalMuyAlto
        Me.txtTotalAmenazasNivelAlto.Value = totalAlto
        Me.txtTotalAmenazasNivelAceptable.Value = totalAceptable
        Me.txtTotalAmenazasGrave.Value = totalGrave
    End Sub
    ''' <summary>
    ''' The company name is read from the first row of the first table returned for the license
    ''' query, and it is appended after a fixed prefix and the localized license word. If the query
    ''' returns no rows, an index error is raised.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim empresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim licenciaAdquirida As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim datosLicencia As DataSet = licenciaAdquirida.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datosLicencia.Tables(0).Rows.Item(0).Item("nombreEmpresa")

    End Function
End Class
