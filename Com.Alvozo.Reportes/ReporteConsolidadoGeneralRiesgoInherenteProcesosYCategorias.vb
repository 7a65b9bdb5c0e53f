' Builds a consolidated report of inherent risk by process and risk category for one study.
' Setting IdEmpresa, IdEstudio or IdTipoProceso copies the value into the report parameter of the
' same name and then into a private field. When the report renders, its NeedDataSource handler and
' those of the two charts each query the consolidation service for the category rows of IdEstudio,
' so that property must be set before processing. The report body binds the rows as a table,
' Chart1 plots each category's inherent-risk value coloured by level, and Chart2 plots its threat
' total. Shared functions return the localized captions, title, company name and license line.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Processing
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias
    Inherits Telerik.Reporting.Report

#Region "Propiedades"

    ''' <summary>
    ''' Backing fields, written only by the property setters, each after its report parameter has
    ''' been updated.
    ''' </summary>
    Dim _idEmpresa, _idEstudio, _idTipoProceso As Integer

    ''' <summary>
    ''' The setter updates the "IdEmpresa" report parameter before the field, so parameter bindings
    ''' and code reading the property see the same number; a report parameter with that name must
    ''' exist.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Besides the "IdEstudio" parameter, this value is what all three NeedDataSource handlers pass
    ''' to the consolidation query.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Mirrored only into the "IdTipoProceso" parameter; no data query here reads it, and the title
    ''' function receives the type id as an argument instead.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()

        ' Leaving DataSource unset on the definition is what lets Telerik raise NeedDataSource,
        ' where the data is loaded for the current IdEstudio.
        Me.DataSource = Nothing
    End Sub

#End Region

