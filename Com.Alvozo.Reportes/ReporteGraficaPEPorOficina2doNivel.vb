' Builds a chart for one office within one monitoring run, plotting two percentages per activity
' or per category. Callers set IdOficina, IdMonitoreoBcp and IdPagina before rendering. IdPagina
' also writes the report parameter of the same name and selects the data: 1 means activities and 2
' means categories. When Chart1 asks for data, the handler fetches rows from the service found
' through LogicaNegocio.LocalizadorServicios. It adds a series of porcentajePE values, colored per
' item, with a shortened x-axis label per row, then a second plain series of porcentajeRR values
' from a second fetch.
Public Partial Class ReporteGraficaPEPorOficina2doNivel
    Inherits Telerik.Reporting.Report

    Private _idOficina As Integer

    ''' <summary>
    ''' Read by the chart handler to pick the office whose rows are queried, so it must be set
    ''' before the report renders.
    ''' </summary>
    Public Property IdOficina() As Integer
        Get
            Return _idOficina
        End Get
        Set(ByVal value As Integer)
            _idOficina = value
        End Set
    End Property


    Private _idMonitoreoBcp As Integer

    ''' <summary>
    ''' Passed with IdOficina to both service queries in the chart handler, so it must be set before
    ''' rendering.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property


    Private _idPagina As Integer

    Public Property IdPagina() As Integer
        Get
            Return _idPagina
        End Get
        Set(ByVal value As Integer)

            ' Keeps the report parameter IdPagina in step with the property, so report expressions
            ' see the same page number the chart handler uses.
            InicializarPagina(value)

            _idPagina = value
        End Set
    End Property

    Protected Sub InicializarPagina(ByVal IdPagina As Integer)

        Me.ReportParameters("IdPagina").Value = IdPagina

    End Sub

    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Returns the Actividad resource text for page 1 and the Categoria text for any other number;
    ''' String.Format is given only the format text, with no arguments.
    ''' </summary>
    Public Shared Function Oficina(ByVal IdPagina As Integer) As String
        Try
            If IdPagina = 1 Then
                Return String.Format(My.Resources.Idioma.Actividad)
            Else
                Return String.Format(My.Resources.Idioma.Categoria)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Returns the PorcCumplimientoReq resource text; it takes no page number, so the caption is
    ''' the same on both pages.
    ''' </summary>
    Public Shared Function CumplPE() As String

        Return My.Resources.Idioma.PorcCumplimientoReq

    End Function

    ''' <summary>
    ''' Rebuilds all series and x-axis labels on each call; the PE series is added first, but only
    ''' for pages 1 and 2, and the RR series is always added last.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False

        Dim chartSeries As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing both collections first keeps a repeated NeedDataSource call from stacking old
        ' items and labels onto the new ones.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        chartSeries.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

        chartSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        chartSeries.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        Dim nombreitem As String
        Dim servicio As LogicaNegocio.BCP.IMonitoreoBcp = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)
        ' Page 1 reads activity rows and page 2 reads category rows; any other page number skips
        ' both blocks, so this first series is never added to the chart.
        If IdPagina = 1 Then
            With servicio.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)

                ' j is the index of the item just added, so each color lands on that item; it
                ' advances only when one of the three ranges matched.
                Dim j As Integer = 0
                For Each _row As LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In .TblOficinaMonitoreoBcp
                    chartSeries.AddItem(Convert.ToDouble(_row.porcentajePE))
                    ' Color bands by porcentajePE: 35 is red, 65 is yellow (above 39 and below
                    ' 80), and 92 is green (above 79 and below 100.01).
                    If Convert.ToDouble(_row.porcentajePE) < 40 Then
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.Red
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.DarkRed
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    ElseIf 39 < Convert.ToDouble(_row.porcentajePE) And Convert.ToDouble(_row.porcentajePE) < 80 Then
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.Yellow
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.Gold
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    ElseIf 79 < Convert.ToDouble(_row.porcentajePE) And Convert.ToDouble(_row.porcentajePE) < 100.01 Then ' 80,100
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.LightGreen
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.Green
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    End If
                    ' The label keeps only words among the first four positions that are longer
                    ' than four characters, cut to four. For example, "Gestion de Pagos a
                    ' Proveedores" gives " Gest Pago" with a leading space, since "de" and "a" are
                    ' too short and "Proveedores" is fifth. Empty entries from repeated spaces
                    ' still use up a position.
                    Dim textoItem As String = ""
                    nombreitem = _row.descripcionActividad
                    Dim nombretemp As String() = Split(nombreitem, " ")

                    For k As Integer = 0 To nombretemp.Length - 1
                        If nombretemp(k) <> "" Then
                            If (k < 4 AndAlso nombretemp(k).Count > 4) Then
                                Dim var As String = nombretemp(k).Remove(4)
                                textoItem = textoItem & " " & var
                            End If
                        End If
                    Next
                    ' One axis label per row, added in the same order as the series items, so
                    ' label index matches item index.
                    Me.Chart1.PlotArea.XAxis.AddItem(textoItem)
                Next

            End With
            Me.Chart1.Series.Add(chartSeries)
        ElseIf IdPagina = 2 Then
            ' Same steps as page 1, but over category rows, with labels taken from
            ' descripcionCategoria.
            With servicio.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)

                Dim j As Integer = 0
                For Each _row As LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In .TblOficinaMonitoreoBcp
                    chartSeries.AddItem(Convert.ToDouble(_row.porcentajePE))
                    If Convert.ToDouble(_row.porcentajePE) < 40 Then
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.Red
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.DarkRed
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    ElseIf 39 < Convert.ToDouble(_row.porcentajePE) And Convert.ToDouble(_row.porcentajePE) < 80 Then
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.Yellow
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.Gold
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    ElseIf 79 < Convert.ToDouble(_row.porcentajePE) And Convert.ToDouble(_row.porcentajePE) < 100.01 Then ' 80,100
                        chartSeries(j).Appearance.FillStyle.MainColor = Color.LightGreen
                        chartSeries(j).Appearance.FillStyle.SecondColor = Color.Green
                        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                        j = j + 1
                    End If
                    Dim textoItem As String = ""
                    nombreitem = _row.descripcionCategoria
                    Dim nombretemp As String() = Split(nombreitem, " ")

                    For k As Integer = 0 To nombretemp.Length - 1
                        If nombretemp(k) <> "" Then
                            If (k < 4 AndAlso nombretemp(k).Count > 4) Then
                                Dim var As String = nombretemp(k).Remove(4)
                                textoItem = textoItem & " " & var
                            End If
                        End If
                    Next

                    Me.Chart1.PlotArea.XAxis.AddItem(textoItem)
                Next

            End With
            Me.Chart1.Series.Add(chartSeries)
        End If

        ' A new series object, so the second set of values does not take the per-item colors set
        ' above; all its items share one fill.
        chartSeries = New Telerik.Reporting.Charting.ChartSeries()
        chartSeries.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

        chartSeries.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        chartSeries.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        chartSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        chartSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        chartSeries.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        ' The service is called again with the same page, office and monitoring run. The RR values
        ' line up with the PE items and axis labels only if this call returns the same rows in the
        ' same order.
        If IdPagina = 1 Then
            With servicio.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)

                For Each _row As LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In .TblOficinaMonitoreoBcp
                    chartSeries.AddItem(Convert.ToDouble(_row.porcentajeRR))
                Next

            End With
        ElseIf IdPagina = 2 Then

            With servicio.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)

                For Each _row As LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In .TblOficinaMonitoreoBcp
                    chartSeries.AddItem(Convert.ToDouble(_row.porcentajeRR))
                Next

            End With

        End If


        ' Automatic scaling and label positioning are turned off so the per-row labels added above
        ' are shown, placed at Y 20 and rotated 290 degrees.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added after the PE series, so it is the second series for pages 1 and 2, and the only
        ' series, with no items, for any other page number.
        Me.Chart1.Series.Add(chartSeries)

    End Sub

End Class
