' Builds a bar chart of threat totals per study for one company and risk category, filling it only
' when the report's chart raises NeedDataSource. Callers must set IdEmpresa and IdCategoriaRiesgo
' before the chart renders, because the handler passes them to the residual-risk consolidation
' service. Each returned row adds one bar and one abbreviated axis label. The two shared functions
' return localized label texts.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaTotalAmenazasGralRRCategoriaProceso
    Inherits Telerik.Reporting.Report

#Region "Atributos"

    ''' <summary>
    ''' Query filters read by Chart1_NeedDataSource; if never set they stay 0 and are sent as 0.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idCategoriaRiesgo As Integer

#End Region


#Region "Propiedades"

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Report Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Eventos"

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False


        Dim series As New ChartSeries
        ' Clearing first keeps a repeated NeedDataSource call from stacking old bars and axis
        ' labels on top of new ones.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()


        series.Type = ChartSeriesType.Bar


        series.Appearance.FillStyle.MainColor = Color.LightBlue
        series.Appearance.FillStyle.SecondColor = Color.Blue

        series.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Bottom
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        series.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        Dim etiqueta As String
        Dim consolidadosRR As IConsolidadoRiesgoResidual
        consolidadosRR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsamenazapaso As DsRiesgoAmenazaEstudio = consolidadosRR.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(IdEmpresa, IdCategoriaRiesgo)

        Dim renglon As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        ' Bars and axis items are added in the same row order, so the nth label sits under the nth
        ' bar.
        For Each renglon In dsamenazapaso.TblRiesgoAmenazaEstudio
            series.AddItem(renglon.TotalAmenazas)
            Dim palabras As String
            Dim nombre As String
            palabras = ""
            nombre = renglon.nombreEstudio
            ' Split breaks the name on spaces. Only pieces at indexes 0 to 3 are examined, and
            ' only those longer than four characters are kept, cut to their first four. For
            ' example, "Gestion de Compras Nacionales" gives " Gest Comp Naci". Empty pieces from
            ' double spaces still use up one of the four indexes. A name with no long enough word
            ' yields an empty label.
            Dim varPalabras() As String = Split(nombre)
            Dim i As Integer

            For i = 0 To varPalabras.Length - 1
                If varPalabras(i) <> "" Then
                    If i < 4 Then
                        If varPalabras(i).Count > 4 Then
                            etiqueta = varPalabras(i).Remove(4)
                            palabras = palabras + " " + etiqueta
                        End If
                    End If
                End If
            Next
            Me.Chart1.PlotArea.XAxis.AddItem(palabras)
        Next

        ' With AutoScale off, the axis uses the items added above instead of generating its own.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Center
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are placed manually and tilted so long abbreviations fit under narrow bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is attached only after all of its items are filled.
        Me.Chart1.Series.Add(series)

    End Sub

#End Region

End Class