#Region "Metodos Concretos"

    'Asignacion del parametro IdTipoProceso
    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub

    'Asignacion del parametro IdEmpresa
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    'Asignacion del parametro IdEstudio
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    'Region para funciones propias del reporte
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        ' Loads the company data set through the configuration service and returns the name in the
        ' first tblEmpresa row, so an id with no company row makes the index fail.
        Dim _configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        'se obtiene la empresa con el idEmpresa
        Dim dsEmpresa As DsEmpresa = _configuracion.CargarEmpresa(IdEmpresa)
        'Lista de la empresa
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function
    ''' <summary>
    ''' These caption functions read the Idioma resources, so their text follows the current UI
    ''' culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function Categorias() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Chooses the title: a nonzero IdTipoProceso loads that process type and inserts its
    ''' NOMBRETIPO into the format resource as argument {0}, while 0 selects the general title with
    ''' no lookup.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteProcesosCategorias(ByVal IdTipoProceso As Integer) As String

        Try


            If IdTipoProceso <> 0 Then

                Dim _configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim dsTipoProceso As DsTipoMacroproceso = _configuracion.CargarTipoMacroproceso(IdTipoProceso)
                ' Takes the first row of the loaded type table; an id with no row fails here and
                ' the exception propagates to the caller.
                Dim NombreTipoProceso As String = dsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategorias, NombreTipoProceso)
            Else

                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteProcesosCategorias

            End If


        Catch ex As Exception

            Throw ex

        End Try
    End Function
#End Region

#Region "Eventos"
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        ' Loads the category rows of IdEstudio, copies them into a new table and binds it to the
        ' processing instance received as sender, leaving the definition's DataSource as Nothing.
        Dim _consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        'Sender Argument, the Processing.Report as sender is used to access the report instance and set its data source
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        'Se crea una dataTable
        Dim tabla As DataTable
        ' The table name must equal the DataMember assigned below, "Table".
        tabla = New DataTable("Table")
        Dim dsCategoria As DsCategoriaRiesgo
        'Realizar consulta de categorias por estudio
        'cargar la informacion con las categorias de riesgos correspondiente al estudio
        dsCategoria = _consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(IdEstudio)

        'Se mezcla la tabla con el nuevo contenido
        tabla.Merge(dsCategoria.TblCategoriaRiesgo)

        'Settear el DataSource del reporte con la nueva DataTable
        processingReport.DataMember = "Table"
        ' Merge into the empty table brings over the schema and rows of TblCategoriaRiesgo, so
        ' report fields bind to those column names.
        processingReport.DataSource = tabla

    End Sub

#Region "Metodos Graficas"

    ''' <summary>
    ''' Rebuilds Chart1 from scratch on each render: series and x-axis items are cleared first, so
    ''' repeated renders do not stack bars, then one bar per category row is added with its
    ''' valorRiesgoInherente.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        'Ocultando leyendas de la grafica
        Chart1.Legend.Visible = False
        'Limpiando
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serie As New ChartSeries
        'configuracion de series
        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Default fill for the whole series, kept by any bar whose colorNivel is not one of the
        ' three matched values.
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        'cargar la informacion del consolidado por categoria
        Dim _consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsCategoria As DsCategoriaRiesgo = _consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(IdEstudio)
        Dim Index = 0
        ' Index must stay equal to the position of the bar just added, so it advances once per row,
        ' whatever its colorNivel.
        For Each categ As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategoria.TblCategoriaRiesgo.Rows()
            ' Bars are added in row order, so the bar just added sits at position Index.
            serie.AddItem(categ.valorRiesgoInherente)
            ' Overrides the colour of the bar just added by colorNivel: "rojo" gives red over dark
            ' red, "amarillo" yellow over gold, "verde" light green over green; any other value
            ' keeps the series default.
            If categ.colorNivel = "rojo" Then
                serie(Index).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serie(Index).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                Index = Index + 1
            ElseIf categ.colorNivel = "amarillo" Then
                serie(Index).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serie(Index).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                Index = Index + 1
            ElseIf categ.colorNivel = "verde" Then
                serie(Index).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serie(Index).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                Index = Index + 1
            Else
                Index = Index + 1
            End If
            ' Builds the short axis label: the description is split on single spaces, only
            ' positions 0 to 3 are considered, empty entries from repeated spaces still use a
            ' position, and only words longer than four characters are kept, cut to their first
            ' four. For example, "Riesgos de seguridad física" gives " Ries segu físi", with a
            ' leading space; if no word qualifies, the label is empty.
            Dim nuevaDesc = ""
            Dim abreviatura As String
            Dim descripcion As String = categ.descripcionCategoria
            Dim words As String() = Split(descripcion, " ")
            Dim ind As Integer

            For ind = 0 To words.Length - 1

                If words(ind) = "" Then

                Else
                    If ind < 4 Then
                        If words(ind).Count > 4 Then
                            abreviatura = words(ind).Remove(4)
                            nuevaDesc = nuevaDesc + " " + abreviatura
                        End If

                    End If

                End If
            Next
            'Llenano los datos
            Chart1.PlotArea.XAxis.AddItem(nuevaDesc)

        Next
        ' Turning off auto scale makes the axis show the labels added one per row in bar order, so
        ' label i sits under bar i instead of under generated ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        ' Labels are placed manually, 20 units down and rotated to 290 degrees, so the four-letter
        ' abbreviations slant under narrow bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        'Agregando serie
        Chart1.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' Builds Chart2 the same way as Chart1, from the same category query, but plots TotalAmenazas
    ''' with one blue series colour and no per-level colouring.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        'Ocultando leyendas de la grafica
        Chart2.Legend.Visible = False
        'Limpiando
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        Dim serie As New ChartSeries
        'configuracion de series
        serie.Name = "Categorias"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        'cargar la informacion del consolidado por categoria
        Dim _consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsCategoria As DsCategoriaRiesgo = _consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(IdEstudio)

        For Each categ As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategoria.TblCategoriaRiesgo.Rows()
            ' Each bar's value is the category's threat total; its axis label is built with the
            ' same abbreviation rule as Chart1.
            serie.AddItem(categ.TotalAmenazas)
            Dim nuevaDesc = ""
            Dim abreviatura As String
            Dim descripcion As String = categ.descripcionCategoria
            Dim words As String() = Split(descripcion, " ")
            Dim ind As Integer

            For ind = 0 To words.Length - 1

                If words(ind) = "" Then

                Else
                    If ind < 4 Then
                        If words(ind).Count > 4 Then
                            abreviatura = words(ind).Remove(4)
                            nuevaDesc = nuevaDesc + " " + abreviatura
                        End If

                    End If

                End If
            Next
            'Llenano los datos
            Chart2.PlotArea.XAxis.AddItem(nuevaDesc)

        Next
        ' Same manual axis layout as Chart1, so both charts label their categories identically.
        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        'Agregando serie
        Chart2.Series.Add(serie)

    End Sub

#End Region

    ''' <summary>
    ''' Builds the license line: reads the license through DaoEmpresa and joins a fixed product
    ''' mark, the localized "Licencia" caption and the nombreEmpresa column of the first row of the
    ''' first returned table.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        'obtener licencia

        Dim _configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _daoEmpresa As DaoEmpresa = New DaoEmpresa()
        Dim _empresaLicencia = _daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Fails if the license query returns no table or no row for the given company id.
        Return CStr("ControlRisk®, " & My.Resources.Idioma.Licencia & " " & _empresaLicencia.Tables(0).Rows(0).Item("nombreEmpresa"))

    End Function


#End Region


End Class
