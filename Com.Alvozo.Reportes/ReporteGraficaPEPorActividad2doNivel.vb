' Builds a Telerik bar chart for one critical activity within one monitoring (IdMonitoreoBcp),
' with one axis position per row returned by the monitoring service, listed by area when IdPagina
' is 1 or by category when it is 2. Callers set IdActividadCritica, IdMonitoreoBcp and IdPagina
' before the chart asks for data, and the IdPagina setter also copies the value into the report's
' IdPagina parameter. When Chart1 raises NeedDataSource, the handler queries the service, fills a
' threshold-coloured porcentajePE series with abbreviated axis labels, then queries again to fill
' a uniformly coloured porcentajeRR series.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPEPorActividad2doNivel
    Inherits Telerik.Reporting.Report

#Region " Atributos "
    Private _idActividadCritica As Integer
    Private _idMonitoreoBcp As Integer
    Private _idPagina As Integer
#End Region

#Region " Propiedades "
    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            _idActividadCritica = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    Public Property IdPagina() As Integer
        Get
            Return _idPagina
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so if setting it throws, _idPagina
            ' keeps its previous value.
            InicializarPagina(value)
            _idPagina = value
        End Set
    End Property


    Protected Sub InicializarPagina(ByVal IdPagina As Integer)
        Me.ReportParameters("IdPagina").Value = IdPagina

    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Returns the localized axis caption: AreaOrganizacional when IdPagina is 1, Categorias for
    ''' any other value, including 0 or 3, even though the chart only loads data for pages 1 and 2.
    ''' </summary>
    Public Shared Function Actividad(ByVal IdPagina As Integer) As String

        Dim titulo As String

        Try
            If IdPagina = 1 Then
                titulo = String.Format(My.Resources.Idioma.AreaOrganizacional)
                Return titulo
            Else
                titulo = String.Format(My.Resources.Idioma.Categorias)
                Return titulo
            End If

        Catch ex As Exception
            Throw ex

        End Try


    End Function


    ''' <summary>
    ''' Localized caption for the compliance percentage, read straight from the resources.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    ''' <summary>
    ''' Rebuilds the chart on every data request, clearing existing series and axis items so
    ''' repeated renders do not pile up bars or labels. Only IdPagina 1 and 2 load data; for any
    ''' other value the first series is never added and the second is added empty.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim Actividad As DsActividadMonitoreo

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim pe As New Telerik.Reporting.Charting.ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        pe.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        pe.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
        pe.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        ' The service is resolved through the locator on each call and cast to IMonitoreoBcp,
        ' which throws if the registered object does not implement that interface.
        Dim monitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        ' cont is the index of the next bar in pe to colour, and it moves forward only when one of
        ' the three bands below matches.
        Dim cont As Integer

        cont = 0

        If IdPagina = 1 Then
            Actividad = monitoreoBcp.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)

            For Each r As DsActividadMonitoreo.TblActividadMonitoreoRow In Actividad.TblActividadMonitoreo

                pe.AddItem(Convert.ToDouble(r.porcentajePE))
                ' Bands are checked in order: below 40 is red, above 39 and below 80 yellow, above
                ' 79 and below 100.01 green. So 39.5 is already red at the first test, 79.5 is
                ' yellow and 100 is green.
                If Convert.ToDouble(r.porcentajePE) < 40 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.Red
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.DarkRed
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1

                ElseIf 39 < Convert.ToDouble(r.porcentajePE) And Convert.ToDouble(r.porcentajePE) < 80 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.Yellow
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.Gold
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1
                ElseIf 79 < Convert.ToDouble(r.porcentajePE) And Convert.ToDouble(r.porcentajePE) < 100.01 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.Green
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1
                End If

                ' Short label: of the first four words, only those longer than four characters are
                ' kept, cut to four characters and each prefixed with a space. "Gestion de
                ' Recursos Humanos" gives " Gest Recu Huma", and a name made only of short words
                ' gives an empty label.
                Dim b As String = ""
                Dim d As String() = Split(r.nombreArea, " ")
                Dim i As Integer

                Dim palabraCorta As String

                For i = 0 To d.Length - 1
                    If d(i) <> "" AndAlso i < 4 AndAlso d(i).Count > 4 Then
                        palabraCorta = d(i).Remove(4)
                        b = b & " " & palabraCorta
                    End If
                Next

                ' One label per row keeps the axis labels in step with the bars added to pe in the
                ' same pass.
                Chart1.PlotArea.XAxis.AddItem(b)

            Next
            Chart1.Series.Add(pe)

        ElseIf IdPagina = 2 Then
            ' Same steps as the area branch, but rows are per category and labels come from
            ' descripcionCategoria.
            Actividad = monitoreoBcp.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)

            For Each r As DsActividadMonitoreo.TblActividadMonitoreoRow In Actividad.TblActividadMonitoreo
                pe.AddItem(Convert.ToDouble(r.porcentajePE))
                If Convert.ToDouble(r.porcentajePE) < 40 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.Red
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.DarkRed
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1

                ElseIf 39 < Convert.ToDouble(r.porcentajePE) And Convert.ToDouble(r.porcentajePE) < 80 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.Yellow
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.Gold
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1
                ElseIf 79 < Convert.ToDouble(r.porcentajePE) And Convert.ToDouble(r.porcentajePE) < 100.01 Then
                    pe.Item(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                    pe.Item(cont).Appearance.FillStyle.SecondColor = Color.Green
                    pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    cont = cont + 1
                End If

                Dim b As String = ""
                Dim d As String() = Split(r.descripcionCategoria, " ")
                Dim i As Integer

                Dim palabraCorta As String


                For i = 0 To d.Length - 1
                    If d(i) <> "" AndAlso i < 4 AndAlso d(i).Count > 4 Then
                        palabraCorta = d(i).Remove(4)
                        b = b & " " & palabraCorta
                    End If
                Next

                Chart1.PlotArea.XAxis.AddItem(b)

            Next
            Chart1.Series.Add(pe)
        End If


        ' Second series: porcentajeRR for the same rows in the same order, fetched again from the
        ' service instead of reusing Actividad, so each axis position gets one bar from each
        ' series.
        pe = New Telerik.Reporting.Charting.ChartSeries
        pe.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        pe.Appearance.FillStyle.MainColor = Color.Snow
        pe.Appearance.FillStyle.SecondColor = Color.AliceBlue
        pe.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        pe.Appearance.TextAppearance.TextProperties.Color = Color.Black
        pe.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        If IdPagina = 1 Then
            Actividad = monitoreoBcp.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)

            For Each r As DsActividadMonitoreo.TblActividadMonitoreoRow In Actividad.TblActividadMonitoreo
                pe.AddItem(Convert.ToDouble(r.porcentajeRR))
            Next

        ElseIf IdPagina = 2 Then
            Actividad = monitoreoBcp.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)

            For Each r As DsActividadMonitoreo.TblActividadMonitoreoRow In Actividad.TblActividadMonitoreo
                pe.AddItem(Convert.ToDouble(r.porcentajeRR))
            Next

        End If
        ' With AutoScale off, the axis shows the labels added by hand above instead of generating
        ' its own.
        Chart1.PlotArea.XAxis.AutoScale = False


        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are positioned manually 20 units down and rotated 290 degrees, with automatic
        ' placement disabled so these values take effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0#
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' Added after the first series, so the porcentajeRR bars are the second series at every
        ' axis position.
        Chart1.Series.Add(pe)

    End Sub

End Class
