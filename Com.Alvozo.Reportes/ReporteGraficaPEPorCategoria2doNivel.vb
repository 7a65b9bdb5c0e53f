' Builds a Telerik report whose chart compares a PE percentage with an RR percentage for each
' category row, drawn as 100%-stacked bars. Callers set IdCategoriaBcp, IdMonitoreoBcp and
' IdPagina before the report renders. The chart's NeedDataSource handler reads these fields to
' pick the monitoring-service query (activities for 1, areas for 2) and its arguments. IdPagina is
' also copied into the report parameter of the same name, and the shared functions return
' localized captions from the resource strings. Each PE bar is colored by its value, and each
' x-axis label is an abbreviation of the row's name.
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReporteGraficaPEPorCategoria2doNivel
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Category and monitoring ids are passed unchanged to every service query in
    ''' Chart1_NeedDataSource, and they stay 0 until set.
    ''' </summary>
    Private _idCategoriaBcp As Integer
    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Chooses the query and the label source: 1 uses activities, 2 uses areas, and any other value
    ''' leaves the PE series out of the chart.
    ''' </summary>
    Private _idPagina As Integer

#Region "Properties"
    Public Property IdCategoriaBcp() As Integer
        Get
            Return Me._idCategoriaBcp
        End Get
        Set(ByVal value As Integer)
            Me._idCategoriaBcp = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            Me._idMonitoreoBcp = value
        End Set
    End Property

    ''' <summary>
    ''' The setter writes the report parameter first and then the field, so both carry the same
    ''' value after each set.
    ''' </summary>
    Public Property IdPagina() As Integer
        Get
            Return Me._idPagina
        End Get
        Set(ByVal value As Integer)
            'Titulo
            InicializarPagina(value)

            Me._idPagina = value
        End Set
    End Property

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Writes to the report parameter named IdPagina, which must exist in the report's parameter
    ''' collection.
    ''' </summary>
    Protected Sub InicializarPagina(ByVal IdPagina As Integer)
        ReportParameters("IdPagina").Value = IdPagina
    End Sub

#End Region

#Region "Constructor"
    Public Sub New()
        Me.InitializeComponent()
    End Sub

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Page 1 gets the activity caption, and every other value, 2 included, gets the
    ''' organizational-area caption.
    ''' </summary>
    Public Shared Function Categoria(ByVal IdPagina As Integer) As String
        Try
            If IdPagina = 1 Then
                Return String.Format(My.Resources.Idioma.Actividad)
            Else
                Return String.Format(My.Resources.Idioma.AreaOrganizacional)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
#End Region

