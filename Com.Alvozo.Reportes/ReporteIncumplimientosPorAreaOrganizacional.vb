' Builds a Telerik report that counts, for each area and office scheduled in a monitoring, how
' many times each non-compliance reason was recorded, and charts each row's share of all recorded
' reasons. Setting IdEmpresa or IdEstudio writes the value into a report parameter, while
' IdMonitoreo is only stored and is read later by the two NeedDataSource handlers. The main
' handler creates one table column and one header/detail text box pair per reason at run time,
' then fills one row per office with a count from the service for each reason. The chart handler
' repeats the same queries to turn row totals into percentages with shortened category labels.
' Shared functions return localized resource strings, or look up company, study and license names.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Partial Public Class ReporteIncumplimientosPorAreaOrganizacional
    Inherits Telerik.Reporting.Report
    Sub New()
        InitializeComponent()
        ' Clearing the data source leaves the report with no data, so Telerik raises
        ' NeedDataSource and the handler below supplies the table at processing time.
        Me.DataSource = Nothing

    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Valor As Integer)
            ' The report parameter is written before the backing field, so if the parameter lookup
            ' throws, the field keeps its previous value.
            InicializarEmpresa(Valor)
            _idEmpresa = Valor
        End Set

    End Property

    ''' <summary>
    ''' Looks up the parameter by its string name, so renaming the report parameter means changing
    ''' this literal too.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        'inicializar parametros del reporte
        ReportParameters("IdEmpresa").Value = IdEmpresa


    End Sub


    ''' <summary>
    ''' Uses the first row of the loaded company table; an empty result makes the row 0 index throw.
    ''' No return type is declared, so callers receive Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa = ServicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' These one-line functions expose localized texts from the Idioma resources.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function Motivo() As String
        Return My.Resources.Idioma.Motivo
    End Function

    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Valor As Integer)
            ' Same order as IdEmpresa: the report parameter is set before the field is stored.
            InicializarEstudio(Valor)
            _idEstudio = Valor
        End Set
    End Property

    Private _idMonitoreo As Integer
    ''' <summary>
    ''' Unlike the other two IDs, this one touches no report parameter. Both handlers read it, so if
    ''' it is never set they query with 0.
    ''' </summary>
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal Valor As Integer)
            _idMonitoreo = Valor
        End Set
    End Property

    ''' <summary>
    ''' Fails if the report defines no parameter named IdEstudio.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)

        'inicializar parametros del reporte
        ReportParameters("IdEstudio").Value = IdEstudio

    End Sub
    ''' <summary>
    ''' Takes the study name from row 0; an empty study table throws here.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ServicioImpactoInherenteEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio = ServicioImpactoInherenteEtapaUno.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteIncumplimientosPorAreaOrganizacional() As String
        Return My.Resources.Idioma.ReporteIncumplimientosPorAreaOrganizacional
    End Function
    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function
    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function PorIncump() As String
        Return My.Resources.Idioma.PorIncump
    End Function

    ''' <summary>
    ''' Builds the report's data table. It has five fixed columns, then one column named motivo plus
    ''' the reason id for each reason, then total. Header and detail text boxes for each reason are
    ''' placed 2.23 cm apart, starting at x = 8.41 + 0.5 cm. For example, reason n = 0 sits at about
    ''' 8.91 cm and n = 1 at about 11.14 cm. With three reasons, the total box lands at 8.41 + 3 ×
    ''' 2.23 + 0.5 ≈ 15.61 cm.
    ''' </summary>
    Private Sub ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim sistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        'cargar todos los motivos de incumplimientos registrados para el estudio
        Dim dsMotivosIncumplimiento As DsMotivoIncumplimiento = sistemaGestionRiesgosEtapaSiete.ConsultarMotivosIncumplimientoPorIDMonitoreo(Me.IdMonitoreo)
        'cargar Areas Y Oficinas programadas
        Dim dsEstudiosOficina As DsEstudioOficina = sistemaGestionRiesgosEtapaSiete.ConsultarAreasOficinasParaMonitoreo(Me.IdMonitoreo)


        'cargar reporte con la informacion de las oficinas y motivos de incumplimientos reportados
        Dim dt As New System.Data.DataTable

        Dim columnType As Type = System.Type.GetType("System.Int32")
        Dim columnTypeString As Type = System.Type.GetType("System.String")

        dt.Columns.Add("idEstudioOficina", columnType)
        dt.Columns.Add("idArea", columnTypeString)
        dt.Columns.Add("nombreArea", columnTypeString)

        dt.Columns.Add("idOficina", columnTypeString)
        dt.Columns.Add("nombreOficina", columnTypeString)

        'agregar columnas del motivo de incumplimientos dinamicamente a la consulta
        'y da nombre a las cabeceras 
        Dim motivos As Integer = 0
        ' Runs before any new text boxes are added, on the same two sections that receive them
        ' below.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtDescripcionMotivo", "txtDescripcionTotal")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtMotivo", "txtTotal")
        ' The order of this loop fixes the layout. Reason k goes into column 5 + k, and the count
        ' loop below relies on that mapping.
        For Each row As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In dsMotivosIncumplimiento.TblMotivoIncumplimiento
            ' The detail text box binds to Fields.motivo plus the id, so the column name and the
            ' expression must be built the same way. A repeated reason id would make Columns.Add
            ' throw on the duplicate name.
            Dim columnName As String = "motivo" & row.idMotivoIncumplimiento
            dt.Columns.Add(columnName, columnTypeString)

            Dim lblDescripcionMotivo As New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {lblDescripcionMotivo})
            lblDescripcionMotivo.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.407607078552246 + 2.232703685760498 * motivos + 0.5), Telerik.Reporting.Drawing.Unit.Cm(3.809523820877075))
            lblDescripcionMotivo.Name = "txtDescripcionMotivo" & motivos
            lblDescripcionMotivo.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.232703685760498), Telerik.Reporting.Drawing.Unit.Cm(0.5999998450279236))
            ' Indexing by the counter instead of using row gives the same record, because motivos
            ' equals the number of iterations done so far.
            lblDescripcionMotivo.Value = dsMotivosIncumplimiento.TblMotivoIncumplimiento(motivos).motivo


            Dim txtMotivo As New Telerik.Reporting.TextBox()
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtMotivo})
            txtMotivo.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.407607078552246 + 2.232703685760498 * motivos + 0.5), Telerik.Reporting.Drawing.Unit.Cm(0.0531102754175663))
            txtMotivo.Name = "txtMotivo" & motivos
            txtMotivo.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.232703685760498), Telerik.Reporting.Drawing.Unit.Cm(0.5999998450279236))
            txtMotivo.Value = "=Fields.motivo" & row.idMotivoIncumplimiento
            motivos = motivos + 1
        Next

        ' Total is added last so that the reason columns occupy indices 5 through Count - 2.
        dt.Columns.Add("total", columnTypeString)


        Dim lblDescripcionTotal As New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {lblDescripcionTotal})
        ' After the loop, motivos equals the number of reasons, so the total box sits one slot to
        ' the right of the last reason box.
        lblDescripcionTotal.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.407607078552246 + 2.232703685760498 * motivos + 0.5), Telerik.Reporting.Drawing.Unit.Cm(3.809523820877075))
        lblDescripcionTotal.Name = "txtDescripcionTotal"
        lblDescripcionTotal.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.232703685760498), Telerik.Reporting.Drawing.Unit.Cm(0.5999998450279236))
        lblDescripcionTotal.Value = My.Resources.Idioma.Total

        Dim txtTotal As New Telerik.Reporting.TextBox()
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtTotal})
        txtTotal.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.407607078552246 + 2.232703685760498 * motivos + 0.5), Telerik.Reporting.Drawing.Unit.Cm(0.0531102754175663))
        txtTotal.Name = "txtTotal"
        txtTotal.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.232703685760498), Telerik.Reporting.Drawing.Unit.Cm(0.5999998450279236))
        txtTotal.Value = "=Fields.total"


        'ahora debemos cargar las areas y oficinas programadas en el estudio
        'cargarlas en la tabla dinamica con los motivos cargados anteriormente
        'de aqui en adelante sera consultas a la BD para traer numero de veces seleccionada cada oficina
        ' y cargarlas a la tabla

        For Each item As DsEstudioOficina.TblEstudioOficinaRow In dsEstudiosOficina.TblEstudioOficina
            Dim r As System.Data.DataRow = dt.NewRow
            r.Item("idEstudioOficina") = item.idEstudioOficina
            r.Item("idArea") = item.idArea
            r.Item("nombreArea") = item.nombreArea

            ' Rows not created by a user show a single space in the office columns, so only the
            ' area identifies them.
            If item.creadaPorUsuario Then
                r.Item("idOficina") = item.idOficina
                r.Item("nombreOficina") = item.nombreOficina

            Else
                r.Item("idOficina") = " "
                r.Item("nombreOficina") = " "
            End If

            Dim total As Integer = 0
            Dim count As Integer
            ' With three reasons the table has 9 columns, so this runs from 5 to 7. With no
            ' reasons Count is 6, the loop runs zero times, and total stays 0.
            For index As Integer = 5 To dt.Columns.Count - 2
                ' r(0) is idEstudioOficina, and index - 5 maps the column back to the reason row
                ' that created it. The service is called once per office per reason.
                count = sistemaGestionRiesgosEtapaSiete.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(r(0), dsMotivosIncumplimiento.TblMotivoIncumplimiento(index - 5).idMotivoIncumplimiento)
                r.Item(dt.Columns(index)) = count
                total = total + count
            Next

            r.Item("total") = total
            dt.Rows.Add(r)
        Next

        ' The data is assigned to the processing instance passed as sender, not to the report
        ' definition.
        Dim report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merge copies the schema and rows into a table named "Table", which is the name
        ' DataMember selects.
        Dim copy As New System.Data.DataTable("Table")
        copy.Merge(dt)
        report.DataMember = "Table"
        report.DataSource = copy

    End Sub

    ''' <summary>
    ''' Issues the same reason and office queries as the table handler, so the per-office counts are
    ''' fetched again for the chart.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False


        Dim series As New Telerik.Reporting.Charting.ChartSeries()
        ' The series and axis items are cleared first so that processing again does not stack old
        ' bars or labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        series.Name = My.Resources.Idioma.ProteccionExistente
        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

        Dim sistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        'cargar todos los motivos de incumplimientos registrados para el estudio
        Dim dsMotivosIncumplimiento As DsMotivoIncumplimiento = sistemaGestionRiesgosEtapaSiete.ConsultarMotivosIncumplimientoPorIDMonitoreo(Me.IdMonitoreo)
        'cargar Areas Y Oficinas programadas
        Dim dsEstudiosOficina As DsEstudioOficina = sistemaGestionRiesgosEtapaSiete.ConsultarAreasOficinasParaMonitoreo(Me.IdMonitoreo)

        Dim i As Integer = 0
        Dim listaTotales As New List(Of Integer)
        Dim total As Integer = 0
        Dim count As Integer
        ' First pass: sums each office's counts into listaTotales, in row order, and adds them to
        ' the grand total.
        For Each item As DsEstudioOficina.TblEstudioOficinaRow In dsEstudiosOficina.TblEstudioOficina
            Dim rowTotal = 0
            For Each row As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In dsMotivosIncumplimiento.TblMotivoIncumplimiento
                count = sistemaGestionRiesgosEtapaSiete.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(item.idEstudioOficina, row.idMotivoIncumplimiento)
                rowTotal = rowTotal + count
            Next
            listaTotales.Add(rowTotal)
            total = total + rowTotal
        Next
        For Each item As DsEstudioOficina.TblEstudioOficinaRow In dsEstudiosOficina.TblEstudioOficina
            Dim porcentaje As Decimal = 0
            ' When nothing was recorded, every bar stays at 0 rather than dividing by zero.
            If total <> 0 Then
                ' The ratio is rounded to two decimals before scaling, so bars are whole
                ' percentages. For example, 3 of 7 gives 0.4286, which rounds to 0.43 and becomes
                ' 43. Because of the rounding, the bars need not add up to exactly 100.
                porcentaje = Math.Round((Convert.ToDecimal(listaTotales(i)) / Convert.ToDecimal(total)), 2) * 100
            End If
            ' i walks listaTotales in the same row order as the first pass, so each percentage
            ' pairs with its own office.
            series.AddItem(Convert.ToDouble(porcentaje), CStr(item.idOficina))
            ' User-created rows are labelled from the office name, and the others from the area
            ' name.
            If item.creadaPorUsuario Then

                Dim textoCategoria As String = ""
                Dim nombre As String = item.nombreOficina
                ' Only pieces at positions 0 to 3 that are longer than four characters are kept,
                ' each cut to four characters with a leading space. For example, "Oficina de
                ' Control Interno" gives " Ofic Cont Inte". Empty pieces from double spaces still
                ' use up a position. A name made only of short words gives an empty label.
                Dim array() As String = Split(nombre, " ")
                Dim category As String
                For j As Integer = 0 To array.Length - 1
                    If array(j) <> "" Then
                        If j < 4 Then
                            ' Count here is the LINQ count of characters, which equals the word
                            ' length.
                            If array(j).Count > 4 Then
                                category = array(j).Remove(4)
                                textoCategoria = textoCategoria & " " & category
                            End If
                        End If
                    End If
                Next
                Me.Chart1.PlotArea.XAxis.AddItem(textoCategoria)
            Else
                ' Same abbreviation rule as above, applied to the area name.
                Dim textoCategoria As String = ""
                Dim nombre As String = item.nombreArea
                Dim array() As String = Split(nombre, " ")
                Dim category As String
                For j As Integer = 0 To array.Length - 1
                    If array(j) <> "" Then
                        If j < 4 Then
                            If array(j).Count > 4 Then
                                category = array(j).Remove(4)
                                textoCategoria = textoCategoria & " " & category
                            End If
                        End If
                    End If
                Next
                Me.Chart1.PlotArea.XAxis.AddItem(textoCategoria)
            End If
            i = i + 1
        Next
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Dim n As Integer = 0

        ' Nine colors are listed; the check below wraps the index after the ninth, so the tenth
        ' bar reuses purple.
        Dim colorList() As Color = {Color.Purple, Color.Blue, Color.Violet, Color.Yellow, Color.Navy, Color.Green, Color.Red, Color.Cyan, Color.Orange}
        ' load the chart series item colors from the color list
        For Each SeriesItem As Telerik.Reporting.Charting.ChartSeriesItem In series.Items
            If n > 8 Then
                n = 0
            End If
            SeriesItem.Appearance.FillStyle.MainColor = colorList(n)
            SeriesItem.Appearance.FillStyle.SecondColor = colorList(n)
            n = n + 1
        Next
        ' With auto scaling off, the axis shows the category labels added in the loop instead of
        ' generated ones.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.Series.Add(series)

        Me.Chart1.PlotArea.XAxis.Visible = CType(2, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)

    End Sub
    ''' <summary>
    ''' Reads the first row of the first table returned by DaoEmpresa.LicenciaAdquirida, so an empty
    ''' result throws on indexing. The company name is appended after a fixed prefix and the
    ''' localized license word.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ServicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Particion As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEstudio As System.Data.DataSet = Particion.LicenciaAdquirida(IdEmpresa)


        Dim text As String = "ControlRisk®, " & My.Resources.Idioma.Licencia & " "

        Return text & dsEstudio.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function
End Class
