' Builds a Telerik report of residual risk consolidated per process for one company, optionally
' narrowed to one macroprocess type. Setting IdEmpresa and IdTipoMacroproceso stores each id and
' also copies it into a same-named report parameter. Set both before rendering, because the three
' NeedDataSource handlers read them when the report is processed. Each handler calls the
' residual-risk service on its own, picking the general query when the type id is 0 and the
' per-type query otherwise. The report body is bound to a copy of TblEstudio. Chart1 stacks
' existing-protection and residual-risk percentages per process, and Chart2 plots total threats
' per process. Shared functions supply localized captions, the title, the company name and the
' license line.
#Region "Namespace de Alvozo"
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.Configuracion
#End Region
#Region "Namespace generados por el sistema"
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Drawing
#End Region

Partial Public Class ReporteConsolidadoGralRRPorProcesos
    Inherits Telerik.Reporting.Report

#Region "Declaraciones"

    ''' <summary>
    ''' Company id that every data query uses. It stays 0 until the property is set.
    ''' </summary>
    Private _idEmpresa As Int32
        ''' <summary>
        ''' Macroprocess type filter, where 0 means no filter. It decides which service query each
        ''' handler calls and which title is built.
        ''' </summary>
        Private _idTipoMacroproceso As Int32

        Public Sub New()
        InitializeComponent()
        ' Telerik raises the report's NeedDataSource event only when no data source is assigned,
        ' so clearing it here sends data loading through the handler further down.
        Me.DataSource = Nothing

        End Sub

#End Region

#Region "Propiedades"

        Public Property IdEmpresa() As Int32
            Get
                Return _idEmpresa
            End Get
            Set(ByVal value As Int32)
                ' Copies the id into the report parameter so that layout expressions see the same
                ' company as the data handlers.
                InicializarEmpresa(value)
                _idEmpresa = value
            End Set
        End Property

        Public Property IdTipoMacroproceso() As Int32
            Get
                Return _idTipoMacroproceso
            End Get
            Set(ByVal value As Int32)
                ' Same parameter mirroring as IdEmpresa, here for the type filter.
                InicializarTipoMacroproceso(value)
                _idTipoMacroproceso = value
            End Set
        End Property

#End Region

#Region "Metodos"

        'Inicializar Empresa
        Protected Sub InicializarEmpresa(IdEmpresa As Integer)
            ' The name must match a parameter defined on the report; the indexer looks it up by
            ' that string.
            Me.ReportParameters("IdEmpresa").Value = IdEmpresa 'Establecer valor de parámetro de informe.        
        End Sub


        'Inicializar Proceso
        Protected Sub InicializarTipoMacroproceso(IdTipoMacroproceso As Integer)
            Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso 'Establecer valor de parámetro de informe.        
        End Sub

#Region "Métodos para encapsulamiento de vistas de bases de datos."


        ''' <summary>
        ''' Loads the company through the configuration service and returns the name from the first
        ''' row of tblEmpresa. If no row comes back, indexing row 0 throws.
        ''' </summary>
        Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As System.Int32)
             'Instanciar el servicio ConfiguraciónEnpresa
      Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
      'DataSet para el nombre de la empresa
      Dim DSEmpresa As DsEmpresa = ConfigEmpresa.CargarEmpresa(IdEmpresa)
      Return DSEmpresa.tblEmpresa(0).nombreEmpresa                       
        End Function

        ''' <summary>
        ''' This and the following shared functions only return localized strings from the Idioma
        ''' resources. Being Shared, they can be called without a report instance.
        ''' </summary>
        Public Shared Function Pagina() As String
            Return My.Resources.Idioma.Pagina
        End Function

        ''nombre de la empresa
        Public Shared Function NombreEmpresa() As String
            Return My.Resources.Idioma.NombreEmpresaShort
        End Function

        '''Esta funcion se usa para traducri las palabras Proceso en el reporte del Consolidado General
        Public Shared Function Proceso() As String
            Return My.Resources.Idioma.Proceso
        End Function

        '''Esta funcion se usa para traducir la palabra Total Amnezas en el Reporte del Consolidado General
        Public Shared Function TotalAmenazas() As String
            Return My.Resources.Idioma.TotalAmenazas
        End Function

        '''Esta funcion se usa para obtener el porcentaje de Proteccion Existente
        Public Shared Function PorcentajePe() As String
            Return My.Resources.Idioma.PorcentajePE
        End Function

        '''Esta funcion se usa para obtener el porcentaje de Riesgo Residual
        Public Shared Function PorcentajeRR() As String
            Return My.Resources.Idioma.PorcentajeRR
        End Function

        '''Esta funcion se usa para obtener Proteccion Existente
        Public Shared Function PE() As String
            Return My.Resources.Idioma.ProteccionExistente

        End Function

        'Texto de Riesgo Residual
        Public Shared Function RR() As String
            Return My.Resources.Idioma.RiesgoResidual
        End Function

        'Texto del identificador
        Public Shared Function Id() As String
            Return My.Resources.Idioma.Id
        End Function

        ''' <summary>
        ''' Builds the report title. A type id of 0 returns the general title. Any other value loads
        ''' that macroprocess type, takes NOMBRETIPO from its first row and formats it into the
        ''' per-type template. The parameter has no declared type, so the comparison with 0 happens
        ''' late-bound.
        ''' </summary>
        Public Shared Function ReporteConsolidadoGeneralRiesgoResidualProcesos(ByVal idTipoMacroproceso) As String
            If idTipoMacroproceso <> 0 Then
                Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim DSTipoMacroproceso As DsTipoMacroproceso = ConfigEmpresa.CargarTipoMacroproceso(idTipoMacroproceso)
                Dim nombreTipoMacroproceso As String = DSTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualProceso, nombreTipoMacroproceso)
            Else
                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualProcesos
            End If
        End Function