#Region "Chart 1"
    ''' <summary>
    ''' Runs when the chart requests data, and it rebuilds both series and all axis labels on each
    ''' call.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Chart1.Legend.Visible = False

        '----------------------------------------------------CABECERA-----------------------------------------------
        Dim DtSeriePE As New ChartSeries


        'GET DATA SOURCE
        Chart1.Series.Clear()
        ' Clearing first keeps a repeated request from appending a second set of bars and labels.
        Chart1.PlotArea.XAxis.Clear()


        ' StackedBar100 scales each category so its stacked values fill the whole bar, so PE 30
        ' and RR 70 split the bar 30% / 70%.
        DtSeriePE.Type = ChartSeriesType.StackedBar100
        DtSeriePE.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopRight
        DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
        DtSeriePE.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim dsCategoria As DsCategoriaMonitoreoBcp

        Dim servicioMonitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        ' i indexes the item just added so its colors can be set, and it advances only inside a
        ' color branch.
        Dim i As Integer = 0

        If IdPagina = 1 Then
            dsCategoria = servicioMonitoreo.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

            For Each drCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoria.TblCategoriaMonitoreoBcp

                DtSeriePE.AddItem(Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE))

                ' Bands are red below 40, yellow below 80, and green below 100.01, and the first
                ' matching test wins: 39.5 is red, 55 is yellow, and 80 and 100 are green.
                If Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 40 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.Red
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                ElseIf 39 < Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) And Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 80 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                ElseIf 79 < Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) And Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 100.01 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                End If

                ' The label keeps only tokens longer than four characters among the first four
                ' space-separated tokens, cuts each to four characters and prefixes it with a
                ' space. For example, "Gestion de los Recursos Humanos" gives " Gest Recu",
                ' because "de" and "los" are too short and "Humanos" is the fifth token. Empty
                ' tokens from repeated spaces still use up one of the four positions, and a name
                ' with no qualifying token yields an empty label.
                Dim x As String = ""

                Dim txt As String = drCategoriaMonitoreoBcp.descripcionActividad
                Dim arr() As String = Split(txt, " ")
                For j As Integer = 0 To arr.Length - 1
                    If arr(j) <> "" Then
                        If j < 4 Then
                            If arr(j).Count > 4 Then
                                Dim a = arr(j).Remove(4)
                                x = x + " " + a
                            End If
                        End If
                    End If
                Next

                ' Added in the same loop as the bar item, so label n sits under bar n.
                Chart1.PlotArea.XAxis.AddItem(x)
            Next
            ' The series is attached only after every item has been added and colored.
            Chart1.Series.Add(DtSeriePE)
        ElseIf IdPagina = 2 Then
            dsCategoria = servicioMonitoreo.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

            For Each drCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoria.TblCategoriaMonitoreoBcp

                DtSeriePE.AddItem(Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE))

                If Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 40 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.Red
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                ElseIf 39 < Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) And Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 80 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                ElseIf 79 < Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) And Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajePE) < 100.01 Then
                    DtSeriePE.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    DtSeriePE.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                    DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    i = i + 1
                End If


                ' Same abbreviation as in the activity branch, applied to the area name.
                Dim x As String = ""

                Dim txt As String = drCategoriaMonitoreoBcp.nombreArea
                Dim arr() As String = Split(txt, " ")
                For j As Integer = 0 To arr.Length - 1
                    If arr(j) <> "" Then
                        If j < 4 Then
                            If arr(j).Count > 4 Then
                                Dim a = arr(j).Remove(4)
                                x = x + " " + a
                            End If
                        End If
                    End If
                Next


                Chart1.PlotArea.XAxis.AddItem(x)
            Next
            Chart1.Series.Add(DtSeriePE)
        End If

        '----------------------------OTRA LINEA DE VALORES------------------------------------------------

        DtSeriePE = New ChartSeries

        ' The second series stacks with the first by position, so bar n pairs row n's PE and RR
        ' values. This pairing holds only while the repeated query returns the rows in the same
        ' order.
        DtSeriePE.Type = ChartSeriesType.StackedBar100


        ' The series-wide pale fill sets the RR segment apart from the per-item band colors of the
        ' PE segment.
        DtSeriePE.Appearance.FillStyle.MainColor = Color.Snow
        DtSeriePE.Appearance.FillStyle.SecondColor = Color.AliceBlue

        DtSeriePE.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopRight


        DtSeriePE.Appearance.TextAppearance.TextProperties.Color = Color.Black


        DtSeriePE.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        ' Repeats the query chosen above, and for any other IdPagina this series stays empty but
        ' is still added.
        If IdPagina = 1 Then
            dsCategoria = servicioMonitoreo.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

            For Each drCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoria.TblCategoriaMonitoreoBcp
                DtSeriePE.AddItem(Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajeRR))
            Next
        ElseIf IdPagina = 2 Then
            dsCategoria = servicioMonitoreo.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)

            For Each drCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategoria.TblCategoriaMonitoreoBcp
                DtSeriePE.AddItem(Convert.ToDouble(drCategoriaMonitoreoBcp.porcentajeRR))
            Next
        End If

        '-------title----------
        Chart1.PlotArea.XAxis.AutoScale = False

        ' With AutoScale off, the axis shows the items added above instead of generated ticks.
        ' Labels are placed by hand 20 units down and rotated to 290 degrees so long names slant.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290


        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added after the PE series, so it forms the second segment of each stacked bar.
        Chart1.Series.Add(DtSeriePE)
    End Sub

#End Region
End Class
