' Builds a report of consolidated residual risk, grouped by risk category, for one company and
' optionally for one macroprocess type. Setting IdEmpresa or IdTipoMacroproceso stores the value
' and also copies it into the report parameter of the same name. At render time, the report's
' NeedDataSource handler and the handlers for its two charts read those properties, so both must
' be set before the report is processed. Each handler queries the residual-risk consolidation
' service on its own, using the per-type query when IdTipoMacroproceso is nonzero and the general
' query when it is zero. Shared functions return localized captions and text built from lookups of
' the company and the macroprocess type.
Imports System.Collections.Generic
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteConsolidadoGralRRPorCategorias
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource during processing, which is
        ' where the data is actually loaded.
        DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Backing field for IdEmpresa. It is read by every data handler below as the company filter.
    ''' </summary>
    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so after the setter both
            ' hold the same company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>
    ''' Zero here means no macroprocess filter. Every query and the title then fall back to their
    ''' general, all-types variants.
    ''' </summary>
    Dim _idTipoMacroproceso As Integer
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter is looked up by name, so the name must match a parameter defined on the
        ' report.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub


#Region "Traducción"
    ''' <summary>
    ''' The function has no declared return type, so it returns Object. It expects the company
    ''' lookup to yield at least one row and returns the name from the first row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim ConfEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        ConfEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As LogicaNegocio.DsEmpresa = ConfEmpresa.CargarEmpresa(IdEmpresa)

        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function PorcentajePe() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Categorias() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' The parameter is untyped and compared with 0. With a nonzero id, the type's NOMBRETIPO from
    ''' the first looked-up row is inserted into the per-type title format. With 0, no lookup
    ''' happens and the general title is returned.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualCategorias(ByVal IdTipoMacroproceso) As String

        If IdTipoMacroproceso <> 0 Then

            Dim TipoProceso As String
            Dim Conf As LogicaNegocio.Configuracion.IConfiguracionEmpresa
            Conf = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)


            Dim dsTipoMacroproceso As LogicaNegocio.DsTipoMacroproceso = Conf.CargarTipoMacroproceso(IdTipoMacroproceso)
            TipoProceso = dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO

            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoria, TipoProceso)

        End If

        Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualCategorias

    End Function

#End Region

    ''' <summary>
    ''' Fills the report's own data. The sender is the processing instance of the report, so the
    ''' data is attached to that instance rather than to the definition.
    ''' </summary>
    Private Sub ReporteConsolidadoGralRRPorCategorias_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource

        Dim ConsolidadoRR As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        ConsolidadoRR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsCRR As LogicaNegocio.DsCategoriaRiesgo
        Dim processingReport = CType(sender, Processing.Report)

        ' Crear o tomar dataset.

        Dim tabla As New DataTable("Table")
        ' Same selection rule as the charts: a nonzero IdTipoMacroproceso picks the per-type
        ' query, and 0 picks the general one.
        If IdTipoMacroproceso <> 0 Then
            dsCRR = ConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(IdEmpresa, IdTipoMacroproceso)
        Else
            dsCRR = ConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(IdEmpresa)
        End If

        ' Merge copies the schema and rows of TblCategoriaRiesgo into the new table. The
        ' DataMember assigned below must match the table name "Table" given above.
        tabla.Merge(dsCRR.TblCategoriaRiesgo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
    End Sub

    ''' <summary>
    ''' Draws one bar per category whose height is TotalAmenazas. It runs its own query with the
    ''' same filter as the report rather than reusing the report's table.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart2.NeedDataSource
        'Modificar variables de entorno
        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart2.Legend.Visible = False

        Dim newSerie As New Telerik.Reporting.Charting.ChartSeries()

        ' Eliminar cualquier auxiliar anterior desde el actual de la data
        Chart2.Series.Clear()
        ' Both the series and the axis labels are cleared first so that the chart is rebuilt from
        ' scratch each time the handler runs, rather than appending to earlier items.
        Chart2.PlotArea.XAxis.Clear()

        ' Establecer un tipo para la nueva serie
        newSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        'Estilo de serie
        newSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        newSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        newSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        newSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim conR As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        conR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim ds As LogicaNegocio.DsCategoriaRiesgo
        If (IdTipoMacroproceso <> 0) Then
            ds = conR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(IdEmpresa, IdTipoMacroproceso)
        Else
            ds = conR.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(IdEmpresa)
        End If

        Dim Raiz, Palabra, Categorias As String
        For Each rowCategorias As LogicaNegocio.DsCategoriaRiesgo.TblCategoriaRiesgoRow In ds.TblCategoriaRiesgo
            ' Hay que añadir un punto a la collección de chartseries
            newSerie.AddItem(rowCategorias.TotalAmenazas)

            'Nombre primeras letras categorias
            Categorias = ""
            Raiz = rowCategorias.descripcionCategoria
            ' Split with no delimiter breaks on spaces. Only words at positions 0 to 3 that are
            ' longer than 4 characters are kept, each cut to 4 characters with a leading space.
            ' Example: "Fallas de equipos informaticos" becomes " Fall equi info". Empty entries
            ' from double spaces are skipped but still use up a position.
            Dim Palabras As String() = Split(Raiz)
            For i As Integer = 0 To (Palabras.Length - 1)
                If Palabras(i) <> "" Then
                    If i < 4 Then
                        If Palabras(i).Count > 4 Then
                            Palabra = Palabras(i)
                            Palabra = Palabra.Remove(4)
                            Categorias += " " + Palabra

                        End If
                    End If

                End If

            Next
            ' One axis label is added per row, in the same order as the bars, so label n names bar
            ' n.
            Chart2.PlotArea.XAxis.AddItem(Categorias)
        Next

        ' AutoScale is off so the axis shows the added category labels. The labels are placed
        ' manually 20 units down and rotated to 290 degrees so the long abbreviations fit.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart2.Series.Add(newSerie)

    End Sub

    ''' <summary>
    ''' Draws two stacked bar series per category. The first is porcentajePE, colored by band; the
    ''' second is porcentajeRR in a pale color on top of it.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        'Modificar variables de entorno
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        Dim newSerie As New Telerik.Reporting.Charting.ChartSeries()

        ' Eliminar cualquier auxiliar anterior desde el actual de la data
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' Establecer un tipo para la nueva serie
        newSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        newSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        newSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim conR As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        conR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim ds As LogicaNegocio.DsCategoriaRiesgo
        If (IdTipoMacroproceso <> 0) Then
            ds = conR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(IdEmpresa, IdTipoMacroproceso)
        Else
            ds = conR.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(IdEmpresa)
        End If


        ' i is the index of the item just added to the series. Each band branch uses it to color
        ' that item and then advances it.
        Dim i As Integer = 0
        Dim Raiz, Palabra, Categorias As String
        For Each rowCategorias As LogicaNegocio.DsCategoriaRiesgo.TblCategoriaRiesgoRow In ds.TblCategoriaRiesgo
            ' Hay que añadir un punto a la collección de chartseries
            newSerie.AddItem(rowCategorias.porcentajePE)
            ' Bands: below 40 is red; above 39 and below 80 is yellow; above 79 and below 100.01
            ' is green. Example: 39.5 matches the first test and is red, and 79.5 is yellow. A
            ' value of 100.01 or more matches no branch and keeps the default series colors.
            If rowCategorias.porcentajePE < 40 Then
                newSerie(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                newSerie(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            ElseIf 39 < rowCategorias.porcentajePE And rowCategorias.porcentajePE < 80 Then
                newSerie(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                newSerie(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1

            ElseIf 79 < rowCategorias.porcentajePE And rowCategorias.porcentajePE < 100.01 Then
                newSerie(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                newSerie(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            End If

            'Nombre primeras letras categorias
            Categorias = ""
            Raiz = rowCategorias.descripcionCategoria
            Dim Palabras As String() = Split(Raiz)
            For j As Integer = 0 To (Palabras.Length - 1)
                If Palabras(j) <> "" Then
                    If j < 4 Then
                        If Palabras(j).Count > 4 Then
                            Palabra = Palabras(j)
                            Palabra = Palabra.Remove(4)
                            Categorias += " " + Palabra

                        End If
                    End If

                End If

            Next
            ' Same abbreviation rule and label order as in Chart2.
            Chart1.PlotArea.XAxis.AddItem(Categorias)
        Next
        ' The percentage series is added before the second series is created, so it forms the
        ' lower layer of each stack.
        Chart1.Series.Add(newSerie)

        ' The variable is reused for a new series. The first one is already in Chart1.Series, so
        ' replacing the reference does not affect it.
        newSerie = New Telerik.Reporting.Charting.ChartSeries()
        newSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        newSerie.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        newSerie.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        newSerie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        newSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        newSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        ' The rows are walked again in the same order, so each porcentajeRR value stacks on its
        ' own category's porcentajePE bar. For example, PE 60 and RR 40 reach 100.
        For Each rowCategorias As LogicaNegocio.DsCategoriaRiesgo.TblCategoriaRiesgoRow In ds.TblCategoriaRiesgo
            newSerie.AddItem(rowCategorias.porcentajeRR)
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(newSerie)

    End Sub

    ''' <summary>
    ''' Returns a fixed product prefix, the localized license word, and the nombreEmpresa from the
    ''' first row of the first table returned by LicenciaAdquirida for the company. It expects at
    ''' least one row.
    ''' </summary>
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim ConfEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        ConfEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Busyr As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsResponsable As DataSet = Busyr.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsResponsable.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
