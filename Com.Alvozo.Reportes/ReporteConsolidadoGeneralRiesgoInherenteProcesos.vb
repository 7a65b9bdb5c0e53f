' Builds a Telerik report of inherent risk per process for one company. The whole company is
' covered, or one process type if one is chosen. Setting IdEmpresa or IdTipoProceso copies the
' value into the report parameter of the same name and stores it in its field. The report's
' NeedDataSource handler and both chart handlers each query the consolidated-risk service again at
' render time. All three read those fields: a nonzero IdTipoProceso selects the type-filtered
' query, and zero selects the company-wide query. Shared functions return localized captions, the
' title and the company and license text.
Imports LN = Com.Alvozo.LogicaNegocio
Imports DAO = Com.Alvozo.AccesoDatosImpl

Imports System.Drawing
Imports System.Drawing.Color

Imports System.Linq


Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesos

    ''' <summary>
    ''' Both ids default to 0 until their properties are set, and a 0 process type means the
    ''' unfiltered, company-wide report.
    ''' </summary>
    Private _idEmpresa As integer
    Private _idTipoProceso As Integer


    ''' <summary>
    ''' DataSource is cleared after the designer setup so that the data is not bound at design time
    ''' and NeedDataSource supplies it when the report is processed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    'Propiedades
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so report expressions bound to
            ' IdEmpresa see the same id that the data queries use.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    'Propiedad IdTipoProceso
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa: the value is copied into the "IdTipoProceso" report
            ' parameter, then stored for the data handlers.
            Me.InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property


    'Se ejecuta al instanciar la propiedad IdTipoProceso
    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub
    'Se ejecuta al instanciar la propiedad IdEmpresa
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company dataset and returns the name from its first row. No return type is
    ''' declared, so the result is typed as Object. An id with no matching row makes Item(0) throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configEmpresa As LN.Configuracion.IConfiguracionEmpresa
        configEmpresa = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LN.DsEmpresa

        dsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)

        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These shared functions each return one string from the Idioma resource for the current UI
    ''' culture. Estudio returns the Proceso text.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Estudio() As String
        Return My.Resources.Idioma.Proceso
    End Function


    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function


    Public Shared Function Procesos() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function


    ''' <summary>
    ''' Builds the report title. A nonzero id loads that macroprocess type and inserts its
    ''' NOMBRETIPO into the type-specific template from IdiomaConsolidado. Zero returns the general
    ''' title without any service call.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteProcesos(ByVal IdTipoProceso As Integer) As String
        Try
            If IdTipoProceso <> 0 Then

                Dim configEmpresa As LN.Configuracion.IConfiguracionEmpresa
                configEmpresa = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConfiguracionEmpresa)
                Dim dsTipoMacroproceso As LN.DsTipoMacroproceso

                dsTipoMacroproceso = configEmpresa.CargarTipoMacroproceso(IdTipoProceso)
                Dim NombreTipoProceso As String = dsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO

                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteProcesos, NombreTipoProceso)
            Else
                Return My.Resources.Idioma.ReporteConsolidadoGeneralRiesgoInherenteProcesos
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The sender is the runtime processing instance, not this definition, so the data is bound to
    ''' it directly.
    ''' </summary>
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteProcesos_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consolidado As LN.IConsolidadoRiesgoInherente
        consolidado = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConsolidadoRiesgoInherente)


        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        ' The table name "Table" must match the DataMember set below. Merging TblEstudio into this
        ' empty table copies both its columns and its rows.
        Dim dtReportData As New DataTable("Table")


        Dim datosReporte As LN.DsEstudio
        If (Me.IdTipoProceso <> 0) Then
            datosReporte = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(IdTipoProceso, IdEmpresa)
        Else
            datosReporte = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(IdEmpresa)
        End If

        dtReportData.Merge(datosReporte.TblEstudio)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtReportData

    End Sub
    ''' <summary>
    ''' Rebuilds the risk chart from scratch on each render. Series and x-axis items are cleared
    ''' first, so bars and labels from an earlier pass do not pile up. The chart runs its own query
    ''' with the same IdTipoProceso rule as the report body.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        'Creando serie
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        serie.Name = "Procesos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        'obtener macro-procesos y estudios 
        Dim consolidado As LN.IConsolidadoRiesgoInherente
        consolidado = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim datosReporte As LN.DsEstudio
        If (Me.IdTipoProceso <> 0) Then
            datosReporte = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(IdTipoProceso, IdEmpresa)
        Else
            datosReporte = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(IdEmpresa)
        End If

        'Creando el serie
        Dim i As Integer = 0
        Dim nombre As String
        Dim part As String
        Dim nombreActividad As String
        Dim nombreActividadSplit() As String

        ' Each row adds exactly one bar and one x-axis label, in row order, so bar k always lines
        ' up with label k.
        For Each filaEstudio As LN.DsEstudio.TblEstudioRow In datosReporte.TblEstudio.Rows

            ' The bar's height is the row's inherent-risk value, and it is coloured by the row's
            ' colorNivel. "rojo", "amarillo" and "verde" map to red, yellow and green fills. Any
            ' other value leaves the series default of yellow-green and green.
            serie.AddItem(filaEstudio.valorRiesgoInherente)
            ' i is the index of the bar just added. It advances once per row, whatever its
            ' colorNivel.
            If filaEstudio.colorNivel = "rojo" Then
                serie.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serie.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ' This sets the text colour for the whole series, not for the single bar. It
                ' repeats the black already set above.
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            ElseIf filaEstudio.colorNivel = "amarillo" Then
                serie.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serie.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            ElseIf filaEstudio.colorNivel = "verde" Then
                serie.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serie.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i = i + 1
            Else
                i = i + 1
            End If

            nombre = ""
            nombreActividad = filaEstudio.nombreEstudio
            'esta condicion divide el nombre del estudio para abreviar sus primeras palabras 
            nombreActividadSplit = Split(nombreActividad, " ")
            For j As Integer = 0 To (nombreActividadSplit.Length - 1)
                If (nombreActividadSplit(j) <> "") Then
                    If j < 4 Then
                        ' Count here is the LINQ character count, which equals the word's length.
                        ' Remove(4) then keeps only the first four characters.
                        If (nombreActividadSplit(j).Count > 4) Then
                            'colocando x-ticks en el chart(eje x) 
                            part = nombreActividadSplit(j).Remove(4)
                            nombre = nombre + " " + part
                        End If
                    End If
                End If

            Next

            ' If no word qualifies, the label is an empty string, but it is still added so labels
            ' stay aligned with bars.
            Chart1.PlotArea.XAxis.AddItem(nombre)


        Next


        ' With AutoScale off, the axis shows the items added above instead of generating its own
        ' range.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' The label position is set by hand: 20 units away from the axis and rotated to 290
        ' degrees, so the long abbreviated names slant instead of overlapping.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0 'Distancia x-label al axis
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0 'Ángulo de x-label

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        'adicionar serie
        Chart1.Series.Add(serie)
    End Sub
    ''' <summary>
    ''' Builds the threat chart the same way as the risk chart, using the same query, label
    ''' abbreviation and axis layout. It plots each row's TotalAmenazas instead, and every bar keeps
    ''' the single blue series fill with no per-row colouring.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart2.Legend.Visible = False
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()
        'Creando serie
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        serie.Name = "Procesos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        'obtener macro-procesos y estudios 
        Dim consolidado As LN.IConsolidadoRiesgoInherente
        consolidado = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim datosReporte As LN.DsEstudio

        If (Me.IdTipoProceso <> 0) Then
            datosReporte = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(IdTipoProceso, IdEmpresa)
        Else
            datosReporte = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(IdEmpresa)
        End If


        'Creando el serie
        Dim nombre As String
        Dim part As String
        Dim nombreActividad As String
        Dim nombreActividadSplit() As String

        For Each filaEstudio As LN.DsEstudio.TblEstudioRow In datosReporte.TblEstudio.Rows

            ' One bar per row, matched one-to-one with the x-axis label added at the end of this
            ' iteration.
            serie.AddItem(filaEstudio.TotalAmenazas)
            nombre = ""
            nombreActividad = filaEstudio.nombreEstudio
            'esta condicion divide el nombre del estudio para abreviar sus primeras palabras 
            nombreActividadSplit = Split(nombreActividad, " ")
            For j As Integer = 0 To (nombreActividadSplit.Length - 1)
                If (nombreActividadSplit(j) <> "") Then
                    If j < 4 Then
                        If (nombreActividadSplit(j).Count > 4) Then
                            'colocando x-ticks en el chart(eje x) 
                            part = nombreActividadSplit(j).Remove(4)
                            nombre = nombre + " " + part
                        End If
                    End If
                End If

            Next

            Chart2.PlotArea.XAxis.AddItem(nombre)


        Next


        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0 'Distancia x-label al axis
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0 'Ángulo de x-label

        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        'adicionar serie
        Chart2.Series.Add(serie)
    End Sub

    ''' <summary>
    ''' Reads the license data through the data-access object rather than the service. It returns
    ''' the product name, the localized Licencia text and the nombreEmpresa column of the first row
    ''' of the first table. An empty result makes Rows(0) throw.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As LN.Configuracion.IConfiguracionEmpresa = LN.LocalizadorServicios.ObtenerServicio(LN.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DAO.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
