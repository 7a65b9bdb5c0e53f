Imports Com.Alvozo.AccesoDatos


''' <summary>
''' Clase que muestra la grafica del Factor de exposicion a riesgo en el Plan de continuidad por Categoria y Tipo de Area
''' </summary>
Partial Public Class ReporteGraficaFactorExpoPorCategoriaAndTipoArea
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Variable privada idEmpresa
    ''' </summary>
    Private _idEmpresa As Integer

    ''' <summary>
    ''' Identificador de la empresa sobre la cual se realiza el reporte
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is updated before the field, so both always hold the same
            ' company.
            Me.InicializarEmpresa(Value)
            Me._idEmpresa = Value
        End Set
    End Property
    ''' <summary>
    ''' Inicializar Id de empresa
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Variable privada IdMonitoreoBcp
    ''' </summary>
    Private _idMonitoreoBcp As Integer

    ''' <summary>
    ''' Identificador del Plan de continuidad de negocio
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal Value As Integer)
            Me._idMonitoreoBcp = Value
        End Set
    End Property

    ''' <summary>
    ''' Etiqueta e Información que llevará el eje X
    ''' </summary>
    Public Shared Function Categoria() As String

        ' Called by name from the TextBox2 expression "=Categoria()"; renaming it breaks that
        ' binding.
        Return My.Resources.Idioma.TipoArea


    End Function
    ''' <summary>
    ''' Etiqueta e Información que llevará el eje Y
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String

        ' Called by name from the TextBox4 expression "=ExpoRiesgo()".
        Return My.Resources.Idioma.PorcCumplimientoReq

    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        Me.Chart1.Legend.Visible = False

        ' Creamos un nuevo objeto serie.
        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        'Limpiamos Series previas
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        ' Asignamos nombre a la serie. Si tenemos varias series este nombre
        ' se mostrara en la leyenda de la grafica.
        serie.Name = My.Resources.Idioma.TipoArea

        ' Asignamos el tipo de serie al objeto serie. En este caso, una
        ' grafica de barras.
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green

        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim BlTipoAreaMonitoreo As Com.Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoTipoAreaMonitoreo
        BlTipoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)

        Dim formatted As String
        Dim dsTipoArea As Com.Alvozo.LogicaNegocio.DsTipoAreaMonitoreo
        ' The plan is read from the property, not from a report parameter, so IdMonitoreoBcp must
        ' be set before rendering.
        dsTipoArea = BlTipoAreaMonitoreo.ConsultarExposicionARiesgoDelPlanPorTipoArea(Me.IdMonitoreoBcp)

        Dim tipoArea As Com.Alvozo.LogicaNegocio.DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow

        ' With no rows the series stays empty and the chart shows its empty-series message.
        For Each tipoArea In dsTipoArea.TblTipoAreaMonitoreo

            serie.AddItem(Convert.ToDouble(tipoArea.ponderacionExpoRiesgo))

            formatted = ""
            Dim splitArray() As String
            Dim word As String
            Dim I As Integer
            ' Labels keep at most the first four space-separated positions, and from each only
            ' words longer than four characters, cut to four. "Recursos Humanos" becomes " Recu
            ' Huma"; a name made only of short words gives an empty label.
            splitArray = Split(tipoArea.descripcionTipoArea, " ")
            For I = 0 To splitArray.Length - 1
                If splitArray(I) <> "" Then
                    If (I < 4) Then
                        If System.Linq.Enumerable.Count(splitArray(I)) > 4 Then
                            word = splitArray(I).Remove(4)
                            formatted &= " " & word
                        End If
                    End If
                End If
            Next

            ' One label is added per row in the same order as AddItem, so each label lines up with
            ' its bar by position.
            Chart1.PlotArea.XAxis.AddItem(formatted)
        Next

        Dim cont As Integer
        cont = 0
        Dim colorDegradeLef() As Color = {Color.PaleGreen, Color.LightBlue, Color.LightYellow, Color.Honeydew, Color.Plum, _
        Color.Lavender, Color.Beige, Color.GhostWhite, Color.SeaGreen}


        Dim colorDegradeRight() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Yellow, Color.DarkSeaGreen, Color.Orchid, _
        Color.Gray, Color.Khaki, Color.CadetBlue, Color.LightSeaGreen}
        Dim item As Telerik.Reporting.Charting.ChartSeriesItem
        For Each item In serie.Items

            ' The palette wraps after nine entries, so the tenth bar reuses the first pair. Both
            ' colour arrays must stay nine long to match this bound.
            If cont > 8 Then
                cont = 0
            End If
            ' Per-item colours override the series colours set above, giving each bar its own
            ' gradient.
            item.Appearance.FillStyle.MainColor = colorDegradeLef(cont)
            item.Appearance.FillStyle.SecondColor = colorDegradeRight(cont)
            cont = cont + 1
        Next

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        ' Auto scaling is turned off so the axis shows the labels added in the loop.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Visible
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Añadimos la serie a la grafica.
        Chart1.Series.Add(serie)
    End Sub
End Class
