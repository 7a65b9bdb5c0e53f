' Draws a bar chart of inherent-risk values for one study and category. When the chart asks for
' data, it fetches rows from the consolidated inherent-risk service and adds one bar per row,
' colored by the row's risk level. It also adds one X-axis label per row, built from shortened
' words of the threat description, so labels and bars stay in the same order. IdEstudio and
' IdCategoria must be set before rendering because the data request reads them.
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data.SqlClient
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing.Printing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesosYAmenazas
    Inherits Telerik.Reporting.Report
#Region "Propiedades"
    ''' <summary>
    ''' Sent to the service as the study filter; it is read only when the chart requests data.
    ''' </summary>
    Property IdEstudio As Integer
    Property IdCategoria As Integer
#End Region

#Region "Metodos Generales"
    ''' <summary>
    ''' Returns localized text from the resource file.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function
#End Region

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after InitializeComponent().

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Series and axis items are cleared first so a repeated data request does not stack bars
        ' or labels from an earlier run.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Left
        Chart1.Legend.Visible = False

        Dim series As New Telerik.Reporting.Charting.ChartSeries

        series.Name = "Amenazas"
        series.Type = ChartSeriesType.Bar
        ' Default fill for the series; a row whose colorNivel is not rojo, amarillo or verde keeps
        ' these colors.
        series.Appearance.FillStyle.MainColor = Color.YellowGreen
        series.Appearance.FillStyle.SecondColor = Color.Green
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' The service is resolved through the locator on each request rather than being held by
        ' the report.
        Dim srv As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dt As DsEstudioAmenaza = srv.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(IdEstudio, IdCategoria)

        Dim i As Integer = 0
        ' series(i) has to be the bar just added for this row, so i advances once per row,
        ' whatever its colorNivel.
        For Each dr As DsEstudioAmenaza.TblEstudioAmenazaRow In dt.TblEstudioAmenaza.Rows

            ' The bar is added before its color is set, because series(i) only exists after
            ' AddItem.
            series.AddItem(dr.riesgoInherente)
            If dr.colorNivel = "rojo" Then
                series(i).Appearance.FillStyle.MainColor = Color.Red
                series(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf dr.colorNivel = "amarillo" Then
                series(i).Appearance.FillStyle.MainColor = Color.Yellow
                series(i).Appearance.FillStyle.SecondColor = Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf dr.colorNivel = "verde" Then
                series(i).Appearance.FillStyle.MainColor = Color.LightGreen
                series(i).Appearance.FillStyle.SecondColor = Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            Else
                i = i + 1
            End If

            'creación del nombre de la amenaza
            Dim NomAmenaza As String = ""

            ' para todas las amenazas
            Dim descripcionAmenaza As String = dr.descripcionAmenaza
            'extrae la primer palabra del proceso y en la siguiente itereacion la segunda y asi sucesivamente
            Dim palabras() As String = Split(descripcionAmenaza, " ")
            Dim palabra As String
            ' Only tokens at positions 0 to 3 that are longer than four characters are kept, each
            ' cut to four letters. Double spaces create empty tokens that still use up positions.
            ' For example, "Acceso no autorizado a sistemas" gives " Acce auto".
            For l = 0 To palabras.Length - 1
                If palabras(l) <> "" Then
                    If l < 4 Then
                        If palabras(l).Count > 4 Then
                            palabra = palabras(l).Remove(4)
                            NomAmenaza += " " + palabra
                        End If
                    End If

                End If
            Next
            ' One label is added per row, right after that row's bar, so label n names bar n.
            Chart1.PlotArea.XAxis.AddItem(NomAmenaza)

        Next


        ' Automatic scaling is off so the axis shows the labels added above instead of generated
        ' values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed by hand 20 units down and rotated to 290 degrees so long names don't
        ' overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after all its items have been filled and colored.
        Chart1.Series.Add(series)


    End Sub
End Class
