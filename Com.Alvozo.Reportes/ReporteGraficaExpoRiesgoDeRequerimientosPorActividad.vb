' Builds a bar chart for a Telerik report showing the risk-exposure weighting of each category
' linked to the requirements of one critical activity within a business-continuity monitoring. The
' caller sets IdMonitoreoBcp and IdActividadCritica before rendering. When the chart asks for
' data, it queries the category DAO with those ids. It then draws one bar per returned row, each
' with an abbreviated category label. IdEmpresa is only passed on to a report parameter and is not
' used by the chart query.
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Collections.Generic
Imports System.Drawing
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReporteGraficaExpoRiesgoDeRequerimientosPorActividad
    Inherits Telerik.Reporting.Report

#Region "Inicialización"

    ''' <summary>
    ''' Sets DataSource to Nothing after designer setup, so the report itself is not bound to data
    ''' and the chart loads its own rows in its NeedDataSource handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Report Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        DataSource = Nothing

    End Sub

#End Region 'Inicialización

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Writes the value into the IdEmpresa report parameter before storing it, so the
            ' parameter and the property hold the same id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    'El id de un monitoreo específico generado por negocio
    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Read only by the chart handler as the monitoring filter; the field starts at zero, so it
    ''' must be set before the report renders.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    'El id de la actividad critica seleccionada por el usuario
    Private _idActividadCritica As Integer
    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            _idActividadCritica = value
        End Set
    End Property


    ''' <summary>
    ''' Both shared functions return localized text from the Idioma resources; this one returns the
    ''' Categorias entry.
    ''' </summary>
    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function


    ''' <summary>
    ''' Rebuilds the whole chart on every data request: it styles the legend and series, loads the
    ''' rows, adds one bar and one axis label per row, colors the bars, then attaches the series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right

        Chart1.Legend.Visible = False

        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------

        Dim series As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing first keeps a repeated NeedDataSource call from stacking a second series or
        ' duplicate axis labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        series.Name = My.Resources.Idioma.TipoArea
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        '
        series.Appearance.FillStyle.MainColor = Color.YellowGreen
        series.Appearance.FillStyle.SecondColor = Color.Green
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Left
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim daoCategorias As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)
        Dim dsCategorias As DsCategoriaMonitoreoBcp = daoCategorias.ConsultarFactorExpoDeCategoriasSegunReqDeActividad(IdMonitoreoBcp, IdActividadCritica)
        ' Bars and axis labels are added in the same loop, so the Nth label lines up with the Nth
        ' bar by position.
        For Each valor As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategorias.TblCategoriaMonitoreoBcp
            series.AddItem(Convert.ToDouble(valor.ponderacionExpoRiesgo))
            Dim ConcatenarCadena As String = ""
            'Obtnemos la descripcion de la categoria del row
            Dim categoria As String = valor.descripcionCategoria
            'Separamos las palabras cuando habia un espacio en blanco entre ellas
            Dim words() As String = Split(categoria, " ", -1)
            'Bucle para acortar a 4 caracteres las primeras cuatro palabras
            For i As Integer = 0 To words.Length - 1
                ' Only words at indices 0 to 3 that are longer than four characters are kept, cut
                ' to four characters; shorter words are dropped. For example, "Gestion de Recursos
                ' Humanos" becomes " Gest Recu Huma", with a leading space.
                If words(i) <> "" Then
                    If i < 4 Then
                        If words(i).Count > 4 Then
                            Dim abreviatura As String = words(i).Remove(4)
                            ConcatenarCadena = ConcatenarCadena + " " + abreviatura
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(ConcatenarCadena)
        Next
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------

        'defincion colores
        Dim colores = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colores2 = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        Dim contador As Integer = 0
        For Each item In series.Items
            ' Resets the index once it passes 8, so the nine color pairs repeat: the tenth bar
            ' reuses the first pair.
            If contador > 8 Then
                contador = 0
            End If
            item.Appearance.FillStyle.MainColor = colores(contador)
            item.Appearance.FillStyle.SecondColor = colores2(contador)
            contador = contador + 1
        Next

        '-----------------------------------------------------------------------

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 25
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' Turning off auto-scale makes the axis show the label items added manually above instead
        ' of generated values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after its items are colored, and after the axis has been
        ' configured.
        Chart1.Series.Add(series)

        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------


    End Sub

End Class
