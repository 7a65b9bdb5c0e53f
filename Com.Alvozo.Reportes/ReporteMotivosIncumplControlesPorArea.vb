' Builds a report that, for one audit plan, counts how often each non-compliance reason was
' recorded per area or office and shows the counts both as a table and as a bar chart of
' percentages. The IdEmpresa, Opcion and IdPlanAuditoria setters each write their value into the
' matching report parameter and keep it in a field. Both NeedDataSource handlers read those
' fields, so the properties must be set before the report is processed. Opcion 1 selects control
' reasons (study-office rows and the control count query), and any other value selects norm
' reasons (office-audit rows and the norm count query). The report handler builds a DataTable with
' one column per reason plus a total and creates matching textboxes at runtime, while the chart
' handler recomputes the same per-row totals and turns them into percentage bars.
Imports System.Drawing
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.AccesoDatosImpl

Partial Public Class ReporteMotivosIncumplControlesPorArea
    Inherits Telerik.Reporting.Report


    ''' <summary>
    ''' Constructor del reporte en el cual se carga la fuente de datos "NeedDataSource" y se inicializan los componentes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The report definition starts with no data source, so that the NeedDataSource handler
        ' below builds the data table at processing time from the plan and option fields.
        Me.DataSource = Nothing
    End Sub

#Region "ConstructorDeLosParametros"

    '===============================================================================
    ' Constructor de IdEmpresa
    '===============================================================================
#Region "IdEmpresa"

    ''' <summary>
    ''' Backing field for IdEmpresa; it is kept alongside the report parameter so code can read the
    ''' value without going through ReportParameters.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so a failure in InicializarEmpresa
            ' leaves the previous field value unchanged.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Funcion que se encarga de inicializar el parámetro de la empresa en el reporte.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The string key must match the parameter name defined in the report designer.
        Me.ReportParameters("IdEmpresa").value = IdEmpresa
    End Sub
#End Region

    '===============================================================================
    ' Constructor de Opcion
    '===============================================================================
#Region "Opcion"

    ''' <summary>Método que se encarga de consultar el nombre de la empresa</summary>
    ''' <returns>Nombre de la empresa.</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        ' The configuration service is resolved through the service locator on every call, because
        ' the function is Shared and holds no state.
        Dim logicaEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresadts As LogicaNegocio.DsEmpresa = logicaEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read; if CargarEmpresa returns no rows, this
        ' indexing fails instead of returning an empty name.
        Dim NombreEmpresa As String = Empresadts.tblEmpresa(0).nombreEmpresa
        Return NombreEmpresa
    End Function
    ''' <summary>
    ''' Opcion drives both handlers: the value 1 takes the control branch and every other value,
    ''' including 0, takes the norm branch.
    ''' </summary>
    Private _opcion As Integer
    Public Property Opcion() As Integer
        Get
            Return _opcion
        End Get
        Set(ByVal value As Integer)
            ' As with IdEmpresa, the parameter is updated first and the field second.
            InicializarOpcion(value)
            _opcion = value
        End Set
    End Property
    ''' <summary>
    ''' Funcion que se encarga de inicializar el parámetro de la opcion en el reporte.
    ''' Con esta opcion se invocan a los procedimientos que consultan los motivos de incumplimiento de normas o de controles con sus respectivos estudios de cada dominio
    ''' </summary>
    ''' <param name="opcion"></param>
    Protected Sub InicializarOpcion(ByVal Opcion As Integer)
        Me.ReportParameters("Opcion").value = Opcion
    End Sub
#End Region

    '===============================================================================
    ' Constructor de IdPlanAuditoria
    '===============================================================================
