' Builds a Telerik report whose chart shows one bar per area of a BCP monitoring, sized by the
' area's exposure weighting and labelled with a shortened area name. Setting IdEmpresa writes the
' report parameter right away. IdMonitoreoBcp is only stored, and the chart reads it in its
' NeedDataSource handler, so it must be set before the report renders.
Imports Com.Alvozo.Dominio
Imports Com.Alvozo.Controladores
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteGraficaFactorExpoDeAreasPorCategoria
    Inherits Telerik.Reporting.Report

#Region "Atributos"
    Private _idEmpresa As Int32
    Private _idMonitoreoBcp As Integer
    Private _idCategoriaBcp As Integer
#End Region

#Region "Constructores"
    Public Sub New()
        InitializeComponent()
        ' The report itself gets no data source; the chart loads its own rows in
        ' Chart1_NeedDataSource.
        MyBase.DataSource = Nothing
    End Sub
#End Region


#Region "Propiedades"
    Public Property IdEmpresa As Int32
        Set(value As Int32)
            ' Writes the parameter before storing the field, which relies on a parameter named
            ' IdEmpresa being defined by InitializeComponent.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    Protected Sub InicializarEmpresa(IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Property IdMonitoreoBcp As Integer
        Set(value As Integer)
            _idMonitoreoBcp = value
        End Set
        Get
            Return _idMonitoreoBcp
        End Get
    End Property
    Public Property IdCategoriaBcp As Integer
        Set(value As Int32)
            _idCategoriaBcp = value
        End Set
        Get
            Return _idCategoriaBcp
        End Get
    End Property

#End Region

#Region "Métodos"
    ''' <summary>
    ''' Returns a text from the Idioma resources, so the label follows the current UI culture.
    ''' </summary>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function

    ''' <summary>
    ''' Returns the PorcCumplimientoReq resource text, not a resource named after exposure.
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
#Region "Grafica"
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = 512
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' Two parallel nine-slot palettes (indexes 0 to 8). The bar at palette index j takes
        ' colorPrincipal(j) as its main colour and colorSecundario(j) as its second colour.
        Dim colorPrincipal(8) As Color
        colorPrincipal(0) = Color.PaleGreen
        colorPrincipal(1) = Color.LightBlue
        colorPrincipal(2) = Color.LightYellow
        colorPrincipal(3) = Color.Honeydew
        colorPrincipal(4) = Color.Plum
        colorPrincipal(5) = Color.Lavender
        colorPrincipal(6) = Color.Beige
        colorPrincipal(7) = Color.GhostWhite
        colorPrincipal(8) = Color.SeaGreen

        Dim colorSecundario(8) As Color
        colorSecundario(0) = Color.MediumSeaGreen
        colorSecundario(1) = Color.DodgerBlue
        colorSecundario(2) = Color.Yellow
        colorSecundario(3) = Color.DarkSeaGreen
        colorSecundario(4) = Color.Orchid
        colorSecundario(5) = Color.Gray
        colorSecundario(6) = Color.Khaki
        colorSecundario(7) = Color.CadetBlue
        colorSecundario(8) = Color.LightSeaGreen

        ' Clears old series and axis items so that a repeated NeedDataSource call does not stack
        ' up bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.TipoArea
        serie.Type = 1

        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = 32
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = 0

        Dim daoAreaMonitoreoBcp As Alvozo.AccesoDatos.PlanContinuidadNegocio.IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim recorte As String
        Dim dsArea As LogicaNegocio.DsAreaMonitoreoBcp
        ' Each row adds one bar and, in the same pass, one X-axis label, so labels stay aligned
        ' with bars in dataset order.
        dsArea = daoAreaMonitoreoBcp.ConsultarFactorExpoDeAreas(Me.IdMonitoreoBcp)
        Dim nombreNew As String

        Dim j As Integer
        Dim i As Integer
        Dim nombreArea As String
        Dim arreglo() As String
        For Each row As LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dsArea.TblAreaMonitoreoBcp
            serie.AddItem(Convert.ToDouble(row.ponderacionExpoRiesgo))
            nombreNew = ""
            nombreArea = row.nombreArea
            ' The label keeps only the first four space-separated pieces, drops pieces of four
            ' characters or fewer, and cuts the rest to four characters with a leading space. For
            ' example, "Recursos Humanos de la Empresa" gives " Recu Huma", because "de" and "la"
            ' are too short and "Empresa" is the fifth piece. A name made only of short words gets
            ' an empty label.
            arreglo = Split(nombreArea, " ")
            For i = 0 To arreglo.Length - 1
                If arreglo(i) <> "" AndAlso i < 4 Then
                    If arreglo(i).Count > 4 Then
                        recorte = arreglo(i).Remove(4)
                        nombreNew = nombreNew & " " & recorte
                    End If
                End If
            Next i
            Chart1.PlotArea.XAxis.AddItem(nombreNew)
        Next
        ''Contador para el recorrido de los colores
        j = 0
        For Each item In serie.Items
            ' Wraps the palette index, so bars 0 to 8 get colours 0 to 8 and bar 9 starts again at
            ' colour 0.
            If j > 8 Then
                j = 0
            End If
            item.Appearance.FillStyle.MainColor = colorPrincipal(j)
            item.Appearance.FillStyle.SecondColor = colorSecundario(j)
            j = j + 1
        Next
        ' Turns automatic label placement off and sets a fixed Y offset of 20 and a 290-degree
        ' rotation, so long labels slant under the bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = 0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = 1
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is added only after every item has its colours.
        Chart1.Series.Add(serie)
    End Sub

#End Region 
#End Region

End Class
