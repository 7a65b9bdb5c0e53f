Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Collections.Generic
Imports Telerik.Reporting.Charting
Imports System.Linq

Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoGeneralRITotalAmenazasPorAreas
    Inherits Telerik.Reporting.Report


    Private _idEmpresa As Integer
    Private _idTipoProceso As Integer

#Region "Atributos"
    ''' <summary>
    ''' Id de la empresa a la que se le va a generar el reporte, valor de catálogo.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Id del tipo de proceso por el que se filtrará el reporte, valor de catálogo.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property
#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' Método que obtiene la cadena que representa descriptivamente el total de amenazas en el sistema.
    ''' </summary>
    ''' <returns>cadena que corresponde a "Número de amenazas"</returns>
    ''' <remarks></remarks>
    Public Shared Function TotalAmenazas() As String

        ' The designer binds this function as "=TotalAmenazas()" for the rotated side title. It
        ' must stay Public Shared under this name.
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Método que obtiene la cadena que representa descriptivamente las áreas que se mostrarán en el reporte.
    ''' </summary>
    ''' <returns>Cadena que corresponde a "Áreas organizacionales"</returns>
    ''' <remarks>Se hace ya que al no tabular los resultados de la consulta no puede obtenerse el contexto que se requiere</remarks>
    Public Shared Function Area() As String

        ' The designer binds this function as "=Area()" for the caption under the chart. The same
        ' naming rule applies.
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function

#End Region

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the telerik Reporting Designer.
        InitializeComponent()
    End Sub

#Region "Métodos privados"

    ''' <summary>
    ''' Método que se ejecuta en la generación de la gráfica para construir la gráfica de acuerdo a los datos capturados.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Si el parámetro IdTipoProceso es distinto de cero se filtran los datos por tipo de proceso y empresa,
    ''' en caso contrario se obtienen los datos generales de la empresa.</remarks>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        'SE ESTABLECE LAS PROPIEDADES DE LA GRÁFICA      
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Me.Chart1.Legend.Visible = False


        ' Se establece el tipo de grafica, grafica de barras. 
        Dim barSeries1 As New ChartSeries()

        ' se limpian las listas para que se modifiquen desde el principio
        Chart1.Series.Clear()
        ' Both lists are cleared so bars and labels do not pile up if the event is raised again.
        Chart1.PlotArea.XAxis.Clear()


        'SE ESTABLECE LAS PROPIEDADES DE APARIENCIA DE LA GRÁFICA
        barSeries1.Type = ChartSeriesType.Bar


        'Primera muestra de que barras 
        barSeries1.Appearance.FillStyle.MainColor = Color.LightBlue
        barSeries1.Appearance.FillStyle.SecondColor = Color.Blue

        barSeries1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        barSeries1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        barSeries1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        Dim dsConsolidado As DsAreaOrganizacional
        Dim controladorConsolidadoRiesgoInherente As IConsolidadoRiesgoInherente

        controladorConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)


        ' An IdTipoProceso of zero means no process-type filter, so the query covers the whole
        ' company.
        If Me.IdTipoProceso <> 0 Then
            dsConsolidado = controladorConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(Me.IdTipoProceso, Me.IdEmpresa)
        Else
            dsConsolidado = controladorConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(Me.IdEmpresa)
        End If

        For Each renglon As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsConsolidado.TblAreaOrganizacional.Rows

            ' TotalAmenazas is converted to Double because the bar series takes numeric values.
            barSeries1.AddItem(CType(renglon.TotalAmenazas, Double))


            Dim Nombre_AreaC As String
            Nombre_AreaC = ""


            Dim Nombre_Area As String
            Nombre_Area = renglon.nombreArea
            ' With no delimiter given, Split breaks the name on spaces.
            Dim palabras As String() = Split(Nombre_Area)

            Dim Nombre As String
            Dim i As Integer

            For i = 0 To (palabras.Length - 1)
                ' Split gives empty entries for repeated spaces, and they are skipped here. They
                ' still use an index, so the i < 4 limit counts positions in the split array, not
                ' real words.
                If palabras(i) <> "" Then
                    If i < 4 Then
                        ' Only words longer than four characters are kept, each cut to its first
                        ' four letters. Shorter words are dropped. For example, "Recursos Humanos
                        ' de Finanzas" becomes " Recu Huma Fina", with a leading space. The label
                        ' is empty if no word qualifies.
                        If palabras(i).Count > 4 Then
                            Nombre = palabras(i).Remove(4)
                            Nombre_AreaC = Nombre_AreaC + " " + Nombre
                        End If


                    End If

                End If
            Next

            ' One axis label is added per row, in the same order as the bar items, so label n sits
            ' under bar n.
            Chart1.PlotArea.XAxis.AddItem(Nombre_AreaC)
        Next


        'SE ESTABLECE LAS PROPIEDADES DE LOS EJES DE LA GRÁFICA Y SE LLENA CON LAS CADENAS DE CARACTERES SELECCIONADOS PREVIAMENTE
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        'SE AÑADE LA SERIE DE BARRAS A LA GRÁFICA
        Chart1.Series.Add(barSeries1)

    End Sub

#End Region

End Class
