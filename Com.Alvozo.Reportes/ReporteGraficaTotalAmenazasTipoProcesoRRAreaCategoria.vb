' Draws a column chart of threat totals, one column per row that the residual-risk consolidation
' service returns for the filter dataset held in DatosConsulta. When the chart asks for data, the
' handler resolves the service through the service locator and queries it with that dataset. It
' then adds each row's TotalAmenazas as a column, with a shortened category description as the
' matching axis label. Last, it styles the axis and attaches the series. DatosConsulta is the only
' input to the query and is read at the time the chart renders.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Public Class ReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria
    Private _datosConsulta As LogicaNegocio.DsRiesgoAmenazaEstudio
    Public Property DatosConsulta() As LogicaNegocio.DsRiesgoAmenazaEstudio
        Get
            Return Me._datosConsulta
        End Get
        Set(ByVal value As LogicaNegocio.DsRiesgoAmenazaEstudio)
            Me._datosConsulta = value
        End Set
    End Property

    ''' <summary>
    ''' Both shared functions return localized caption text from the Idioma resources.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String

        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    Public Shared Function Categoria() As String

        Return My.Resources.Idioma.Categorias
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Me.Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        ' Series and axis items are cleared first so that columns and labels do not pile up if the
        ' chart requests data again.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Column

        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim labelAxis As String
        Dim CanalCorto As String
        Dim palabras As String

        Dim consolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio( _
                      LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim total As DsRiesgoAmenazaEstudio = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria( _
            DatosConsulta)
        Dim valor As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow


        ' Each row adds one column and one axis label in the same order, so columns and labels
        ' stay paired by position.
        For Each valor In total.TblRiesgoAmenazaEstudio
            serie.AddItem(CDbl(valor.TotalAmenazas))
            labelAxis = ""

            palabras = valor.descripcionCategoria
            Dim arreglo() As String
            arreglo = Split(palabras)
            Dim i As Integer
            ' Among the first four tokens, a word longer than four characters adds its first four
            ' characters after a space, and shorter words are dropped. For example, "Seguridad de
            ' la Informacion" gives " Segu Info". Empty tokens from repeated spaces still use up
            ' some of the four positions.
            For i = 0 To arreglo.Length - 1
                If arreglo(i) <> "" Then
                    If i < 4 Then
                        If arreglo(i).Count > 4 Then
                            CanalCorto = arreglo(i).Remove(4)
                            labelAxis = labelAxis & " " & CanalCorto
                        End If

                    End If

                End If
            Next


            Me.Chart1.PlotArea.XAxis.AddItem(labelAxis)


        Next

        ' With auto-scaling off, the axis keeps the label items added in the loop.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' The labels are positioned by hand, 20 units down and rotated to 290 degrees, so they are
        ' drawn slanted.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is attached only after all of its items have been added.
        Me.Chart1.Series.Add(serie)

    End Sub
End Class
