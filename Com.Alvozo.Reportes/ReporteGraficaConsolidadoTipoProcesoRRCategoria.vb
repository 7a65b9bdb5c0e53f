' Builds a bar chart that compares, for each risk category of one company and macroprocess type,
' the existing-protection percentage (porcentajePE) with the residual-risk percentage
' (porcentajeRR). The chart asks for data through its NeedDataSource handler. The handler reads
' IdEmpresa and IdTipoMacroproceso, fetches the category rows from the residual-risk service, and
' fills two series plus matching X-axis labels in the same row order. PE bars are colored by value
' band, while RR bars share one fixed color.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting.Styles

Imports Com.Alvozo.LogicaNegocio
Imports System.Data.SqlClient
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Public Partial Class ReporteGraficaConsolidadoTipoProcesoRRCategoria

    ''' <summary>
    ''' These back the public properties and are read only when the chart requests data, so callers
    ''' must set them before the report renders.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idTipoMacroproceso As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the localized text from the Idioma resources and is shared, so it can be called
    ''' without a report instance.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart from the service data each time the chart asks for it: first the PE
    ''' series with per-bar colors and abbreviated category labels, then the RR series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim newSerie As New ChartSeries()


        ' Clearing first keeps a repeated data request from stacking extra series or axis labels
        ' on top of the previous ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        newSerie.Type = CType(2, ChartSeriesType)
        newSerie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        newSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        newSerie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim sDescripcionDivision As String 'Interviene en las divisiones
        Dim sCategoriaDesc As String
        Dim sPalabras() As String
        Dim cod As String

        Dim ConsolidadoRiesgoResidualServ As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)

        ' Each row is one category and yields one PE bar, one RR bar and one axis label.
        Dim dsConsolidado As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo = ConsolidadoRiesgoResidualServ.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(IdEmpresa, IdTipoMacroproceso)

        ' i is used as the index of the item just added to newSerie and moves forward only inside
        ' a matched color band.
        Dim i As Integer = 0
        For Each dr As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidado.TblCategoriaRiesgo
            newSerie.AddItem(dr.porcentajePE)
            ' Bands: below 40 is red, from 40 up to below 80 is yellow, and from 80 to 100.01 is
            ' green. For example, 39.5 falls in red and 79.5 falls in yellow.
            If dr.porcentajePE < 40 Then
                newSerie.Item(i).Appearance.FillStyle.MainColor = Color.Red

                newSerie.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                newSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf dr.porcentajePE > 39 And dr.porcentajePE < 80 Then
                newSerie.Item(i).Appearance.FillStyle.MainColor = Color.Yellow

                newSerie.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                newSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf dr.porcentajePE > 79 And dr.porcentajePE < 100.01 Then
                newSerie.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen

                newSerie.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                newSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            End If

            ' The label is rebuilt per row from the category description.
            cod = ""
            sDescripcionDivision = dr.descripcionCategoria

            ' Example: "Riesgo de Fraude Interno" gives Riesgo→"Ries", skips "de", then
            ' Fraude→"Frau" and Interno→"Inte", which produces " Ries Frau Inte" with a leading
            ' space.
            sPalabras = Split(sDescripcionDivision, " ")
            For k As Integer = 0 To sPalabras.Length - 1 Step 1
                If sPalabras(k) <> "" Then
                    ' k counts split tokens, including empty ones from repeated spaces, so only
                    ' tokens among the first four positions are used. Words of four characters or
                    ' fewer are left out.
                    If k < 4 Then
                        If sPalabras(k).Count > 4 Then

                            sCategoriaDesc = sPalabras(k).Remove(4)


                            cod = cod + " " + sCategoriaDesc


                        End If
                    End If
                End If
            Next
            ' Labels are added in the same order as the bars, so position n on the axis names the
            ' nth row.
            Chart1.PlotArea.XAxis.AddItem(cod)
        Next

        Chart1.Series.Add(newSerie)
        ' The second series holds porcentajeRR with one fixed fill instead of per-value colors.
        newSerie = New ChartSeries()
        newSerie.Type = CType(2, ChartSeriesType)
        newSerie.Appearance.FillStyle.MainColor = Color.Snow
        newSerie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        newSerie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        newSerie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        newSerie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        ' The rows are iterated in the same order as before, so each RR bar lines up with its PE
        ' bar and label.
        For Each dr As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidado.TblCategoriaRiesgo
            newSerie.AddItem(dr.porcentajeRR)
        Next

        ' Turning off autoscale makes the axis show the text labels added above instead of
        ' generated values. The labels are rotated and offset so long codes fit.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(newSerie)


    End Sub
End Class
