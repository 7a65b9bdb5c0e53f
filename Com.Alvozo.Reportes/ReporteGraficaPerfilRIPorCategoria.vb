' Builds a bar chart of the inherent-risk profile by category for one company, optionally narrowed
' to one process type. Callers set IdEmpresa and IdTipoProceso before the report renders. When the
' chart requests data, the handler fetches a dataset from a business service and turns each
' category description into a short axis label. It then adds one bar per risk level for that
' category, with four series sharing a row counter so each category's bars line up by index.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPerfilRIPorCategoria
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Zero selects the general query across process types; any other value filters by that process
    ''' type.
    ''' </summary>
    Private _idTipoProceso As Integer

    ''' <summary>
    ''' Shared, so it returns the localized caption for threat counts without needing a report
    ''' instance.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property




    Public Sub New()
        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Rebuilds the chart from scratch on every data request, so its output depends only on the two
    ''' Id properties at render time.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        '-- MuyAlto

        Dim nombreCategoria As String
        Dim serieMuyAlto As New Telerik.Reporting.Charting.ChartSeries
        Dim serieGrave As New Telerik.Reporting.Charting.ChartSeries
        Dim serieAlto As New Telerik.Reporting.Charting.ChartSeries
        Dim serieAceptable As New Telerik.Reporting.Charting.ChartSeries
        serieMuyAlto.Name = My.Resources.Idioma.MuyAlto
        serieMuyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        serieGrave.Name = "Grave"
        serieGrave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieGrave.Appearance.FillStyle.MainColor = Color.Orange
        serieGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        serieAlto.Name = My.Resources.Idioma.Alto
        serieAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAlto.Appearance.FillStyle.MainColor = Color.Yellow
        serieAlto.Appearance.FillStyle.SecondColor = Color.Yellow


        serieAceptable.Name = My.Resources.Idioma.Aceptable
        serieAceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAceptable.Appearance.FillStyle.MainColor = Color.Green
        serieAceptable.Appearance.FillStyle.SecondColor = Color.Green


        ' The business component comes from the service locator rather than being created here.
        Dim componenteNegocio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsPerliRiego As DsRangoPeridaPerfil
        If Me.IdTipoProceso = 0 Then
            dsPerliRiego = componenteNegocio.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(Me.IdEmpresa)
        Else
            dsPerliRiego = componenteNegocio.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(Me.IdEmpresa, Me.IdTipoProceso)

        End If

        ' Clearing first keeps a repeated data request from stacking duplicate series or axis
        ' labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'Extrayendo primeras letras de las palabras
        Dim palabra As String
        Dim contadorFila As Integer = 0
        Dim z As Integer
        Dim descripcionCategoria As String
        Dim letras() As String
        ' Each row is one category, and the loop adds exactly one item to each series per row.
        For Each dr As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerliRiego.TblRangoPerdidaPerfil.Rows
            nombreCategoria = ""
            descripcionCategoria = dr.descripcionCategoria
            letras = Split(descripcionCategoria, " ")
            ' z indexes the split array, so empty tokens from repeated spaces still count toward
            ' the four-word limit.
            For z = 0 To letras.Length - 1
                If letras(z) <> "" Then
                    If z < 4 Then
                        ' Only words longer than four characters are kept, cut to their first
                        ' four; for example, "Gestion de Recursos Humanos" becomes " Gest Recu
                        ' Huma" with a leading space, and "de" is dropped.
                        If (letras(z).Count) > 4 Then
                            palabra = letras(z).Remove(4)
                            nombreCategoria = nombreCategoria + " " + palabra
                        End If
                    End If

                End If
            Next z

            ' A description whose first four tokens are all four characters or shorter yields an
            ' empty label.
            Me.Chart1.PlotArea.XAxis.AddItem(nombreCategoria)

            serieMuyAlto.AddItem(CDbl(dr.totalAmenazasMuyAlto))
            ' contadorFila equals the index of the item just added, because every series gains one
            ' item per row in step.
            serieMuyAlto.Items(contadorFila).Appearance.FillStyle.MainColor = Color.Red
            serieMuyAlto.Items(contadorFila).Appearance.FillStyle.SecondColor = Color.DarkRed

            serieGrave.AddItem(CDbl(dr.totalAmenazasGrave))
            serieGrave.Items(contadorFila).Appearance.FillStyle.MainColor = Color.Orange
            serieGrave.Items(contadorFila).Appearance.FillStyle.SecondColor = Color.DarkOrange

            serieAlto.AddItem(CDbl(dr.totalAmenazasAlto))
            serieAlto.Items(contadorFila).Appearance.FillStyle.MainColor = Color.Yellow
            serieAlto.Items(contadorFila).Appearance.FillStyle.SecondColor = Color.Yellow


            serieAceptable.AddItem(CDbl(dr.totalAmenazasAceptable))
            serieAceptable.Items(contadorFila).Appearance.FillStyle.MainColor = Color.Green
            serieAceptable.Items(contadorFila).Appearance.FillStyle.SecondColor = Color.DarkGreen
            contadorFila = contadorFila + 1

        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Turning off automatic placement lets the fixed Y offset of 20 and the 290-degree
        ' rotation below slant the abbreviated labels under the axis.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Series are added only after all items are filled, and this order sets the bar order
        ' within each category.
        Chart1.Series.Add(serieMuyAlto)
        Chart1.Series.Add(serieGrave)
        Chart1.Series.Add(serieAlto)
        Chart1.Series.Add(serieAceptable)

    End Sub

End Class
