' Builds a grouped bar chart of threat counts by residual risk level for each process of a
' company, and fills it when the chart asks for its data. The caller sets IdEmpresa, and
' optionally IdTipoMacroproceso, before the report renders, and the NeedDataSource handler reads
' both. The handler names four colored series from the inherent-risk catalog and queries the
' per-process counts. For each process row it adds one shortened axis label and one value to every
' series, then attaches the series to the chart. Two shared functions return caption text from the
' project resources.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteGraficaPerfilRiesgoRRProceso
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    ''' <summary>
    ''' Company whose risk catalog and per-process counts feed the chart. It is read only inside
    ''' Chart1_NeedDataSource, so it must be set before rendering.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Zero means no filter, and the handler then queries every process of the company. Any other
    ''' value limits the query to that macroprocess type.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

    ''' <summary>
    ''' Caption text comes from the Idioma resources rather than being fixed in code.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Series and axis items are cleared first so a repeated data request rebuilds the chart
        ' instead of adding a second set of bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ' The legend is hidden, so the position and marker shape set around it only take effect if
        ' it is made visible again.
        Chart1.Legend.Visible = False
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        '***************************Obtener Perfil****************************
        Dim etiqueta As String

        Dim conf As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsRiesgo As DsRiesgoInherente
        ' Inherent-risk catalog for the company. Only its descripcion column is used, to name the
        ' series.
        dsRiesgo = conf.ConsultarRiesgoInherente(Me.IdEmpresa)

        Dim serieMuyAlto As Telerik.Reporting.Charting.ChartSeries
        Dim serieGrave As Telerik.Reporting.Charting.ChartSeries
        Dim serieAlto As Telerik.Reporting.Charting.ChartSeries
        Dim serieAceptable As Telerik.Reporting.Charting.ChartSeries

        serieMuyAlto = New Telerik.Reporting.Charting.ChartSeries()
        serieGrave = New Telerik.Reporting.Charting.ChartSeries()
        serieAlto = New Telerik.Reporting.Charting.ChartSeries()
        serieAceptable = New Telerik.Reporting.Charting.ChartSeries()

        ' Names are taken by position from rows 0 to 3 and go to the red, orange, yellow and green
        ' series in that order. The catalog needs at least four rows, or the indexing throws.
        serieMuyAlto.Name = dsRiesgo.TblRiesgoInherente(0).Item("descripcion")
        serieMuyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        serieGrave.Name = dsRiesgo.TblRiesgoInherente(1).Item("descripcion")
        serieGrave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieGrave.Appearance.FillStyle.MainColor = Color.Orange
        serieGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        serieAlto.Name = dsRiesgo.TblRiesgoInherente(2).Item("descripcion")
        serieAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAlto.Appearance.FillStyle.MainColor = Color.Yellow
        serieAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        serieAceptable.Name = dsRiesgo.TblRiesgoInherente(3).Item("descripcion")
        serieAceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAceptable.Appearance.FillStyle.MainColor = Color.Green
        serieAceptable.Appearance.FillStyle.SecondColor = Color.Green

        'Obtener las amenazas por nivel de riesgo residual de cada proceso

        Dim consolidadoRiesgoRResidual As IConsolidadoRiesgoResidual
        consolidadoRiesgoRResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As DsRangoPeridaPerfil
        If Me.IdTipoMacroproceso <> 0 Then
            ds = consolidadoRiesgoRResidual.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            ds = consolidadoRiesgoRResidual.ConsultarAmenazasPorNivelRRProceso(Me.IdEmpresa)
        End If

        ' Counts rows; a null count adds a zero item, so every series holds one item per row.
        Dim serieBarra As Integer = 0  'BARRA PARA CADA ETIQUETA

        For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In ds.TblRangoPerdidaPerfil.Rows

            etiqueta = ""

            'obtiene el nombre del estudio indicado
            Dim auxiliarEtiqueta As String = row.nombreEstudio
            'CREA la etiqueta de la grafica
            Dim auxEtiqueta As String
            Dim auxiliarNombreEstudio As String()
            ' The label is built from the process name split on single spaces. Only the first four
            ' pieces are checked, and empty pieces from doubled spaces still use up a position. Of
            ' those, only words longer than four characters are kept, cut to their first four. For
            ' example "Gestion de Compras Internas" gives " Gest Comp Inte": "de" is dropped and
            ' the label starts with a space.
            auxiliarNombreEstudio = Split(auxiliarEtiqueta, " ")

            For j As Integer = 0 To auxiliarNombreEstudio.Length - 1
                If auxiliarNombreEstudio(j) <> "" Then
                    'MUESTRA SOLO 4 LETRAS
                    If j < 4 Then
                        If auxiliarNombreEstudio(j).Count > 4 Then
                            auxEtiqueta = auxiliarNombreEstudio(j).Remove(4)
                            etiqueta = etiqueta + " " + auxEtiqueta
                        End If
                    End If
                End If
            Next

            ' One axis item is added per row, in row order, so the Nth label lines up with the Nth
            ' item of every series.
            Chart1.PlotArea.XAxis.AddItem(etiqueta) 'Agregar la etiqueta a la grafica


            If row.IstotalAmenazasMuyAltoNull() = False Then
                serieMuyAlto.AddItem(row.totalAmenazasMuyAlto)
                ' Indexing by serieBarra reaches the item just added, because each series has
                ' gained exactly one item for every earlier row.
                serieMuyAlto.Items.Item(serieBarra).Appearance.FillStyle.MainColor = Color.Red
                serieMuyAlto.Items.Item(serieBarra).Appearance.FillStyle.SecondColor = Color.DarkRed
            Else
                serieMuyAlto.AddItem(0.0)
            End If
            If row.IstotalAmenazasGraveNull() = False Then
                serieGrave.AddItem(row.totalAmenazasGrave)
                serieGrave.Items.Item(serieBarra).Appearance.FillStyle.MainColor = Color.Orange
                serieGrave.Items.Item(serieBarra).Appearance.FillStyle.SecondColor = Color.DarkOrange
            Else
                serieGrave.AddItem(0.0)
            End If
            If row.IstotalAmenazasAltoNull() = False Then
                serieAlto.AddItem(row.totalAmenazasAlto)
                serieAlto.Items.Item(serieBarra).Appearance.FillStyle.MainColor = Color.Yellow
                serieAlto.Items.Item(serieBarra).Appearance.FillStyle.SecondColor = Color.Yellow
            Else
                serieAlto.AddItem(0.0)
            End If
            If row.IstotalAmenazasAceptableNull() = False Then
                serieAceptable.AddItem(row.totalAmenazasAceptable)
                serieAceptable.Items.Item(serieBarra).Appearance.FillStyle.MainColor = Color.Green
                serieAceptable.Items.Item(serieBarra).Appearance.FillStyle.SecondColor = Color.DarkGreen
            Else
                serieAceptable.AddItem(0.0)
            End If
            serieBarra = serieBarra + 1
        Next

        ' With auto scale off, the axis keeps the labels added in the loop instead of working out
        ' its own scale.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are rotated to 290 degrees and placed by hand at Y 20, since automatic placement
        ' was turned off on the lines above.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        'AGREGAR LAS BARRAS

        Chart1.Series.Add(serieMuyAlto)
        ' The order in which the series are added sets the order of the four bars inside each
        ' process group: red, orange, yellow, green.
        Chart1.Series.Add(serieGrave)
        Chart1.Series.Add(serieAlto)
        Chart1.Series.Add(serieAceptable)

    End Sub

End Class
