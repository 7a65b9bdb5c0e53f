' Builds a Telerik report of inherent-risk threat totals per area for one company, optionally
' narrowed to one process type. Callers set IdEmpresa and IdTipoProceso, which are copied into the
' report parameters and then read by the two NeedDataSource handlers. Both handlers call the same
' consolidated-risk service separately: one binds the detail table and fills the grand-total
' boxes, the other builds a four-series bar chart. Shared functions supply localized captions,
' titles and risk-level names for expressions in the report layout.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class ReportePerfilRIPorAreaR
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' With DataSource left empty, Telerik raises NeedDataSource at render time, so the data is
        ' loaded in ReportePerfilRIPorAreaR_NeedDataSource only after the properties have been
        ' set.
        Me.DataSource = Nothing
    End Sub

#Region "Atributos Protegidos"
    ''' <summary>
    ''' Zero means no process type is chosen; the handlers treat any nonzero value as True and
    ''' switch to the per-process-type query.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idTipoProceso As Integer


#End Region

#Region "Area de Propiedades"

    Public Property IdEmpresa() As Integer

        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Public Property IdTipoProceso() As Integer

        Get
            Return _idTipoProceso
        End Get

        Set(ByVal value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set

    End Property

#End Region

#Region "Inicialización"
    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso

    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    ''' <summary>
    ''' There is no As clause, so the result is typed Object; the name comes from the first row of
    ''' tblEmpresa for that company.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa

    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function


    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function


    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    ''' <summary>
    ''' The four level-name functions each make a fresh service call and depend on row order: row 0
    ''' is Muy Alto, 1 Grave, 2 Alto and 3 Aceptable. Fewer than four rows makes the higher indexes
    ''' fail.
    ''' </summary>
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim servicioConsultarRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = servicioConsultarRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)
        Return dsRiesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion")
    End Function

    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim servicioConsultarRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = servicioConsultarRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)
        Return dsRiesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion")
    End Function

    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim servicioConsultarRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = servicioConsultarRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)
        Return dsRiesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion")
    End Function

    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim servicioConsultarRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgoInherente As DsRiesgoInherente = servicioConsultarRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)
        Return dsRiesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion")
    End Function

    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' Picks the report title. A nonzero id, such as 7, looks up that type's name in the first row
    ''' of TblTipoMacroproceso and formats it into the per-type template, returning at once. Zero
    ''' gives the general per-area title.
    ''' </summary>
    Public Shared Function ReportePerfilRIPorCategoria(ByVal IdTipoProceso As Integer) As String
        Dim resultado As String

        Try
            If (IdTipoProceso) Then

                Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

                Dim dsProceso As DsTipoMacroproceso = servicioEmpresa.CargarTipoMacroproceso(IdTipoProceso)
                Dim nombreTipoProceso As String = dsProceso.TblTipoMacroproceso(0).NOMBRETIPO

                resultado = String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRIPorTipoProcesoPorArea, (nombreTipoProceso))
                Return resultado

            Else
                resultado = My.Resources.IdiomaConsolidado.ReportePerfilRIGeneralPorArea
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return resultado

    End Function

    ''' <summary>
    ''' Rebuilds the chart on each render: clears old series and axis items, then adds one x-axis
    ''' label and one bar per series for each area row, with index i keeping axis labels and bars
    ''' aligned.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Dim seriesMuyAlto As New Telerik.Reporting.Charting.ChartSeries
        Dim seriesGrave As New Telerik.Reporting.Charting.ChartSeries
        Dim seriesAlto As New Telerik.Reporting.Charting.ChartSeries
        Dim seriesAceptable As New Telerik.Reporting.Charting.ChartSeries

        Dim nombreValor As String
        seriesMuyAlto.Name = My.Resources.Idioma.MuyAlto
        seriesMuyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        seriesMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        seriesGrave.Name = "Grave"
        seriesGrave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesGrave.Appearance.FillStyle.MainColor = Color.Orange
        seriesGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        seriesAlto.Name = My.Resources.Idioma.Alto
        seriesAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesAlto.Appearance.FillStyle.MainColor = Color.Yellow
        seriesAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        seriesAceptable.Name = My.Resources.Idioma.Aceptable
        seriesAceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesAceptable.Appearance.FillStyle.MainColor = Color.Green
        seriesAceptable.Appearance.FillStyle.SecondColor = Color.Green


        ' The query mirrors the one in the report's NeedDataSource, so the chart and the table
        ' show the same rows.
        Dim servicioCRI As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsTotales As DsRangoPeridaPerfil

        If (Me.IdTipoProceso) Then
            dsTotales = servicioCRI.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(Me.IdEmpresa, Me.IdTipoProceso)

        Else
            dsTotales = servicioCRI.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(Me.IdEmpresa)
        End If

        Dim nombreCompleto As String, letraNombre As String
        Dim i As Integer = 0
        Dim k As Integer


        ' Labels are abbreviated from the area name. Only the first four space-separated positions
        ' are considered, empty positions still count, and only words longer than four characters
        ' are kept, cut to four. For example, "Gerencia de Tecnologia Informatica Central" gives "
        ' Gere Tecn Info". A name made only of short words gives an empty label.
        For Each r As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsTotales.TblRangoPerdidaPerfil.Rows()
            nombreValor = ""

            nombreCompleto = r.nombreArea
            Dim palabras() As String
            palabras = Split(nombreCompleto, " ")
            For k = 0 To palabras.Length - 1

                If palabras(k) = "" Then
                ElseIf k < 4 Then
                    If palabras(k).Count > 4 Then
                        letraNombre = palabras(k).Remove(4)
                        nombreValor = nombreValor & " " & letraNombre
                    End If
                End If
            Next

            Me.Chart1.PlotArea.XAxis.AddItem(nombreValor)

            ' Item colours are set on each bar by index i, which matches the position AddItem just
            ' used, since every series gets exactly one item per row.
            seriesMuyAlto.AddItem(r.totalAmenazasMuyAlto)
            seriesMuyAlto.Items(i).Appearance.FillStyle.MainColor = Color.Red
            seriesMuyAlto.Items(i).Appearance.FillStyle.SecondColor = Color.DarkRed


            seriesGrave.AddItem(r.totalAmenazasGrave)
            seriesGrave(i).Appearance.FillStyle.MainColor = Color.Orange
            seriesGrave(i).Appearance.FillStyle.SecondColor = Color.DarkOrange


            seriesAlto.AddItem(r.totalAmenazasAlto)
            seriesAlto.Items(i).Appearance.FillStyle.MainColor = Color.Yellow
            seriesAlto.Items(i).Appearance.FillStyle.SecondColor = Color.Yellow


            seriesAceptable.AddItem(r.totalAmenazasAceptable)
            seriesAceptable.Items(i).Appearance.FillStyle.MainColor = Color.Green
            seriesAceptable.Items(i).Appearance.FillStyle.SecondColor = Color.DarkGreen

            i = i + 1

        Next


        ' Turning AutoScale off keeps the axis labels that were added by hand instead of generated
        ' ones. The labels are then fixed at a 290-degree slant and a Y offset of 20 so long
        ' abbreviations fit below the bars.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' The order in which series are added is the order of the bars and legend entries: Muy
        ' Alto, Grave, Alto, Aceptable.
        Me.Chart1.Series.Add(seriesMuyAlto)
        Me.Chart1.Series.Add(seriesGrave)
        Me.Chart1.Series.Add(seriesAlto)
        Me.Chart1.Series.Add(seriesAceptable)


    End Sub

    ''' <summary>
    ''' Sender is the processing instance being rendered, so the data is bound to it and not to this
    ''' definition object.
    ''' </summary>
    Private Sub ReportePerfilRIPorAreaR_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim report As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataTablePerfil As DataTable = New DataTable("Table")

        Dim dsPerfil As DsRangoPeridaPerfil
        If (Me.IdTipoProceso) Then
            dsPerfil = servicio.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(Me.IdEmpresa, Me.IdTipoProceso)
        Else
            dsPerfil = servicio.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(Me.IdEmpresa)
        End If

        ' Merging into an empty table copies both schema and rows. The table's name "Table" must
        ' match the DataMember set below.
        dataTablePerfil.Merge(dsPerfil.TblRangoPerdidaPerfil)

        report.DataMember = "Table"
        report.DataSource = dataTablePerfil

        ' The totals are computed from the same bound table, so the footer text boxes always agree
        ' with the rows shown.
        CalcularTotales(dataTablePerfil)


    End Sub

    ''' <summary>
    ''' Sums each count column over all rows and writes the sums to the footer text boxes. For
    ''' example, rows with totalAmenazas 3 and 5 give 8. An empty table leaves every total at 0. The
    ''' columns are read by name, so they must exist in TblRangoPerdidaPerfil.
    ''' </summary>
    Private Sub CalcularTotales(ByVal datosPerfil As DataTable)
        Dim totalAmenazas As Integer = 0
        Dim totalMuyAlto, totalAlto, totalGrave, totalAceptable As Integer

        totalMuyAlto = 0
        totalAlto = 0
        totalGrave = 0
        totalAceptable = 0

        For Each fila As DataRow In datosPerfil.Rows()
            ' Each cell is an Object, so each addition is late-bound and converted to Integer.
            totalAmenazas += fila("totalAmenazas")
            totalMuyAlto += fila("totalAmenazasMuyAlto")
            totalAlto += fila("totalAmenazasAlto")
            totalAceptable += fila("totalAmenazasAceptable")
            totalGrave += fila("totalAmenazasGrave")
        Next

        txtTotalAmenazas.Value = totalAmenazas
        txtTotalAmenazasMuyAlto.Value = totalMuyAlto
        txtTotalAmenazasGrave.Value = totalGrave
        txtTotalAmenazasNivelAlto.Value = totalAlto
        txtTotalAmenazasNivelAceptable.Value = totalAceptable

    End Sub

    ''' <summary>
    ''' Reads the licensed company's name from the first row of the first table the DAO returns. It
    ''' is appended after a fixed product prefix, the localized licence word and a space.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim empresa As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & empresa.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region

End Class
