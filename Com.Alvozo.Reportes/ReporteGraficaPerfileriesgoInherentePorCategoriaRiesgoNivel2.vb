' Builds a column chart of inherent-risk levels for one study and risk category, with one colored
' column per risk row. The handler reads the IdEmpresa, IdEstudio and IdCategoriaRiesgo properties
' when the chart raises NeedDataSource. It fetches the study's risk rows and the company's
' inherent-risk descriptions through LocalizadorServicios, then adds one column and one X-axis
' label for each row it handles. Setting IdEmpresa also copies the value into the report parameter
' of the same name.
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel2

    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idCategoriaRiesgo As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so the "IdEmpresa" entry
            ' must already exist in ReportParameters for the setter to complete.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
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

    Public Sub New()
        Me.InitializeComponent()

    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters.Item("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Shared and stateless, these return localized captions from the Idioma resources for use as
    ''' chart or axis text.
    ''' </summary>
    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function


    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False
        ' Clearing series and X-axis items first makes each NeedDataSource call rebuild the chart
        ' from scratch instead of appending to columns from an earlier call.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        ' All columns go into this one series; item labels sit outside the bars.
        Dim riesgoAceptableSerie As New Telerik.Reporting.Charting.ChartSeries
        riesgoAceptableSerie.Name = "Riesgos"
        riesgoAceptableSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Column
        riesgoAceptableSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim configuracionElementoSGR As Configuracion.IConfiguracionElementoSGR
        Dim ds As DsRiesgoInherente
        Dim cont As Integer
        Dim sisGestion As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos

        sisGestion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' ds2 holds the study's risk rows for the category, while ds holds the company's
        ' inherent-risk levels, whose descriptions are picked by fixed row position below.
        Dim ds2 As DsRiesgoAmenazaEstudio = sisGestion.ConsultarNivelRiesgoInherentePorCategoriaRiesgo(Me.IdEstudio, Me.IdCategoriaRiesgo)

        configuracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ds = configuracionElementoSGR.ConsultarRiesgoInherente(Me.IdEmpresa)
        cont = 0

        ' cont is the row index. Each handled row appends exactly one series item, so Items(cont)
        ' is the column just added.
        For Each rowAmenaza As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds2.TblRiesgoAmenazaEstudio.Rows

            ' idNivel picks both the label row and the colors: 1 uses row 0 and red, 2 uses row 2
            ' and yellow, 3 uses row 3 and green, and 4 uses row 1 and orange. ds therefore needs
            ' at least four rows. For example, a row with idNivel 4 and nivelRiesgo 7 gives an
            ' orange column of height 7.0, labeled with the description from row 1.
            Select Case ds2.TblRiesgoAmenazaEstudio(cont).idNivel
                Case 1
                    riesgoAceptableSerie.AddItem(CDbl(ds2.TblRiesgoAmenazaEstudio(cont).nivelRiesgo))
                    Me.Chart1.PlotArea.XAxis.AddItem(ds.TblRiesgoInherente.Rows(0).Item("descripcion"))
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.MainColor = Color.Red
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.SecondColor = Color.DarkRed

                Case 2
                    riesgoAceptableSerie.AddItem(CDbl(ds2.TblRiesgoAmenazaEstudio(cont).nivelRiesgo))
                    Me.Chart1.PlotArea.XAxis.AddItem(ds.TblRiesgoInherente.Rows(2).Item("descripcion"))
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.MainColor = Color.LightYellow
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.SecondColor = Color.Yellow

                Case 3
                    riesgoAceptableSerie.AddItem(CDbl(ds2.TblRiesgoAmenazaEstudio(cont).nivelRiesgo))
                    Me.Chart1.PlotArea.XAxis.AddItem(ds.TblRiesgoInherente.Rows(3).Item("descripcion"))
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.SecondColor = Color.Green

                Case 4
                    riesgoAceptableSerie.AddItem(CDbl(ds2.TblRiesgoAmenazaEstudio(cont).nivelRiesgo))
                    Me.Chart1.PlotArea.XAxis.AddItem(ds.TblRiesgoInherente.Rows(1).Item("descripcion"))
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.MainColor = Color.Orange
                    riesgoAceptableSerie.Items(cont).Appearance.FillStyle.SecondColor = Color.DarkOrange


            End Select
            cont = cont + 1
        Next

        ' Automatic label placement is turned off so labels sit 5 units down and are rotated to
        ' 315 degrees, a 45-degree tilt.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 360 - 45
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = 1
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after every item and color is set.
        Me.Chart1.Series.Add(riesgoAceptableSerie)
    End Sub

End Class
