' Draws one bar per office showing its norm-compliance percentage for one audit plan and area,
' with rows taken from the audit service found at run time. When the chart raises NeedDataSource,
' the handler clears earlier content and builds one series with one item and one shortened axis
' label per office row. It then colors the items from two fixed palettes and sets the axis label
' layout. IdPlanAuditoria and IdArea must be set before the chart asks for data, since they are
' the query's only filters.
Imports Telerik.Reporting.Charting
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports System.Linq
Imports Com.Alvozo.LogicaNegocio

Public Class ReporteGraficaCumplNormaPorOficina
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Passed with IdArea to the compliance query; left unset, it is sent as zero.
    ''' </summary>
    Public Property IdPlanAuditoria As Integer
    Public Property IdArea As Integer

    Public Sub New()
        ' This constructor is used when the report is opened from the designer or declaratively.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Shared, so it can be called without a report instance; returns the localized caption from
    ''' the resources.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoNorma
    End Function

    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficinas
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim i As Integer
        Dim j As Integer

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)

        Chart1.Legend.Visible = False

        Dim serie1 As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items first keeps a repeated data request from stacking new
        ' bars and labels onto the old ones.
        Chart1.Series.Clear()
        'clear the categories
        Chart1.PlotArea.XAxis.Clear()


        serie1.Name = My.Resources.Idioma.TipoArea
        serie1.Type = CType(1, ChartSeriesType)
        serie1.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie1.Appearance.FillStyle.SecondColor = Color.Green
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Styles.AlignedPositions)
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim auditoriaSGR As IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim dsOficinas As DsOficinaAuditoria
        dsOficinas = auditoriaSGR.ConsultarPorcentajeCumplimientoNormasPorOficinas(IdPlanAuditoria, IdArea)

        For Each oProteccion As DsOficinaAuditoria.TblOficinaAuditoriaRow In dsOficinas.TblOficinaAuditoria
            ' One field gives both the plotted value, converted to Double, and the item's label.
            ' Items and axis labels are added in row order, so they match by position.
            serie1.AddItem(Convert.ToDouble(oProteccion.proteccionExistenteAuditoria), oProteccion.proteccionExistenteAuditoria)
            Dim nombreOficina As String = ""
            Dim cadena As String = oProteccion.nombreOficina

            Dim componentes As String()
            Dim NombreOficinaTruncado As String
            ' Splitting on single spaces yields empty pieces for doubled spaces; these are skipped
            ' but still count toward the four-position limit below.
            componentes = Split(cadena, " ")

            For j = 0 To componentes.Length - 1
                If (componentes(j) = "") Then
                Else
                    ' Only the first four pieces are looked at. Of those, only pieces longer than
                    ' four characters are kept, cut to their first four; shorter words vanish. For
                    ' "Sede Principal Zona Norte Centro" this gives " Prin Nort", with a leading
                    ' space, and a name with no long word yields an empty label.
                    If (j < 4) Then
                        If componentes(j).Count > 4 Then
                            NombreOficinaTruncado = componentes(j).Remove(4)
                            nombreOficina = nombreOficina & " " & NombreOficinaTruncado

                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nombreOficina)
        Next

        i = 0


        ' Both arrays must keep nine entries, because i indexes both and is reset past 8.
        Dim arrColors As System.Drawing.Color() = {System.Drawing.Color.DarkCyan, System.Drawing.Color.Maroon, System.Drawing.Color.Purple, System.Drawing.Color.DarkRed, System.Drawing.Color.Khaki, System.Drawing.Color.DodgerBlue, System.Drawing.Color.DarkMagenta, System.Drawing.Color.MediumVioletRed, System.Drawing.Color.SeaGreen}
        Dim arrColor2 As System.Drawing.Color() = {System.Drawing.Color.MediumAquamarine, System.Drawing.Color.Chocolate, System.Drawing.Color.MediumPurple, System.Drawing.Color.Red, System.Drawing.Color.FloralWhite, System.Drawing.Color.DeepSkyBlue, System.Drawing.Color.Orchid, System.Drawing.Color.MediumOrchid, System.Drawing.Color.LightSeaGreen}

        ' Items take the nine color pairs in turn, so the tenth item reuses the first pair.
        For Each item As ChartSeriesItem In serie1.Items

            If i > 8 Then
                i = 0
            End If
            item.Appearance.FillStyle.MainColor = arrColors(i)
            item.Appearance.FillStyle.SecondColor = arrColor2(i)
            i = i + 1


        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = 0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' With AutoScale off, the axis shows the labels added in the loop rather than generated
        ' values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie1)

    End Sub

End Class