#Region "IdPlanAuditoria"
    ''' <summary>
    ''' Returns the localized page label from the Idioma resources, like the other Shared text
    ''' functions in this class.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    ''' <summary>
    ''' The plan id is passed to every audit-service query in both handlers, so it scopes all rows,
    ''' columns and bars of the report.
    ''' </summary>
    Private _idPlanAuditoria As Integer
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property
    ''' <summary>
    ''' Función que se encarga de inicializar el parámetro de el plan de auditoria del estudio que se va a ejecutar.
    ''' Se termina de configurar el Constructor con los parametros del reporte.
    ''' </summary>
    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        Me.ReportParameters("IdPlanAuditoria").value = IdPlanAuditoria
    End Sub
#End Region

#End Region
    
    ''' <summary>Obtiene la propiedad nombre del campo texto dinámico Titulo</summary>
    Public Shared Function ReporteIncumplimientosPorAreaOrganizacional() As String
        ' Returns the localized report title; this and the next Shared functions only look up
        ' resource strings and query no data.
        Return My.Resources.Idioma.ReporteIncumplimientosPorAreaOrganizacional
    End Function

    ''' <summary>Obtiene la propiedad nombre del campo texto dinámico AreaOrganizacional</summary>
    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    ''' <summary>Obtiene la propiedad nombre del campo texto dinámico Oficina</summary>
    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function

    ''' <summary>Obtiene la propiedad nombre del campo texto dinámico PorIncump</summary>
    Public Shared Function PorIncump() As String
        Return My.Resources.Idioma.PorIncump
    End Function

    ''' <summary>
    ''' Builds the bar chart: one bar per area or office row, whose height is that row's share of
    ''' all recorded reasons as a percentage. The label under each bar is a shortened form of the
    ''' row's name.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Auto
        Chart1.Legend.Visible = False
        Dim oAuditoria As IAuditoriaSGR
        Dim sSeries As New Telerik.Reporting.Charting.ChartSeries
        ' Existing series and axis items are cleared first, so processing the report again does
        ' not append a second set of bars and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        sSeries.Name = My.Resources.Idioma.ProteccionExistente
        sSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' The same reason list as the table handler is loaded, so the totals behind each bar match
        ' the table's total column.
        oAuditoria = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        'Se Consultan todos los motivos que hay
        Dim datos As LogicaNegocio.DsMotivoIncumplimientoSgr = oAuditoria.ConsultarMotivosParaAuditoria(Me.IdPlanAuditoria, Me.Opcion)
        Dim contadorOficina As Integer
        Dim TotalVecesPorOficina As Integer
        Dim arrayOficinas() As String
        Dim arrayNombreArea() As String
        ' ContadorArea starts at 0 and is only advanced in the second pass, where it indexes
        ' TotalVecesPorOficinas in the same order the first pass filled it.
        Dim ContadorArea As Integer
        Dim TotalVecesPorOficinas As New List(Of Integer)
        Dim TotalGeneral As Integer = 0
        Dim MotivosEstudios As Decimal
        'Motivos de Control
        If Opcion = 1 Then
            'Se consultan todos los estudios
            Dim dts As LogicaNegocio.DsEstudioOficina = oAuditoria.ConsultarAreasOficinasParaAuditoriaCumplControl(Me.IdPlanAuditoria)
            ' First pass: for each study row, one count query per reason is summed, so N rows and
            ' M reasons cost N times M service calls.
            For Each estudio As LogicaNegocio.DsEstudioOficina.TblEstudioOficinaRow In dts.TblEstudioOficina
                contadorOficina = 0
                For Each motivo As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In datos.TblMotivoIncumplimientoSgr
                    TotalVecesPorOficina = oAuditoria.ConsultarNumeroVecesDeMotivoIncControlEnOficina(estudio.idEstudioOficinaAuditoria, motivo.idMotivoIncumplimientoSgr)
                    contadorOficina += TotalVecesPorOficina
                Next
                TotalVecesPorOficinas.Add(contadorOficina)
                ' TotalGeneral is the sum of all row totals and becomes the denominator of every
                ' percentage.
                TotalGeneral = TotalGeneral + contadorOficina
            Next
            ' Second pass walks the same rows in the same order, so each bar lines up with the
            ' total stored for it in the first pass.
            For Each estudio As LogicaNegocio.DsEstudioOficina.TblEstudioOficinaRow In dts.TblEstudioOficina
                If TotalGeneral > 0 Then
                    ' The ratio is rounded to two decimals before multiplying by 100, so bars are
                    ' whole percentages. For example, totals 3 and 1 give 3/4 = 0.75, shown as 75,
                    ' and 1/4 = 0.25, shown as 25. Three rows of 1 each give 0.33, shown as 33
                    ' each, which sums to 99.
                    MotivosEstudios = Decimal.Round(CDec(TotalVecesPorOficinas.Item(ContadorArea)) / CDec(TotalGeneral), 2) * 100
                Else
                    ' With no occurrences at all, every bar is 0, and the division by zero is
                    ' avoided.
                    MotivosEstudios = 0
                End If
                sSeries.AddItem(MotivosEstudios)
                ' The label comes from the office name for rows flagged creadaPorUsuario and from
                ' the area name otherwise.
                If estudio.creadaPorUsuario Then
                    Dim NombreReducido As String = ""
                    Dim Nombres As String
                    ' Shortening rule: split on single spaces and look only at token positions 0
                    ' to 3, including empty tokens from double spaces. Keep only tokens longer
                    ' than four characters, cut to their first four. For example, "Oficina de
                    ' Control Interno" becomes " Ofic Cont Inte" with a leading space, and a name
                    ' made only of short words yields an empty label.
                    arrayOficinas = Split(estudio.nombreOficina, " ")
                    For Z As Integer = 0 To arrayOficinas.Length - 1
                        If arrayOficinas(Z) <> "" Then
                            If Z < 4 Then
                                If arrayOficinas(Z).Count > 4 Then
                                    Nombres = arrayOficinas(Z).Remove(4)
                                    NombreReducido = NombreReducido + " " + Nombres
                                End If
                            End If
                        End If
                    Next
                    ' The axis item is added in the same iteration as the series item, keeping
                    ' label and bar at the same position.
                    Chart1.PlotArea.XAxis.AddItem(NombreReducido)
                Else
                    Dim NombreReducido As String = ""
                    Dim Nombres As String
                    arrayNombreArea = Split(estudio.nombreArea, " ")
                    For z As Integer = 0 To arrayNombreArea.Length - 1
                        If arrayNombreArea(z) <> "" Then
                            If z < 4 Then
                                If arrayNombreArea(z).Count > 4 Then
                                    Nombres = arrayNombreArea(z).Remove(4)
                                    NombreReducido = NombreReducido + " " + Nombres
                                End If
                            End If
                        End If
                    Next
                    Chart1.PlotArea.XAxis.AddItem(NombreReducido)
                End If
                ' Advanced once per row, after both the bar and its label are added.
                ContadorArea = ContadorArea + 1
            Next

            'Motivos de Normas
        Else
            ' The norm branch repeats the two-pass structure, using office-audit rows keyed by
            ' idOficinaAuditoria and the norm count query.
            Dim dts As LogicaNegocio.DsOficinaAuditoria = oAuditoria.ConsultarAreasOficinasParaAuditoriaCumplNormas(Me.IdPlanAuditoria, 1)
            ' Here the loop variable Nombres is a whole office-audit row, not a name string.
            For Each Nombres As LogicaNegocio.DsOficinaAuditoria.TblOficinaAuditoriaRow In dts.TblOficinaAuditoria
                contadorOficina = 0
                For Each motivo As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In datos.TblMotivoIncumplimientoSgr
                    TotalVecesPorOficina = oAuditoria.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(Nombres.idOficinaAuditoria, motivo.idMotivoIncumplimientoSgr)
                    contadorOficina += TotalVecesPorOficina
                Next
                TotalVecesPorOficinas.Add(contadorOficina)
                TotalGeneral = TotalGeneral + contadorOficina
            Next

            For Each Nombres As LogicaNegocio.DsOficinaAuditoria.TblOficinaAuditoriaRow In dts.TblOficinaAuditoria
                If TotalGeneral > 0 Then
                    ' Same rounding as the control branch: round the fraction to two decimals,
                    ' then scale by 100.
                    MotivosEstudios = Decimal.Round(CDec(TotalVecesPorOficinas.Item(ContadorArea)) / CDec(TotalGeneral), 2) * 100
                Else
                    MotivosEstudios = 0
                End If
                sSeries.AddItem(MotivosEstudios)
                ' Same label-shortening rule as the control branch, applied to this row's office
                ' or area name.
                If Nombres.creadaPorUsuario Then
                    Dim NombreReducido As String = ""
                    Dim Nombres1 As String
                    arrayOficinas = Split(Nombres.nombreOficina, " ")
                    For Z As Integer = 0 To arrayOficinas.Length - 1
                        If arrayOficinas(Z) <> "" Then
                            If Z < 4 Then
                                If arrayOficinas(Z).Count > 4 Then
                                    Nombres1 = arrayOficinas(Z).Remove(4)
                                    NombreReducido = NombreReducido + " " + Nombres1
                                End If
                            End If
                        End If
                    Next
                    Chart1.PlotArea.XAxis.AddItem(NombreReducido)
                Else
                    Dim NombreReducido As String = ""
                    Dim Nombres2 As String
                    arrayNombreArea = Split(Nombres.nombreArea, " ")
                    For z As Integer = 0 To arrayNombreArea.Length - 1
                        If arrayNombreArea(z) <> "" Then
                            If z < 4 Then
                                If arrayNombreArea(z).Count > 4 Then
                                    Nombres2 = arrayNombreArea(z).Remove(4)
                                    NombreReducido = NombreReducido + " " + Nombres2
                                End If
                            End If
                        End If
                    Next
                    Chart1.PlotArea.XAxis.AddItem(NombreReducido)
                End If
                ContadorArea = ContadorArea + 1
            Next
        End If

        ' Text on the series items is drawn in black.
        sSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Dim contador As Integer = 0
        ' Nine colours are cycled by bar position: after index 8 the counter resets to 0, so the
        ' tenth bar is purple again, like the first.
        Dim arrayColor() As Color = {Color.Purple, Color.Blue, Color.Violet, Color.Yellow, Color.Navy, Color.Green, Color.Red, Color.Cyan, Color.Orange}
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In sSeries.Items
            If contador > 8 Then
                contador = 0
            End If
            ' Main and second fill colour are the same, so each bar is drawn in one flat colour.
            item.Appearance.FillStyle.MainColor = arrayColor(contador)
            item.Appearance.FillStyle.SecondColor = arrayColor(contador)
            contador = contador + 1
        Next
        ' Automatic scaling is turned off so the axis shows exactly the labels added above. Labels
        ' are placed manually at a Y offset of 20 and rotated 290 degrees so long names fit under
        ' narrow bars.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is attached only after all its items are filled and coloured.
        Me.Chart1.Series.Add(sSeries)
    End Sub

    ''' <summary>
    ''' Builds the table data source and its textboxes at runtime. Columns 0 to 4 describe the row,
    ''' then there is one column per reason in the order of the reason query, and "total" comes
    ''' last.
    ''' </summary>
    Private Sub ReporteMotivosIncumplControlesPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim oAuditoria As IAuditoriaSGR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        ' The row order of this reason table fixes the order of the dynamic columns and their
        ' header textboxes.
        Dim datos As LogicaNegocio.DsMotivoIncumplimientoSgr = oAuditoria.ConsultarMotivosParaAuditoria(Me.IdPlanAuditoria, Me.Opcion)
        ' Called with the two sections and the textbox names this handler creates below, before
        ' new ones are added, so repeated processing does not stack duplicate textboxes.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtDescripcionMotivo", "txtDescripcionTotal")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtMotivo", "txtTotal")
        'Motivos de Control
        If Opcion = 1 Then
            'Se consultan todos los datos
            Dim oDatos As LogicaNegocio.DsEstudioOficina = oAuditoria.ConsultarAreasOficinasParaAuditoriaCumplControl(Me.IdPlanAuditoria)
            ' The count loop further down depends on this column layout, reading reasons from
            ' index 5 up to the column just before "total".
            Dim dtNew As New System.Data.DataTable
            Dim tipo1 As Type
            Dim tipo2 As Type
            tipo1 = Type.GetType("System.Int32")
            tipo2 = Type.GetType("System.String")

            'Columnas del DataTable
            dtNew.Columns.Add("idEstudioOficinaAuditoria", tipo1)
            dtNew.Columns.Add("idArea", tipo2)
            dtNew.Columns.Add("nombreArea", tipo2)
            dtNew.Columns.Add("idOficina", tipo2)
            dtNew.Columns.Add("nombreOficina", tipo2)
            'Columnas de los motivos
            Dim contador As Integer = 0
            For Each motivo As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In datos.TblMotivoIncumplimientoSgr
                ' The column is named "motivo" plus the reason id, which is the exact field name
                ' bound by txtMotivo's "=Fields.motivo" expression below.
                dtNew.Columns.Add("motivo" & motivo.idMotivoIncumplimientoSgr, tipo2)
                Dim txtDescripcionMotivos As New Telerik.Reporting.TextBox
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionMotivos})
                ' Horizontal position is 8.4076 + 2.2327 × contador + 0.5 cm. contador 0 gives
                ' 8.9076 cm and contador 2 gives 13.3730 cm. The width equals the step, so the
                ' columns sit edge to edge.
                txtDescripcionMotivos.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.80952382087708, Telerik.Reporting.Drawing.UnitType.Cm))
                txtDescripcionMotivos.Name = "txtDescripcionMotivo" & contador
                txtDescripcionMotivos.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
                ' contador follows the For Each position, so indexing the reason table by it
                ' returns this same reason's description.
                txtDescripcionMotivos.Value = datos.TblMotivoIncumplimientoSgr(contador).motivo
                Dim txtMotivo As New Telerik.Reporting.TextBox
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtMotivo})
                txtMotivo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
                txtMotivo.Name = "txtMotivo" & contador
                txtMotivo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
                txtMotivo.Value = "=Fields.motivo" & motivo.idMotivoIncumplimientoSgr
                txtMotivo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
                contador = contador + 1
            Next
            ' The total column is added after every reason column, so it is always the last
            ' column.
            dtNew.Columns.Add("total", tipo2)
            Dim txtDescripcionTotal As New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionTotal})
            ' The total header takes the next slot after the last reason. With 3 reasons, contador
            ' is 3 and x = 8.9076 + 6.6981 = 15.6057 cm.
            txtDescripcionTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.80952382087708, Telerik.Reporting.Drawing.UnitType.Cm))
            txtDescripcionTotal.Name = "txtDescripcionTotal"
            txtDescripcionTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
            txtDescripcionTotal.Value = My.Resources.Idioma.Total
            txtDescripcionTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

            Dim txtTotal As New Telerik.Reporting.TextBox
            txtTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtTotal})
            txtTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
            txtTotal.Name = "txtTotal"
            txtTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
            txtTotal.Value = "=Fields.total"
            ' One table row is built per study-office row returned for the plan.
            For Each estudio As LogicaNegocio.DsEstudioOficina.TblEstudioOficinaRow In oDatos.TblEstudioOficina
                Dim dr As System.Data.DataRow = dtNew.NewRow()
                dr("idEstudioOficinaAuditoria") = estudio.idEstudioOficinaAuditoria
                dr("idArea") = estudio.idArea
                dr("nombreArea") = estudio.nombreArea
                ' Office id and name are filled only for rows flagged creadaPorUsuario; the others
                ' get a single space.
                If estudio.creadaPorUsuario Then
                    dr("idOficina") = estudio.idOficina
                    dr("nombreOficina") = estudio.nombreOficina
                Else
                    dr("idOficina") = " "
                    dr("nombreOficina") = " "
                End If
                Dim TotalVecesPorOficina As Integer = 0
                'se agrega los totales
                For i As Integer = 5 To dtNew.Columns.Count - 2
                    ' dr(0) holds the idEstudioOficinaAuditoria just stored, so the count is
                    ' looked up per study and reason.
                    Dim valor As Integer = oAuditoria.ConsultarNumeroVecesDeMotivoIncControlEnOficina(dr(0), datos.TblMotivoIncumplimientoSgr(i - 5).idMotivoIncumplimientoSgr)
                    dr(dtNew.Columns(i)) = valor
                    TotalVecesPorOficina = TotalVecesPorOficina + valor
                Next
                ' The total equals the sum of this row's reason cells, which is the same per-row
                ' total the chart uses as its bar numerator.
                dr("total") = TotalVecesPorOficina
                dtNew.Rows.Add(dr)
            Next


            ' The data is set on the processing instance passed as sender, not on the definition,
            ' so the definition's DataSource stays Nothing.
            Dim myReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
            Dim derivedDataTable As New DataTable("Table")
            ' Merge copies the schema and rows into a table named "Table", matching the DataMember
            ' set next.
            derivedDataTable.Merge(dtNew)
            myReport.DataMember = "Table"
            myReport.DataSource = derivedDataTable
            'Motivos de Norma
        Else

            'Se consultan todos los datos
            Dim oDatos As LogicaNegocio.DsOficinaAuditoria = oAuditoria.ConsultarAreasOficinasParaAuditoriaCumplNormas(Me.IdPlanAuditoria, 1)
            ' The norm branch mirrors the control branch: same column layout, but the first column
            ' holds idOficinaAuditoria.
            Dim dtNew2 As New System.Data.DataTable
            Dim tipo3 As Type
            Dim tipo4 As Type
            tipo3 = Type.GetType("System.Int32")
            tipo4 = Type.GetType("System.String")

            'Columnas del DataTable
            dtNew2.Columns.Add("idOficinaAuditoria", tipo3)
            dtNew2.Columns.Add("idArea", tipo4)
            dtNew2.Columns.Add("nombreArea", tipo4)
            dtNew2.Columns.Add("idOficina", tipo4)
            dtNew2.Columns.Add("nombreOficina", tipo4)
            'Columnas de los motivos
            Dim contador As Integer = 0
            For Each motivo As LogicaNegocio.DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In datos.TblMotivoIncumplimientoSgr
                ' Column names use the same "motivo" plus id pattern that the detail textbox
                ' expression binds to.
                dtNew2.Columns.Add("motivo" & motivo.idMotivoIncumplimientoSgr, tipo4)
                Dim txtDescripcionMotivos As New Telerik.Reporting.TextBox
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionMotivos})
                ' Uses the same positioning formula as the control branch.
                txtDescripcionMotivos.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.80952382087708, Telerik.Reporting.Drawing.UnitType.Cm))
                txtDescripcionMotivos.Name = "txtDescripcionMotivo" & contador
                txtDescripcionMotivos.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
                txtDescripcionMotivos.Value = datos.TblMotivoIncumplimientoSgr(contador).motivo
                Dim txtMotivo As New Telerik.Reporting.TextBox
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtMotivo})
                txtMotivo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
                txtMotivo.Name = "txtMotivo" & contador
                txtMotivo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
                txtMotivo.Value = "=Fields.motivo" & motivo.idMotivoIncumplimientoSgr
                txtMotivo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
                contador = contador + 1
            Next
            ' Kept last so the count loop's upper bound of Count − 2 stops before it.
            dtNew2.Columns.Add("total", tipo4)

            Dim txtDescripcionTotal As New Telerik.Reporting.TextBox
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionTotal})
            txtDescripcionTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.80952382087708, Telerik.Reporting.Drawing.UnitType.Cm))
            txtDescripcionTotal.Name = "txtDescripcionTotal"
            txtDescripcionTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
            txtDescripcionTotal.Value = My.Resources.Idioma.Total
            txtDescripcionTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

            Dim txtTotal As New Telerik.Reporting.TextBox
            txtTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtTotal})
            txtTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.40760707855225 + 2.23270368576049 * contador + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
            txtTotal.Name = "txtTotal"
            txtTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.23270368576049, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924, Telerik.Reporting.Drawing.UnitType.Cm))
            txtTotal.Value = "=Fields.total"
            ' One table row is built per office-audit row returned for the plan.
            For Each estudio As LogicaNegocio.DsOficinaAuditoria.TblOficinaAuditoriaRow In oDatos.TblOficinaAuditoria
                Dim dr As System.Data.DataRow = dtNew2.NewRow()
                dr("idOficinaAuditoria") = estudio.idOficinaAuditoria
                dr("idArea") = estudio.idArea
                dr("nombreArea") = estudio.nombreArea
                If estudio.creadaPorUsuario Then
                    dr("idOficina") = estudio.idOficina
                    dr("nombreOficina") = estudio.nombreOficina
                Else
                    dr("idOficina") = " "
                    dr("nombreOficina") = " "
                End If
                Dim TotalVecesPorOficina As Integer = 0
                'se agrega los totales
                For i As Integer = 5 To dtNew2.Columns.Count - 2
                    ' dr(0) here is idOficinaAuditoria, the key the norm count query expects.
                    Dim valor As Integer = oAuditoria.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(dr(0), datos.TblMotivoIncumplimientoSgr(i - 5).idMotivoIncumplimientoSgr)
                    dr(dtNew2.Columns(i)) = valor
                    TotalVecesPorOficina = TotalVecesPorOficina + valor
                Next
                dr("total") = TotalVecesPorOficina
                dtNew2.Rows.Add(dr)
            Next
            ' As in the control branch, the built table is handed to the processing instance under
            ' the "Table" member.
            Dim myReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
            Dim derivedDataTable As New DataTable("Table")
            derivedDataTable.Merge(dtNew2)
            myReport.DataMember = "Table"
            myReport.DataSource = derivedDataTable
        End If
    End Sub

    
    ''' <summary>
    ''' Reads the licence data set for the company and returns a fixed label followed by the
    ''' localized Licencia text and the company name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim logica As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet
        ds = Dao.LicenciaAdquirida(IdEmpresa)
        ' Only the first row of the first table is read, so an empty result fails here instead of
        ' returning a partial string.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
