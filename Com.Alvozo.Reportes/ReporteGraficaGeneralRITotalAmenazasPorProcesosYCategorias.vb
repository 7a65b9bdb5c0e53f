' Builds a Telerik bar chart of total threats per category for the id held in IdEstudio. When the
' chart asks for data, the handler gets the consolidated inherent-risk dataset through the service
' locator. It adds one bar and one abbreviated X-axis label per row, then styles the axis and
' attaches the series. IdEstudio must be set before the chart renders, because the query reads it.
' TotalAmenazas and Categoria return localized resource strings.
Imports System.Collections.Generic
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaGeneralRITotalAmenazasPorProcesosYCategorias
    Inherits Telerik.Reporting.Report

    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal valor As Integer)
            _idEstudio = valor
        End Set
    End Property

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' A new series is built on each call, so styling set here applies only to this rendering.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        Dim legend As Telerik.Reporting.Charting.ExtendedLabel = Chart1.Legend
        CType(legend.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        legend.Visible = False
        Dim corrientesSeries As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries


        corrientesSeries.Name = "Categorias"

        corrientesSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        corrientesSeries.Appearance.FillStyle.MainColor = Color.LightBlue
        corrientesSeries.Appearance.FillStyle.SecondColor = Color.Blue

        CType(corrientesSeries.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        CType(corrientesSeries.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = Color.Black

        corrientesSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente
        consolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        ' Rows of TblCategoriaRiesgo drive both the bar values and the axis labels below.
        Dim dsCategoriaRiesgo As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo = consolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(IdEstudio)

        Dim palabra, codigoCategoria As String
        Dim j As Integer

        ' Clearing first stops bars and labels from an earlier run piling up, and keeps value i
        ' paired with label i.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        For Each drPregunta As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategoriaRiesgo.TblCategoriaRiesgo.Rows
            corrientesSeries.AddItem(drPregunta.TotalAmenazas)
            codigoCategoria = ""
            Dim letras As String = drPregunta.descripcionCategoria
            ' Splitting on single spaces leaves empty entries where spaces repeat; these are
            ' skipped below but still use up one of the four positions checked by j < 4.
            Dim arregloPalabras() As String = Split(letras, " ")

            For j = 0 To arregloPalabras.Length - 1

                If arregloPalabras(j) <> "" Then

                    If j < 4 Then

                        ' Only words longer than four characters count, cut to their first four,
                        ' each with a leading space. Example: "Gestion de recursos humanos" gives
                        ' " Gest recu huma". A description with no such word in its first four
                        ' positions gives an empty label.
                        If arregloPalabras(j).Count > 4 Then

                            palabra = arregloPalabras(j).Remove(4)
                            codigoCategoria += " " + palabra

                        End If

                    End If

                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(codigoCategoria)
        Next

        
        ' With auto scaling off, the axis uses the items added above as its labels.
        Chart1.PlotArea.XAxis.AutoScale = False
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Auto = False
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Y = CType(20, Single)
        ' A 290-degree rotation slants the labels so long abbreviations fit under narrow bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        CType(Chart1.PlotArea.XAxis.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = Color.Black

        ' The series is attached only after every point and label exists.
        Chart1.Series.Add(corrientesSeries)


    End Sub


End Class
