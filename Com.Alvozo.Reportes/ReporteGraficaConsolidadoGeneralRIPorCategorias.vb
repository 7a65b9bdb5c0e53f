' Builds a bar chart report of inherent-risk values per risk category for one company, optionally
' narrowed to one process type. The caller sets IdEmpresa and IdTipoProceso before rendering,
' because the NeedDataSource handler reads them when it queries the consolidated-risk service. The
' handler rebuilds a single series, adding one bar and one x-axis label per returned row so that
' both stay aligned by position. Each bar is colored by its row's level color, and each label is
' an abbreviated form of the category description.
Imports Com.Alvozo.AccesoDatos
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Collections.Generic

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorCategorias
    Inherits Report

    ''' <summary>
    ''' Integer fields start at 0 until the properties are set, so the report queries with 0 unless
    ''' the caller assigns values first.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idTipoProceso As Integer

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


	''' <summary>
	''' Both shared functions return localized text from the Idioma resource.
	''' </summary>
	Public Shared Function ValorRI() As String
		Return My.Resources.Idioma.ValorRI
	End Function

	Public Shared Function Categoria() As String
		Return My.Resources.Idioma.Categorias
	End Function


    Public Sub New()
        InitializeComponent()

    End Sub
    'Cargar la data
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first keeps repeated data requests from stacking old series or axis labels onto
        ' the chart.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim mySeries As New Telerik.Reporting.Charting.ChartSeries()

        ' Se cargan las propiedades de la serie.
        mySeries.Name = "Categorias"
        mySeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        mySeries.Appearance.FillStyle.MainColor = Color.GreenYellow
        mySeries.Appearance.FillStyle.SecondColor = Color.Green
        mySeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        mySeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        mySeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        'Cargando la data 
        Dim servicio As IConsolidadoRiesgoInherente = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)
        Dim consolidado As DsCategoriaRiesgo


        ' Comparing an Integer with Nothing is the same as comparing with 0, so an unset process
        ' type of 0 falls through to the general query for the whole company.
        If IdTipoProceso <> Nothing Then

            consolidado = servicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(IdTipoProceso, IdEmpresa)
        Else
            consolidado = servicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(IdEmpresa)
        End If


        ' Invoca el método público AddItem de la serie 
        ' para agregar un ChartSeriesItem a la colección de items.
        Dim conunter As Integer = 0
        ' Rows are read in the order the dataset returns them, and that order becomes the
        ' left-to-right order of the bars and their labels.
        For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidado.TblCategoriaRiesgo.Rows
            mySeries.AddItem(categoria.valorRiesgoInherente)
            ' conunter advances once per row; a colorNivel other than "rojo", "amarillo" or
            ' "verde" keeps the series default colors for that bar.
            If (categoria.colorNivel = "rojo") Then
                ' conunter equals the number of items added before this row, so Item(conunter)
                ' addresses the bar that AddItem just created.
                mySeries.Item(conunter).Appearance.FillStyle.MainColor = Color.Red
                mySeries.Item(conunter).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the text color for the whole series, not only for the current bar.
                mySeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conunter = conunter + 1
            ElseIf (categoria.colorNivel = "amarillo") Then
                mySeries.Item(conunter).Appearance.FillStyle.MainColor = Color.Yellow
                mySeries.Item(conunter).Appearance.FillStyle.SecondColor = Color.Gold
                mySeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conunter = conunter + 1
            ElseIf (categoria.colorNivel = "verde") Then
                mySeries.Item(conunter).Appearance.FillStyle.MainColor = Color.LightGreen
                mySeries.Item(conunter).Appearance.FillStyle.SecondColor = Color.Green
                mySeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                conunter = conunter + 1
            Else
                conunter = conunter + 1
            End If


            ' The label is reset for each row, and a description with no qualifying word yields an
            ' empty label.
            Dim CategoriaAbreviado As String = ""
            Dim cadena() As String
            Dim Abreviado As String
            Dim CadenaAbreviado As String
            Dim i As Integer

            CadenaAbreviado = categoria.descripcionCategoria
            cadena = Split(CadenaAbreviado, " ")
            ' i counts every split token, including empty ones from repeated spaces, so extra
            ' spaces use up the four positions. For example, "Riesgo de Tecnologia Informatica"
            ' yields " Ries Tecn Info", because "de" is too short. A fifth word is ignored.
            For i = 0 To cadena.Length - 1
                'Se agrega al control solos los valores mayores a cero caracteres
                If cadena(i) <> "" Then
                    'Solo se toman las cuatro primeras palabras que tengan más de cuatro letras, abreviadas a cuatro
                    If i <= 3 Then
                        If cadena(i).Count > 4 Then
                            ' Remove(4) keeps the first four characters, and each kept piece is
                            ' prefixed with a space, so the label starts with a space.
                            Abreviado = cadena(i).Remove(4)
                            CategoriaAbreviado = CategoriaAbreviado + " " + Abreviado
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(CategoriaAbreviado)

        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Si no se usa estas 4 lineas(posicion), no se esperan los valores para rotarlo al angulo
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' With automatic positioning turned off, the labels sit at a fixed vertical offset of 20
        ' and are rotated to 290 degrees, so long labels slant instead of overlapping.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        'Se agrega la serie
        Chart1.Series.Add(mySeries)
    End Sub

End Class
