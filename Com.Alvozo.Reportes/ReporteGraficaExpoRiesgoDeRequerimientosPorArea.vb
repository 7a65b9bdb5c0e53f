' Draws, in a Telerik report, a bar chart of each category's risk-exposure weighting for the
' monitoring and area set through IdMonitoreoBcp and IdArea. Both values are read only when the
' chart raises NeedDataSource, so they must be set before rendering. The handler clears earlier
' series and labels, gets the rows from a DAO taken from LocalizadorAccesoDatos, adds one bar and
' one shortened X-axis label per row, then colors the bars from two parallel palettes.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Partial Public Class ReporteGraficaExpoRiesgoDeRequerimientosPorArea
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' The report gets no data source of its own; the chart fills itself in its NeedDataSource
        ' handler.
        Me.DataSource = Nothing
    End Sub


    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Writes the value into the "IdEmpresa" report parameter before the field is stored,
            ' so report expressions see the same company.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property
    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        '''GRAFICO ---------->>>

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Chart1.Legend.Visible = False
        Dim cat As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and axis items keeps a repeated render from adding a second set of
        ' bars and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()


        cat.Name = My.Resources.Idioma.TipoArea
        cat.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        cat.Appearance.FillStyle.MainColor = Color.YellowGreen
        cat.Appearance.FillStyle.SecondColor = Color.Green
        cat.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        cat.Appearance.TextAppearance.TextProperties.Color = Color.Black
        cat.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.InsideEnd


        Dim daoCategoriasMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        Dim txt2 As String
        Dim txt1 As String

        Dim dataSet As LogicaNegocio.DsCategoriaMonitoreoBcp = daoCategoriasMonitoreo.ConsultarFactorExpoDeCategoriasSegunReqDeArea(Me.IdMonitoreoBcp, Me.IdArea)

        Dim citeria As String
        Dim colCritera() As String
        Dim i As Integer
        For Each rowCat As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dataSet.TblCategoriaMonitoreoBcp

            ' Bars and axis labels are added in the same row order, so the nth label belongs to
            ' the nth bar.
            cat.AddItem(Convert.ToDouble(rowCat.ponderacionExpoRiesgo))
            txt2 = ""
            citeria = rowCat.descripcionCategoria
            ' Only the first four space-separated tokens are used, and only those longer than four
            ' characters, cut to four; shorter words are dropped. Example: "Gestion de recursos
            ' humanos" gives " Gest recu huma". Empty tokens from repeated spaces are skipped but
            ' still count toward the four. If no word qualifies, the label is empty.
            colCritera = Split(citeria, " ")
            For i = 0 To colCritera.Length - 1
                If colCritera(i) <> "" Then
                    If i < 4 Then
                        If colCritera(i).Count > 4 Then
                            txt1 = colCritera(i).Remove(4)

                            txt2 = txt2 & " " & txt1
                        End If

                    End If
                End If
            Next
            Me.Chart1.PlotArea.XAxis.AddItem(txt2)

        Next
        Dim z As Integer = 0
        ' Both palettes hold nine colors, and the same index gives the main and second fill of one
        ' bar.
        Dim listColor1() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim listColor2() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        For Each it As Telerik.Reporting.Charting.ChartSeriesItem In cat.Items
            ' The index wraps after 8, so the tenth bar reuses the first pair of colors.
            If z > 8 Then
                z = 0
            End If
            it.Appearance.FillStyle.MainColor = listColor1(z)
            it.Appearance.FillStyle.SecondColor = listColor2(z)
            z = z + 1
        Next
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.NotSet
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Automatic placement is turned off, so labels sit at a fixed offset of 21 and are rotated
        ' to 290 degrees.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.ShowAll
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after all its items and colors are set.
        Chart1.Series.Add(cat)
    End Sub

End Class
