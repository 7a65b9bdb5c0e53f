' Builds a Telerik report of threats per process, grouped by residual-risk level, and a bar chart
' of the same figures. Setting IdEmpresa and IdTipoMacroproceso writes each value into the
' matching report parameter and into a field. Both NeedDataSource handlers read those fields, so
' they must be set before rendering. The handlers pick one of two residual-risk queries, by
' company alone or by company and macroprocess type. The shared functions supply localized
' captions, the title, level descriptions and the license line for the report's expressions.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports System.Drawing.Printing
Imports Telerik.Reporting.Charting
Imports System.ComponentModel

''' <summary>
'''Clase que representa el formato físico del reporte de Perfil de Riesgo por
'''Proceso según Riesgo Residual.
'''</summary>
''' <remarks></remarks>
Partial Public Class ReportePerfilRiesgoRRPorProceso
    Inherits Telerik.Reporting.Report
    Sub New()
        MyBase.New()

        ' This call is required by the designer.
        ' Add any initialization after the InitializeComponent() call.
        InitializeComponent()
        ' Clearing the data source leaves the report with none at render time, so the
        ' NeedDataSource handler below runs and loads the rows.
        Me.DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)

            ' The parameter is written before the field is stored, so report expressions that read
            ' the "IdEmpresa" parameter see the same company as the data handlers.
            InicializarEmpresa(value)

            _idEmpresa = value

        End Set

    End Property

    Private _idTipoMacroproceso As Integer

    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get

        Set(ByVal value As Integer)
            ' A value of 0 means "no macroprocess type" for both NeedDataSource handlers and for
            ' the title function.
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value

        End Set

    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The cast expects a parameter named "IdEmpresa" in the designer's ReportParameters
        ' collection. Without one, the lookup fails before anything is assigned.
        CType(Me.ReportParameters("IdEmpresa"), ReportParameter).Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        CType(Me.ReportParameters("IdTipoMacroproceso"), ReportParameter).Value = IdTipoMacroproceso
    End Sub

    'META: Método para traducir el valor del parámetro Nombre de la empresa activo
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Only the first row of the loaded company table is read. The query is expected to return
        ' one row per company id.
        Dim empresaServicios As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = empresaServicios.CargarEmpresa(IdEmpresa)
        Return (empresa.tblEmpresa(0).nombreEmpresa)
    End Function

    'Función para formatear Página # de #
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    'Función para formatear Nombre de la Empresa:
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    'Función para formatear Proceso
    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Proceso
    End Function

    'Función para formatear Total Amenazas
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    'METHOD: Función para retornar la descripcion de riesgoInherente
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim confElementoSGR As Configuracion.IConfiguracionElementoSGR
        Dim riesgo As DsRiesgoInherente

        ' Each of the four level functions runs the same query again and takes the description by
        ' row position. Rows 0 to 3 stand for very high, serious, high and acceptable, so the
        ' service must return at least four rows in that order.
        confElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        riesgo = confElementoSGR.ConsultarRiesgoInherente(idEmpresa)
        Return (CStr(riesgo.TblRiesgoInherente.Rows(0)("descripcion")))

    End Function

    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim confElementoSGR As Configuracion.IConfiguracionElementoSGR
        Dim riesgo As DsRiesgoInherente

        confElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        riesgo = confElementoSGR.ConsultarRiesgoInherente(idEmpresa)
        ' Row 1 is taken as the serious level; see the order described in MuyAlto.
        Return (CStr(riesgo.TblRiesgoInherente.Rows(1)("descripcion")))

    End Function

    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim confElementoSGR As Configuracion.IConfiguracionElementoSGR
        Dim riesgo As DsRiesgoInherente

        confElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        riesgo = confElementoSGR.ConsultarRiesgoInherente(idEmpresa)
        ' Row 2 is taken as the high level.
        Return (CStr(riesgo.TblRiesgoInherente.Rows(2)("descripcion")))

    End Function

    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim confElementoSGR As Configuracion.IConfiguracionElementoSGR
        Dim riesgo As DsRiesgoInherente

        confElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        riesgo = confElementoSGR.ConsultarRiesgoInherente(idEmpresa)
        ' Row 3 is taken as the acceptable level. A result with fewer than four rows fails here.
        Return (CStr(riesgo.TblRiesgoInherente.Rows(3)("descripcion")))

    End Function

    'Función para formatear ID
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    'Función para formatear Nivel de riesgo
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    'Función para formatear el título del reporte
    Public Shared Function ReportePerfilRiesgoProceso(ByVal IdTipoMacroproceso As Object) As String
        ' The parameter arrives as Object from the report expression, so the comparison with 0 and
        ' the later CType use late-bound conversion. For example, a type id of 3 leads to a lookup
        ' of type 3, and its name fills the format placeholder of the typed title. A value of 0
        ' returns the generic title.
        If IdTipoMacroproceso <> 0 Then
            Dim empresaServicios As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim tipoProceso As DsTipoMacroproceso = empresaServicios.CargarTipoMacroproceso(CType(IdTipoMacroproceso, Integer))
            ' Takes the name from the first row of the loaded macroprocess type.
            Dim nombreTipoMacro As String = tipoProceso.TblTipoMacroproceso.Item(0).NOMBRETIPO
            Return (String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorProcesoAndTipoProceso, nombreTipoMacro))

        End If
        Return (My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorProceso)
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        CType(Chart1.Legend, Telerik.Reporting.Charting.ExtendedLabel).Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopCenter
        CType(Chart1.Legend, Telerik.Reporting.Charting.ChartBaseLabel).Visible = False
        CType(Chart1.Legend, Telerik.Reporting.Charting.ExtendedLabel).Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        ' Series and axis items are cleared first, so a second run of this handler doesn't add a
        ' duplicate set of bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serieMuyAlto As New ChartSeries()
        serieMuyAlto.Name = My.Resources.Idioma.MuyAlto
        serieMuyAlto.Type = ChartSeriesType.Bar
        serieMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        Dim serieGrave As New ChartSeries()
        ' This series name is a fixed literal, while the other three come from the language
        ' resources.
        serieGrave.Name = "Grave"
        serieGrave.Type = ChartSeriesType.Bar
        serieGrave.Appearance.FillStyle.MainColor = Color.Orange
        serieGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        Dim serieAlto As New ChartSeries()
        serieAlto.Name = My.Resources.Idioma.Alto
        serieAlto.Type = ChartSeriesType.Bar
        serieAlto.Appearance.FillStyle.MainColor = Color.Yellow
        serieAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        Dim serieAceptable As New ChartSeries()
        serieAceptable.Name = My.Resources.Idioma.Aceptable
        serieAceptable.Type = ChartSeriesType.Bar
        serieAceptable.Appearance.FillStyle.MainColor = Color.Green
        serieAceptable.Appearance.FillStyle.SecondColor = Color.Green

        Dim service As Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        service = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim consolidado As DsRangoPeridaPerfil
        ' Uses the same branch as the report's own NeedDataSource handler, so the chart and the
        ' table come from the same query.
        If Me.IdTipoMacroproceso <> 0 Then
            consolidado = service.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(Me.IdEmpresa, IdTipoMacroproceso)
        Else
            consolidado = service.ConsultarAmenazasPorNivelRRProceso(Me.IdEmpresa)
        End If

        For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In consolidado.TblRangoPerdidaPerfil.Rows
            Dim nombre As String = ""
            Dim nombreProceso As String
            Dim auxSplit() As String
            ' Builds a short axis label from the first four space-separated tokens of the study
            ' name. Empty tokens still count toward those four positions. Only tokens longer than
            ' four characters are kept, cut to four and each preceded by a space. Example:
            ' "Gestion de Compras Nacionales" gives " Gest Comp Naci", because "de" is dropped. A
            ' name with no token longer than four characters gives an empty label.
            auxSplit = Split(row.nombreEstudio, " ")
            Dim k As Integer
            For k = 0 To auxSplit.Length - 1
                If auxSplit(k) <> "" Then
                    If k < 4 Then
                        ' Count here is the character count of the token.
                        If (auxSplit(k).Count > 4) Then
                            nombreProceso = auxSplit(k).Remove(4)
                            nombre = nombre & " " & nombreProceso
                        End If
                    End If
                End If
            Next
            ' One axis item is added per row, in row order. Each series gets exactly one item per
            ' pass below, so the bar index lines up with the label index.
            Chart1.PlotArea.XAxis.AddItem(nombre)

            ' A null count adds a zero item to that series, so every series holds one item per
            ' axis label.
            If Not row.IstotalAmenazasMuyAltoNull Then
                serieMuyAlto.AddItem(CType(row.totalAmenazasMuyAlto, Double))
                ' Each bar's colors are set on the item just added, found as the last index of the
                ' series.
                serieMuyAlto.Items(serieMuyAlto.Items.Count - 1).Appearance.FillStyle.MainColor = Color.Red
                serieMuyAlto.Items(serieMuyAlto.Items.Count - 1).Appearance.FillStyle.SecondColor = Color.DarkRed
            Else
                serieMuyAlto.AddItem(0.0)
            End If

            If Not row.IstotalAmenazasGraveNull Then
                serieGrave.AddItem(CType(row.totalAmenazasGrave, Double))
                serieGrave.Items(serieGrave.Items.Count - 1).Appearance.FillStyle.MainColor = Color.Orange
                serieGrave.Items(serieGrave.Items.Count - 1).Appearance.FillStyle.SecondColor = Color.DarkOrange
            Else
                serieGrave.AddItem(0.0)
            End If

            If Not row.IstotalAmenazasAltoNull Then
                serieAlto.AddItem(CType(row.totalAmenazasAlto, Double))
                serieAlto.Items(serieAlto.Items.Count - 1).Appearance.FillStyle.MainColor = Color.Yellow
                serieAlto.Items(serieAlto.Items.Count - 1).Appearance.FillStyle.SecondColor = Color.Yellow
            Else
                serieAlto.AddItem(0.0)
            End If

            If Not row.IstotalAmenazasAceptableNull Then
                serieAceptable.AddItem(CType(row.totalAmenazasAceptable, Double))
                serieAceptable.Items(serieAceptable.Items.Count - 1).Appearance.FillStyle.MainColor = Color.Green
                serieAceptable.Items(serieAceptable.Items.Count - 1).Appearance.FillStyle.SecondColor = Color.DarkGreen
            Else
                serieAceptable.AddItem(0.0)
            End If
        Next
        ' Auto scaling is switched off so the axis shows the labels added above instead of
        ' generated numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False


        ' Manual label placement: automatic positioning is disabled, labels sit 20 units down and
        ' rotate to 290 degrees so the abbreviated names slant and don't overlap.
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Auto = False
        CType(Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0F
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        CType(Chart1.PlotArea.XAxis.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
        ' Series are added only after they are filled. The add order sets the order of the bars
        ' within each group.
        Chart1.Series.Add(serieMuyAlto)
        Chart1.Series.Add(serieGrave)
        Chart1.Series.Add(serieAlto)
        Chart1.Series.Add(serieAceptable)

    End Sub

    Private Sub ReportePerfilRiesgoRRPorProceso_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        ' The sender is the processing instance of the report, and the data must be set on that
        ' instance rather than on this definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim service As Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        service = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim consolidado As DsRangoPeridaPerfil
        Dim table As New DataTable("Table")
        If Me.IdTipoMacroproceso <> 0 Then
            consolidado = service.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            consolidado = service.ConsultarAmenazasPorNivelRRProceso(Me.IdEmpresa)
        End If
        ' Merging copies the typed result table's schema and rows into an untyped table named
        ' "Table". The next line then binds to that name.
        table.Merge(consolidado.TblRangoPerdidaPerfil)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim empresaServicios As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The license data comes from a data-access object created directly, not through the
        ' service locator.
        Dim daoEmp As Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds As DataSet = daoEmp.LicenciaAdquirida(IdEmpresa)
        ' Returns a fixed brand prefix, the localized license word and the company name from the
        ' first row of the first result table.
        Return ("ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa"))

    End Function

End Class
