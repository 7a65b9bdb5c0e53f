' Builds a report of control-compliance percentages per office for one audit plan and area study,
' with a bar chart and a detail table. Callers set IdPlanAuditoria, IdEstudioArea and IdEmpresa
' first, because each setter copies its value into the matching report parameter and both data
' events read the plan and study ids from the fields. The report's data event loads the office
' rows into a plain table for the detail section. The chart's data event runs the same service
' query again and builds two bar series from those rows, colouring each protection bar by range.
' The shared functions supply localized captions, the company name and the licence line.
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles


Partial Public Class ReporteCumplControlesPorOficina
    Inherits Telerik.Reporting.Report

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' Backing field read by both NeedDataSource handlers when they query the audit service.
    ''' </summary>
    Dim _idPlanAuditoria As Integer


    ''' <summary>Propiedad para obtener el valor del plan de auditoria para el reporte.</summary>
    ''' <value>Identificador del plan de auditoria como {Integer} para la generación del reporte.</value>
    Public Property IdPlanAuditoria As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so a failed parameter lookup
            ' leaves the field at its old value.
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property

    Dim _idEstudioArea As Integer


    ''' <summary>Propiedad para obtener el valor del estudio de área para el reporte.</summary>
    ''' <value>Identificador del estudio de área como {Integer} para la generación del reporte.</value>
    Public Property IdEstudioArea As Integer
        Get
            Return _idEstudioArea
        End Get
        Set(ByVal value As Integer)
            ' Keeps the "IdEstudioArea" report parameter in step with the field used by the data
            ' queries.
            InicializarEstudioArea(value)
            _idEstudioArea = value
        End Set
    End Property

    Dim _idEmpresa As Integer


    ''' <summary>Propiedad para obtener el valor de la empresa para el reporte.</summary>
    ''' <value>Identificador de la empresa como {Integer} para la generación del reporte.</value>
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Only the parameter and this field hold the company id; no data query in this class
            ' reads it.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>Modifica el valor del parámetro Empresa para mantener un valor actualizado.</summary>
    ''' <param name="IdEmpresa">{Integer}Identificador de la empresa que se usará para las consultas de datos que usa este reporte.</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' A parameter named "IdEmpresa" must be defined on the report for this lookup by name to
        ' work.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    ''' <summary>Consulta el nombre de la empresa para mostrarlo en el reporte.</summary> 
    ''' <param name="IdEmpresa">Identificador de la empresa.</param>
    ''' <returns>Retorna el Nombre de la empresa.</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim configuracion As IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa
        ' The result is read at row 0 with no count check, so a company id with no rows fails
        ' instead of returning an empty name.
        ds = configuracion.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary> 
    ''' Modifica el valor del parámetro PlanAuditoria para mantener un valor actualizado. 
    ''' </summary> 
    ''' <param name="IdPlanAuditoria">{Integer}Identificador del plan de auditoría.</param>
    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub


    ''' <summary> 
    ''' Modifica el valor del parámetro EstudioAreas para mantener un valor actualizado. 
    ''' </summary> 
    ''' <param name="IdEstudioArea">{Integer}Identificador del estudio de área.</param> 
    Protected Sub InicializarEstudioArea(ByVal IdEstudioArea As Integer)
        Me.ReportParameters("IdEstudioArea").Value = IdEstudioArea
    End Sub

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorOficina() As String

        Return My.Resources.Idioma.ReporteCumplControlesPorOficina

    End Function

    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function

    Public Shared Function PorcentajeCumplimiento() As String
        Return My.Resources.Idioma.PorcentajeCumplimiento
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Rebuilds the whole chart on each call: it clears old series and axis items, then adds one
    ''' protection bar, one residual-risk bar and one abbreviated office label per row, in the order
    ''' of the rows.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom
        Me.Chart1.Legend.Visible = False
        Dim Serie1 As New ChartSeries
        Dim Serie2 As ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Serie1.Type = ChartSeriesType.Bar
        Serie1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        Serie1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Serie1.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Outside
        Dim auditoria As IAuditoriaSGR
        auditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim ds As DsEstudioOficina
        ds = auditoria.ConsultarPorcentajeCumplimientoControlesPorOficinas(IdPlanAuditoria, IdEstudioArea)
        Dim indice As Integer = 0
        For Each itemR As DsEstudioOficina.TblEstudioOficinaRow In ds.TblEstudioOficina
            Serie1.AddItem(itemR.proteccionExistenteMonitoreo)
            ' Colour bands for protection: below 40 is red, from 40 to below 80 is yellow, from 80
            ' to 100 is green. For example 39.5 is red, 79.5 is yellow and 100 is green.
            If itemR.proteccionExistenteMonitoreo < 40 Then
                Serie1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                Serie1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                Serie1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                ' indice points at the item just added, so the fill can be set on that bar.
                indice = indice + 1
            ElseIf itemR.proteccionExistenteMonitoreo > 39 And itemR.proteccionExistenteMonitoreo < 80 Then
                Serie1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                Serie1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                Serie1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice = indice + 1
            ElseIf itemR.proteccionExistenteMonitoreo > 79 And itemR.proteccionExistenteMonitoreo < 100.01 Then
                Serie1.Item(indice).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                Serie1.Item(indice).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                Serie1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                indice = indice + 1
            End If

            ' Builds a short axis label. Among the first four pieces of the name split on spaces,
            ' only words longer than four characters are kept, each cut to four characters and
            ' preceded by a space. For example "Oficina Central de Norte" gives " Ofic Cent Nort".
            Dim txtNombre As String = ""
            Dim allNames As String = itemR.nombreOficina
            Dim substr() As String = Split(allNames, " ")
            Dim i As Integer
            Dim nom As String
            For i = 0 To substr.Length - 1
                If substr(i) <> "" Then
                    ' The test is on the position in the split array, so empty pieces from
                    ' repeated spaces still use up one of the four places.
                    If i < 4 Then
                        ' Count here is the character count of the word, so words of four or fewer
                        ' characters, such as "de", are left out of the label.
                        If substr(i).Count > 4 Then
                            nom = substr(i).Remove(4)
                            txtNombre = txtNombre & " " & nom
                        End If
                    End If
                End If
            Next
            ' One axis item is added per row, so the labels line up with the bars of both series.
            Me.Chart1.PlotArea.XAxis.AddItem(txtNombre)

        Next


        Me.Chart1.Series.Add(Serie1)

        Serie2 = New ChartSeries()
        Serie2.Type = ChartSeriesType.Bar
        Serie2.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        Serie2.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        Serie2.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        Serie2.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Serie2.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' The same table is read in the same order, so each residual-risk bar is paired with the
        ' protection bar of the same office.
        For Each itemF As DsEstudioOficina.TblEstudioOficinaRow In ds.TblEstudioOficina
            Serie2.AddItem(itemF.riesgoResidualMonitoreo)
        Next

        ' Automatic scaling is turned off so the axis shows the office labels added above instead
        ' of generated numbers.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' The labels are rotated 290 degrees and placed with a fixed vertical offset of 20, so the
        ' abbreviated names fit under bars that are close together.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.Series.Add(Serie2)
    End Sub


    ''' <summary>
    ''' Gives the report body its data. It queries the plan and study set through the properties and
    ''' hands the rows to the processing instance passed as sender, not to this definition object.
    ''' </summary>
    Private Sub ReporteCumplControlesPorOficina_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim auditoria As IAuditoriaSGR
        auditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim ds As DsEstudioOficina
        ds = auditoria.ConsultarPorcentajeCumplimientoControlesPorOficinas(Me.IdPlanAuditoria, Me.IdEstudioArea)

        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        'Tabla detallada
        Dim tblDatos As New DataTable("Table")
        ' Merge copies the typed table's columns and rows into a plain DataTable whose name stays
        ' "Table".
        tblDatos.Merge(ds.TblEstudioOficina)

        ' DataMember must match the table name given above for the report to find its rows.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tblDatos
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As Configuracion.IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet
        ds = dao.LicenciaAdquirida(IdEmpresa)
        ' Reads the first row of the first table returned for the licence; if there is no row,
        ' this fails instead of returning text.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