#End Region

#End Region

#Region "Gráficos"

        ''' <summary>
        ''' Fills Chart1 with two stacked-bar series over the same rows: existing-protection
        ''' percentage at the bottom and residual-risk percentage stacked on top. The legend is
        ''' hidden.
        ''' </summary>
        Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
            'Move the legend to the right
            CType(Chart1.Legend, ExtendedLabel).Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
            CType(Chart1.Legend, ExtendedLabel).Visible = False
            'create bar series
            Dim barSeries As ChartSeries = New ChartSeries()
            'clear the series
            Chart1.Series.Clear()
            'clear the XAxis
            Chart1.PlotArea.XAxis.Clear()

            barSeries.Type = ChartSeriesType.StackedBar
            barSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
            barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
            barSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

            ' Same query choice as the other two handlers, so the service is called once per
            ' handler on each render.
            Dim ConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            Dim Consolidado As DsEstudio

            'Revisa si se filtra por tipo de macroproceso
            If Me.IdTipoMacroproceso = 0 Then 'No se esta filtrando por tipo de macroproceso    
                Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(Me.IdEmpresa)
            Else
                Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
            End If

            ' Indexes the item most recently added, so each bar gets its own colors. It advances
            ' only when a band matches. Values of 100.01 or more match no band, and from then on
            ' it lags behind the item count.
            Dim tolerance As Int32 = 0
            ' Bands work like this: 35 is below 40, so red; 65 gives yellow; 85 gives green. Any
            ' value below 40, including negative ones, takes the first branch.
            For Each elemento As DsEstudio.TblEstudioRow In Consolidado.TblEstudio
                'Agrega el porcentajePE
                barSeries.AddItem(elemento.porcentajePE)
                'Valida las tolerancias de color
                If elemento.porcentajePE < 40 Then
                    barSeries(tolerance).Appearance.FillStyle.MainColor = Color.Red
                    barSeries(tolerance).Appearance.FillStyle.SecondColor = Color.DarkRed
                    ' This sets the series-wide text color, not the color of the single item.
                    barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tolerance += 1
                ElseIf elemento.porcentajePE > 39 And elemento.porcentajePE < 80 Then
                    barSeries(tolerance).Appearance.FillStyle.MainColor = Color.Yellow
                    barSeries(tolerance).Appearance.FillStyle.SecondColor = Color.Gold
          barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tolerance += 1
                ElseIf elemento.porcentajePE > 79 And elemento.porcentajePE < 100.01 Then
                    barSeries(tolerance).Appearance.FillStyle.MainColor = Color.LightGreen
                    barSeries(tolerance).Appearance.FillStyle.SecondColor = Color.Green
          barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tolerance += 1
                End If

        'Agrega el nombre del Proceso
                Dim shortName As String = "" 'variable vacia
                ' Makes an axis label from the first four space-separated words of the process
                ' name, each cut to four characters. Example: "Gestion de Compras Nacionales
                ' Externas" gives " Gest Comp Naci". "de" has only 2 characters and is dropped,
                ' and "Externas" is the fifth word.
                Dim splitedWord As String = elemento.nombreEstudio
                ' Split with no delimiter splits on spaces. Doubled spaces produce empty entries,
                ' which are skipped but still use up one of the first four positions.
                Dim Words() As String = Split(splitedWord)

        Dim counter As Int32

        For counter = 0 To Words.Length - 1
                    If Words(counter) <> "" Then
                        If counter < 4 Then
                            ' Count here counts the string's characters. Words of four characters
                            ' or fewer are left out entirely rather than kept whole, so a name
                            ' made only of short words gives an empty label.
                            If Words(counter).Count > 4 Then
                                Dim abreviatura As String = Words(counter).Remove(4)
                                shortName = shortName + " " + abreviatura
                            End If
                        End If
                    End If

                Next

                ' One label per row, added in the same order as the bar items, so label i sits
                ' under bar i.
                Chart1.PlotArea.XAxis.AddItem(shortName)
            Next

      ' The percentage series is added before the second series is built. Stacking follows the
      ' order of Chart1.Series.
      Chart1.Series.Add(barSeries)
      'create bar series
      barSeries = New ChartSeries()
      barSeries.Type = ChartSeriesType.StackedBar
      barSeries.Appearance.FillStyle.MainColor = Color.Snow
      barSeries.Appearance.FillStyle.SecondColor = Color.AliceBlue
      barSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
      barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
      barSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

      'Genera las barras
      For Each elemento As DsEstudio.TblEstudioRow In Consolidado.TblEstudio
        'Agrega el porcentajeRR
        barSeries.AddItem(elemento.porcentajeRR)        
      Next

      ' Automatic scaling is turned off so that the manual labels added above are shown as given.
      ' Labels are rotated 290 degrees and offset 20 so long abbreviations fit under narrow bars.
      Chart1.PlotArea.XAxis.AutoScale = False
      Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
      Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
      Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
      Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
      Chart1.PlotArea.XAxis.AutoScale = False
      Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
      Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

      Chart1.Series.Add(barSeries)

    End Sub


        ''' <summary>
        ''' Fills Chart2 with one plain bar series of TotalAmenazas per process. Its label
        ''' abbreviation repeats the Chart1 logic, so a change to one should be made in both.
        ''' </summary>
        Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart2.NeedDataSource
            'Move the legend to the right
            CType(Chart2.Legend, ExtendedLabel).Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
            CType(Chart2.Legend, ExtendedLabel).Visible = False
            'create bar series
            Dim barSeries As ChartSeries = New ChartSeries()
            'clear the series
            Chart2.Series.Clear()
            'clear the XAxis
            Chart2.PlotArea.XAxis.Clear()

            barSeries.Type = ChartSeriesType.Bar
            barSeries.Appearance.FillStyle.MainColor = Color.LightBlue
            barSeries.Appearance.FillStyle.SecondColor = Color.Blue
            barSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
            barSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
            barSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

            Dim ConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            Dim Consolidado As DsEstudio

            'Revisa si se filtra por tipo de macroproceso
            If Me.IdTipoMacroproceso = 0 Then 'No se esta filtrando por tipo de macroproceso    
              Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(Me.IdEmpresa)
            Else
              Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
            End If

            'Genera las barras
            For Each elemento As DsEstudio.TblEstudioRow In Consolidado.TblEstudio
                ' Bars here use one fixed color pair; no band coloring is applied to threat
                ' totals.
                barSeries.AddItem(elemento.TotalAmenazas)

                'Agrega el nombre del Proceso
                      Dim shortName As String = "" 'variable vacia
                      Dim splitedWord As String = elemento.nombreEstudio
                      Dim Words() As String = Split(splitedWord)

              Dim counter As Int32

              For counter = 0 To Words.Length - 1
                        If Words(counter) <> "" Then
                            If counter < 4 Then
                                If Words(counter).Count > 4 Then
                                    Dim abreviatura As String = Words(counter).Remove(4)
                                    shortName = shortName + " " + abreviatura
                                End If
                            End If
                        End If

                    Next

                    Chart2.PlotArea.XAxis.AddItem(shortName)
            Next

            Chart2.PlotArea.XAxis.AutoScale = False
            Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
            Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
            Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
            Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
            Chart2.PlotArea.XAxis.AutoScale = False
            Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
            Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

            Chart2.Series.Add(barSeries)
        End Sub

        ''' <summary>
        ''' Supplies rows for the report body. The data source is set on the processing report
        ''' passed as sender, not on this definition, so the cleared DataSource from the constructor
        ''' stays empty and the event fires again on the next render.
        ''' </summary>
        Private Sub ReporteConsolidadoGralRRPorProcesos_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
            Dim ConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            'Bases de datos

            Dim Consolidado As DsEstudio




            Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
            ' The table name "Table" is the same string later given as DataMember.
            Dim tblConsolidado As New DataTable("Table")

      'Revisa si se filtra por tipo de macroproceso
      If Me.IdTipoMacroproceso = 0 Then 'No se esta filtrando por tipo de macroproceso    
        Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(Me.IdEmpresa)
      Else
        Consolidado = ConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
      End If

      ' Merge copies the rows and columns of TblEstudio into the empty table, so the report binds
      ' to the fields of TblEstudio.
      tblConsolidado.Merge(Consolidado.TblEstudio)

            processingReport.DataMember = "Table"
            processingReport.DataSource = tblConsolidado

        End Sub

    'Obtiene la licencia adquirida
    Public Shared Function Licencia(ByVal IdEmpresa As System.Int32) As String
      'Instanciar el servicio ConfiguraciónEnpresa
      Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
      Dim empresa As DaoEmpresa = New DaoEmpresa()
      Dim ds As DataSet = empresa.LicenciaAdquirida(IdEmpresa)
      ' Reads the acquired license straight from DaoEmpresa and joins the fixed product text, a
      ' symbol character, the localized license word and nombreEmpresa from the first row. An
      ' empty result throws on Rows(0).
      Return "ControlRisk" + ChrW(174) + ", " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

#End Region

End Class
