' Builds a report of inherent-risk threat counts per organizational area for one company, either
' across all processes or for one process type. Setting IdEmpresa and IdTipoProceso writes the
' matching report parameters and stores the values that both NeedDataSource handlers read. An
' IdTipoProceso of zero selects the general query. The report handler loads the profile rows into
' a DataTable named "Table", binds it and fills the four total text boxes through CalcularTotales.
' The chart handler runs the same query again on its own and builds one bar series per threat
' level, while the shared functions supply localized captions, the title, the company name and the
' license text.
Imports System.ComponentModel
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Data.SqlClient
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReportePerfilRIPorArea
    Inherits Telerik.Reporting.Report

    Dim _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the "IdEmpresa" report parameter before storing the field, so both hold
    ''' the same value. The parameter must exist in the report's definition, or the lookup by name
    ''' fails.
    ''' </summary>
    Public Property IdEmpresa() As Integer

        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Dim _idTipoProceso As Integer

    ''' <summary>
    ''' Zero means no process-type filter: the title and both data queries then use their general
    ''' variants.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property

    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Sub New()
        ' Required for telerik Reporting designer support
        InitializeComponent()

        ' With no DataSource assigned, the report asks for its data through
        ' ReportePerfilRIPorArea_NeedDataSource at processing time, after the properties have been
        ' set.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The function reads only the first row of the company dataset, so an id that loads no rows
    ''' makes the index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim I As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = I.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function NivelMuyAlto() As String
        Return My.Resources.Idioma.MuyAlto
    End Function

    Public Shared Function NivelAlto() As String
        Return My.Resources.Idioma.Alto
    End Function

    Public Shared Function NivelAceptable() As String
        Return My.Resources.Idioma.Aceptable
    End Function

    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' For a nonzero id, the process type's name goes into the {0} placeholder of the per-type
    ''' title. For zero, the fixed general title is returned and no lookup is made.
    ''' </summary>
    Public Shared Function ReportePerfilRIPorArea(ByVal IdTipoProceso As Integer) As String

        Try


            If IdTipoProceso <> 0 Then

                Dim locator As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
                Dim ds As DsTipoMacroproceso = locator.CargarTipoMacroproceso(IdTipoProceso)

                Dim nombreTipo As String = ds.TblTipoMacroproceso(0).NOMBRETIPO

                Return String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRIPorTipoProcesoPorArea, nombreTipo)
            Else
                Return My.Resources.IdiomaConsolidado.ReportePerfilRIGeneralPorArea
            End If


        Catch ex As Exception
            Throw ex

        End Try

    End Function


    ''' <summary>
    ''' The sender is the processing instance of the report, and the data is bound to that instance.
    ''' Binding to the definition would not take effect at that point.
    ''' </summary>
    Private Sub ReportePerfilRIPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim procesingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        Dim tabla As DsRangoPeridaPerfil

        If IdTipoProceso <> 0 Then

            tabla = consolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(IdEmpresa, IdTipoProceso)
        Else
            tabla = consolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(IdEmpresa)
        End If
        ' Merging into the empty table copies both the schema and the rows of
        ' TblRangoPerdidaPerfil. The table's name "Table" is what the DataMember on the next line
        ' refers to.
        dt.Merge(tabla.TblRangoPerdidaPerfil)
        procesingReport.DataMember = "Table"
        procesingReport.DataSource = dt

        ' The totals come from the same rows that are bound to the report, so the footer always
        ' matches the detail lines.
        CalcularTotales(dt)


    End Sub


    ''' <summary>
    ''' This handler issues its own service query instead of reusing the report's table, so the
    ''' chart and the table can differ only if the data changes between the two calls.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right

        Chart1.Legend.Appearance.Position.X = 32.0F
        Chart1.Legend.Appearance.Position.Y = -5.0F
        Chart1.Legend.Visible = True
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        Dim amenazasMuyAltas As ChartSeries = New ChartSeries()
        Dim amenazasAltas As ChartSeries = New ChartSeries()
        Dim amenazasAceptables As ChartSeries = New ChartSeries()

        ' Clearing the series and axis items first keeps a repeated call from adding duplicate
        ' bars and categories.
        Chart1.Series.Clear()

        Chart1.PlotArea.XAxis.Clear()

        amenazasMuyAltas.Name = My.Resources.Idioma.MuyAlto
        amenazasAltas.Name = My.Resources.Idioma.Alto
        amenazasAceptables.Name = My.Resources.Idioma.Aceptable
        amenazasMuyAltas.Type = ChartSeriesType.Bar
        amenazasAltas.Type = ChartSeriesType.Bar
        amenazasAceptables.Type = ChartSeriesType.Bar

        amenazasMuyAltas.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        amenazasMuyAltas.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
        amenazasAltas.Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
        amenazasAltas.Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
        amenazasAceptables.Appearance.FillStyle.MainColor = System.Drawing.Color.Green
        amenazasAceptables.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim tabla As DsRangoPeridaPerfil

        If IdTipoProceso <> 0 Then
            tabla = consolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(IdEmpresa, IdTipoProceso)
        Else
            tabla = consolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(IdEmpresa)
        End If

        ' The index holds the position of the item just added. It stays aligned across the three
        ' series because each row adds exactly one item to each of them. For example, the third
        ' row colours the items at index 2.
        Dim index As Integer = 0
        For Each registro As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In tabla.TblRangoPerdidaPerfil.Rows
            ' Each row adds one X-axis category, labelled with the Id caption followed by idArea.
            ' The categories follow the row order, so each label lines up with its three bars.
            Chart1.PlotArea.XAxis.AddItem(My.Resources.Idioma.Id & " " & registro.idArea)
            amenazasMuyAltas.AddItem(registro.totalAmenazasMuyAlto)
            amenazasMuyAltas.Items(index).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
            amenazasMuyAltas.Items(index).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
            amenazasAltas.AddItem(registro.totalAmenazasAlto)
            amenazasAltas.Items(index).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
            amenazasAltas.Items(index).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
            amenazasAceptables.AddItem(registro.totalAmenazasAceptable)
            amenazasAceptables.Items(index).Appearance.FillStyle.MainColor = System.Drawing.Color.Green
            ' The per-item colours override the series-level fill set above. Here the second
            ' colour of the acceptable bars is DarkGreen rather than Green.
            amenazasAceptables.Items(index).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkGreen

            index += 1
        Next

        ' With autoscale off, the axis uses the categories added in the loop instead of generating
        ' its own numeric ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False


        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.[True]
        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Text = My.Resources.Idioma.CantidadDeAmenazas
        Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Visible = True
        Chart1.PlotArea.YAxis.AxisLabel.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        ' A 270° rotation makes the Y-axis caption run vertically, reading upward along the left
        ' edge.
        Chart1.PlotArea.YAxis.AxisLabel.Appearance.RotationAngle = 270

        ' The order in which the series are added sets the bar and legend order: very high, then
        ' high, then acceptable.
        Chart1.Series.Add(amenazasMuyAltas)
        Chart1.Series.Add(amenazasAltas)
        Chart1.Series.Add(amenazasAceptables)

    End Sub

    ''' <summary>
    ''' The method sums four columns over every row, reading each by name and converting it
    ''' implicitly to Integer. An empty table leaves all four totals at zero. For example, rows with
    ''' totalAmenazas 5 and 3 give 8.
    ''' </summary>
    Private Sub CalcularTotales(ByVal datosPerfil As DataTable)

        Dim sumaAmenazas As Integer = 0
        Dim totalAmenazasMuyAltas As Integer = 0
        Dim totalAmenazasAltas As Integer = 0
        Dim totalAmenazasAceptables As Integer = 0

        For Each fila As DataRow In datosPerfil.Rows
            sumaAmenazas += fila("totalAmenazas")
            totalAmenazasMuyAltas += fila("totalAmenazasMuyAlto")
            totalAmenazasAltas += fila("totalAmenazasAlto")
            totalAmenazasAceptables += fila("totalAmenazasAceptable")
        Next

        Me.txtTotalAmenazas.Value = sumaAmenazas
        Me.txtTotalAmenazasNivelMuyAlto.Value = totalAmenazasMuyAltas
        Me.txtTotalAmenazasNivelAlto.Value = totalAmenazasAltas
        Me.txtTotalAmenazasNivelAceptable.Value = totalAmenazasAceptables

    End Sub

    ''' <summary>
    ''' The license text is read through DaoEmpresa directly, taking nombreEmpresa from the first
    ''' row of the first table. It is appended after a fixed prefix and the Licencia caption. If no
    ''' rows are returned, the index throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim ldaoEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function


End Class
