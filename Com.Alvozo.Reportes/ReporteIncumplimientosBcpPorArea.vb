' Builds, at run time, a table and a bar chart of how often each noncompliance reason was recorded
' for the offices or areas selected in one BCP monitoring. Both NeedDataSource handlers read the
' same two data sets from the monitoring service, keyed by IdMonitoreoBcp, so that property must
' be set before the report is processed. The report handler adds one header box and one detail box
' per reason, plus a total column, and binds the rows it builds. The chart handler plots each
' office's share of the grand total. IdEmpresa also pushes its value into the report parameter of
' the same name.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteIncumplimientosBcpPorArea

    Dim _idEmpresa As Integer
    Dim _idMonitoreoBcp As Integer

    ''' <summary>
    ''' Leaving DataSource empty lets the NeedDataSource handlers supply the data when the report is
    ''' processed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

#Region " ID EMPRESA(PARAMETRO) "
    ''' <summary>
    ''' Establece el ID de la Empresa y llama a inicializar el valor del parámetro
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so both hold the same value once
            ' the setter returns.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    ''' <summary>
    ''' Establece el ID de la Empresa actual en la variable(parámetro)
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Assumes the report definition already declares a parameter named "IdEmpresa".
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la Empresa con el ID recibido
    ''' </summary>
    ''' <returns>nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        Dim servicioConfiguracion As Global.Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa

        ' Loads the company through the configuration service and returns nombreEmpresa from the
        ' first row, so the company data set must contain at least one row.
        servicioConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaActual As DsEmpresa = servicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return (dsEmpresaActual.tblEmpresa(0).nombreEmpresa)
    End Function

#End Region

#Region " ETIQUETAS "
    ''' <summary>
    ''' Returns localized text from the Idioma resources, so the label follows the resource culture
    ''' in effect.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
#End Region

#Region "ID_MONITOREO_BCP"
    ''' <summary>
    ''' Used by both NeedDataSource handlers as the key for every service query, so assign it before
    ''' rendering.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
        Get
            Return _idMonitoreoBcp
        End Get
    End Property
#End Region

#Region "encabezado"
    ''' <summary>
    ''' Heading text from the Idioma resources, like the other label functions.
    ''' </summary>
    Public Shared Function ReporteMotIncumplimientoPorArea() As String
        Return My.Resources.Idioma.ReporteIncumplimientosPorAreaOrganizacional
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function
#End Region

    Public Shared Function PorIncump() As String
        Return My.Resources.Idioma.PorIncump
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

#Region "Monitoreo"

    ''' <summary>
    ''' Carga el Data Source del Chart en tiempo de ejecución.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' The legend position is set even though the legend is hidden on the next line.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False
        Dim serieProteccion As New Telerik.Reporting.Charting.ChartSeries
        ' Series and X-axis items are cleared first so a repeated run of this handler does not
        ' keep bars or labels from an earlier pass.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        serieProteccion.Name = My.Resources.Idioma.ProteccionExistente
        serieProteccion.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        Dim servicioMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        'traer el total de incumplimientos de cada oficina mediante el conteo de cada motivo de incumplimiento
        Dim dsMotivoIncumplimientoBcp As Global.Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp = servicioMonitoreoBcp.ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(Me.IdMonitoreoBcp)
        Dim dsOficinaMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp

        Dim cantidad As Integer

        dsOficinaMonitoreoBcp = servicioMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo(Me.IdMonitoreoBcp)
        Dim numFila As Integer = 0
        Dim contador As Integer
        Dim proteccion As Decimal
        Dim oficinaArea As String
        Dim oficinaAreaDividida() As String
        Dim acortada As String
        Dim etiqueta As String


        Dim sumas As New List(Of Integer)
        Dim suma As Integer
        Dim i As Integer = 0
        ' First pass: for each office, sums the counts of every reason in this monitoring. One
        ' service call is made per office and reason. sumas keeps each office's sum in table
        ' order, and i accumulates the grand total.
        For Each oficinaMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp
            suma = 0
            For Each motivoIncumplimientoBcp As Global.Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow In dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp
                cantidad = servicioMonitoreoBcp.ConsultarNumVecesDeMotivoIncumplimientoPorOficina(oficinaMonitoreoBcp.idOficina, motivoIncumplimientoBcp.idMotivoIncumplimientoBcp)
                suma = suma + cantidad
            Next

            sumas.Add(suma)
            i = i + suma
        Next

        ' Second pass walks the same office table in the same order, so numFila lines each row up
        ' with its entry in sumas.
        For Each oficinaMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp
            ' A grand total of zero gives every bar 0, which avoids dividing by zero.
            If i = 0 Then
                proteccion = 0
            Else
                ' Rounds the share to two decimals before scaling, so the percentage is a whole
                ' number. Example: 1 of 3 gives 0.33, shown as 33; 2 of 3 gives 0.67, shown as 67.
                proteccion = (Decimal.Round(Convert.ToDecimal(sumas(numFila)) / Convert.ToDecimal(i), 2)) * 100
            End If
            ' Each bar is labelled with the office id. The visible axis text is added separately
            ' below in the same order, so axis item n matches bar n.
            serieProteccion.AddItem(Convert.ToDouble(proteccion), CType(oficinaMonitoreoBcp.idOficina, String))

            ' Offices created by the user are labelled with the office name, and the others with
            ' the area name.
            If oficinaMonitoreoBcp.creadaPorUsuario Then
                'Mostrar sólo nombre oficina
                etiqueta = ""
                oficinaArea = oficinaMonitoreoBcp.nombreOficina
                oficinaAreaDividida = Split(oficinaArea, " ")


                ' Only the first four space-separated positions are examined. Only words longer
                ' than four characters contribute, each cut to its first four letters with a
                ' leading space. Example: "Gerencia de Operaciones" gives " Gere Oper", because
                ' "de" is skipped.
                For contador = 0 To oficinaAreaDividida.Length - 1
                    If oficinaAreaDividida(contador) <> "" Then


                        If contador < 4 Then
                            If oficinaAreaDividida(contador).Count > 4 Then

                                acortada = oficinaAreaDividida(contador).Remove(4)
                                etiqueta = etiqueta & " " & acortada


                            End If
                        End If

                    End If
                Next
                ' The label can be empty if no word qualifies, but an axis item is still added so
                ' positions stay aligned with the bars.
                Me.Chart1.PlotArea.XAxis.AddItem(etiqueta)
            Else
                etiqueta = ""
                oficinaArea = oficinaMonitoreoBcp.nombreArea
                oficinaAreaDividida = Split(oficinaArea, " ")

                ' Same abbreviation rule as the office branch, applied to the area name.
                For contador = 0 To oficinaAreaDividida.Length - 1
                    If oficinaAreaDividida(contador) <> "" Then


                        If contador < 4 Then
                            If oficinaAreaDividida(contador).Count > 4 Then

                                acortada = oficinaAreaDividida(contador).Remove(4)
                                etiqueta = etiqueta & " " & acortada


                            End If
                        End If

                    End If
                Next
                Me.Chart1.PlotArea.XAxis.AddItem(etiqueta)

            End If

            numFila = numFila + 1

        Next

        serieProteccion.Appearance.TextAppearance.TextProperties.Color = Color.Black

        '===================================================== DAR COLOR A CADA BARRA ==============================================================
        Dim contadorColor As Integer = 0
        ' Nine colors are used in turn. The index resets after 8, so the tenth bar is Purple
        ' again.
        Dim colores() As System.Drawing.Color = New Color() {Color.Purple, Color.Blue, Color.Violet, Color.Yellow, Color.Navy, Color.Green, Color.Red, Color.Cyan, Color.Orange}

        Dim preItem As Global.Telerik.Reporting.Charting.ChartSeriesItem
        For Each preItem In serieProteccion.Items
            ' Resets before indexing, which keeps contadorColor within 0 to 8.
            If contadorColor > 8 Then
                contadorColor = 0
            End If
            preItem.Appearance.FillStyle.MainColor = colores(contadorColor)
            preItem.Appearance.FillStyle.SecondColor = colores(contadorColor)
            contadorColor = contadorColor + 1
        Next
        '==========================================================================================================================================

        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Places the labels at 15 + 5 = 20, and the angle below evaluates to 290.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(+15, Single) + CType(5, Single)
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(+360 - 70, Single)

        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after all items and colors are set.
        Me.Chart1.Series.Add(serieProteccion)

    End Sub

    ''' <summary>
    ''' Carga el Table Data Source del Report en tiempo de ejecución.
    ''' Se le envía datos al Reporte desde el código para que los muestre.
    ''' </summary>
    Private Sub ReporteIncumplimientosBcpPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        'traer el total de incumplimientos de cada oficina mediante el conteo de cada motivo de incumplimiento

        Dim servicioMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' The reasons are read in a fixed order. That order sets the dynamic column order and is
        ' reused by index when the counts are filled in below.
        Dim dsMotivoIncumplimientoBcp As Global.Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp = servicioMonitoreoBcp.ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(Me.IdMonitoreoBcp)
        Dim dsOficinaMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp = servicioMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo(Me.IdMonitoreoBcp)

        Dim cantidad As Integer
        Dim total As Integer
        Dim columnaCount As Integer

        ' The table layout is: columns 0 to 3 are fixed, then one "motivo<id>" column per reason,
        ' then "total" last. The count loop below depends on this layout.
        Dim tblReporteIncumplimientosBcpPorArea As New DataTable
        Dim tipoInteger As Type = System.Type.GetType("System.Int32")
        Dim tipoString As Type = System.Type.GetType("System.String")


        tblReporteIncumplimientosBcpPorArea.Columns.Add("idOficina", tipoString)
        tblReporteIncumplimientosBcpPorArea.Columns.Add("idArea", tipoString)
        tblReporteIncumplimientosBcpPorArea.Columns.Add("nombreArea", tipoString)
        tblReporteIncumplimientosBcpPorArea.Columns.Add("nombreOficina", tipoString)

        Dim numFila As Integer = 0
        ' Called for both sections before any new boxes are added, passing the name prefixes the
        ' new boxes use.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtDescripcionMotivo", "txtDescripcionTotal")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtMotivo", "txtTotal")

        For Each motivoIncumplimientoBcp As Global.Com.Alvozo.LogicaNegocio.DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow In dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp

            ' The column name carries the reason id, and the detail box binds to that same name
            ' through "=Fields.motivo<id>".
            tblReporteIncumplimientosBcpPorArea.Columns.Add("motivo" + CType(motivoIncumplimientoBcp.idMotivoIncumplimientoBcp, String), tipoString)
            'Creamos el text box para su origen de datos
            Dim txtDescripcionMotivo As New Telerik.Reporting.TextBox
            ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionMotivo})
            With txtDescripcionMotivo
                ' Boxes sit in columns spaced by the box width: X = 8.4076 + 2.2327 × n + 0.5.
                ' Example: n = 0 gives 8.9076, and n = 1 gives 11.1403. The header and detail
                ' boxes share X, so they line up.
                .Location = New Telerik.Reporting.Drawing.PointU(CType((8.407607078552246R + (CType(2.232703685760498R, Double) * CType(numFila, Double))) + CType(0.5R, Double), Telerik.Reporting.Drawing.Unit), CType(3.8095238208770752R, Telerik.Reporting.Drawing.Unit))
                .Name = "txtDescripcionMotivo" + CType(numFila, String)
                .Size = New Telerik.Reporting.Drawing.SizeU(CType(2.2327036857604981R, Telerik.Reporting.Drawing.Unit), CType(0.59999984502792358R, Telerik.Reporting.Drawing.Unit))
                ' Reads the caption by position numFila, which matches motivoIncumplimientoBcp
                ' because both follow the same table order.
                .Value = dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(numFila).motivo
            End With

            'Creamos el text box para su origen de datos
            Dim txtMotivo As New Telerik.Reporting.TextBox
            DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtMotivo})
            With txtMotivo
                .Location = New Telerik.Reporting.Drawing.PointU(CType((8.407607078552246R + (CType(2.232703685760498R, Double) * CType(numFila, Double))) + CType(0.5R, Double), Telerik.Reporting.Drawing.Unit), CType(0.053110275417566299R, Telerik.Reporting.Drawing.Unit))
                .Name = "txtMotivo" + numFila.ToString
                .Size = New Telerik.Reporting.Drawing.SizeU(CType(2.2327036857604981R, Telerik.Reporting.Drawing.Unit), CType(0.59999984502792358R, Telerik.Reporting.Drawing.Unit))
                .Value = "=Fields.motivo" + CType(motivoIncumplimientoBcp.idMotivoIncumplimientoBcp, String)
            End With

            ' After the loop, numFila equals the number of reasons, which places the total boxes
            ' in the next column slot.
            numFila = numFila + 1
        Next

        'Creamos columna total
        tblReporteIncumplimientosBcpPorArea.Columns.Add("total", tipoString)

        'Creamos el text box para su origen de datos
        Dim txtDescripcionTotal As New Telerik.Reporting.TextBox
        ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtDescripcionTotal})
        With txtDescripcionTotal
            ' With three reasons, n = 3, so the Total heading lands at 8.4076 + 6.6981 + 0.5 =
            ' 15.6057.
            .Location = New Telerik.Reporting.Drawing.PointU(CType((8.407607078552246R + (CType(2.232703685760498R, Double) * CType(numFila, Double))) + CType(0.5R, Double), Telerik.Reporting.Drawing.Unit), CType(3.8095238208770752R, Telerik.Reporting.Drawing.Unit))
            .Name = "txtDescripcionTotal"
            .Size = New Telerik.Reporting.Drawing.SizeU(CType(2.2327036857604981R, Telerik.Reporting.Drawing.Unit), CType(0.59999984502792358R, Telerik.Reporting.Drawing.Unit))
            .Value = My.Resources.Idioma.Total
        End With

        'Creamos el text box para su origen de datos
        Dim txtTotal As New Telerik.Reporting.TextBox
        DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {txtTotal})
        With txtTotal
            .Location = New Telerik.Reporting.Drawing.PointU(CType((8.407607078552246R + (CType(2.232703685760498R, Double) * CType(numFila, Double))) + CType(0.5R, Double), Telerik.Reporting.Drawing.Unit), CType(0.053110275417566299R, Telerik.Reporting.Drawing.Unit))
            .Name = "txtTotal"
            .Size = New Telerik.Reporting.Drawing.SizeU(CType(2.2327036857604981R, Telerik.Reporting.Drawing.Unit), CType(0.59999984502792358R, Telerik.Reporting.Drawing.Unit))
            .Value = "=Fields.total"
        End With

        For Each oficinaMonitoreoBcp As Global.Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp

            Dim fila As DataRow = tblReporteIncumplimientosBcpPorArea.NewRow()

            ' idArea and nombreArea are filled for every row. The office name is filled only for
            ' offices created by the user, and the others get a single space.
            fila.Item("idArea") = oficinaMonitoreoBcp.idArea
            fila.Item("nombreArea") = oficinaMonitoreoBcp.nombreArea
            'Se comprueba si la oficina o área fueron creadas manualmente por el usuario o si existen en BD
            If oficinaMonitoreoBcp.creadaPorUsuario Then
                fila.Item("idOficina") = oficinaMonitoreoBcp.idOficina
                fila.Item("nombreOficina") = oficinaMonitoreoBcp.nombreOficina
            Else
                fila.Item("idOficina") = oficinaMonitoreoBcp.idOficina
                fila.Item("nombreOficina") = " "
            End If

            total = 0
            'Recorremos los motivos de Incumplimiento
            For columnaCount = 4 To tblReporteIncumplimientosBcpPorArea.Columns.Count - 2
                ' fila.Item(0) is idOficina, which was just assigned in both branches above.
                cantidad = servicioMonitoreoBcp.ConsultarNumVecesDeMotivoIncumplimientoPorOficina(fila.Item(0), dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(columnaCount - 4).idMotivoIncumplimientoBcp)
                fila.Item(tblReporteIncumplimientosBcpPorArea.Columns.Item(columnaCount)) = cantidad
                total = total + cantidad
            Next
            ' The total is the sum of the reason counts in this row, the same figure the chart
            ' sums per office.
            fila.Item("total") = total

            tblReporteIncumplimientosBcpPorArea.Rows.Add(fila)

        Next

        ' The data is bound to the processing report passed as sender, not to the report
        ' definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)


        ' Merging into a table named "Table" copies the built schema and rows under the name that
        ' DataMember selects.
        Dim d As DataTable = New DataTable("Table")

        d.Merge(tblReporteIncumplimientosBcpPorArea)

        processingReport.DataMember = "Table"
        processingReport.DataSource = d

    End Sub
#End Region

    ''' <summary>
    ''' Builds the licence line from a fixed prefix, the localized Licencia text and nombreEmpresa
    ''' from the first row of the first table returned by LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim _dsEmpresa As DataSet = _daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return ("ControlRisk®, " + My.Resources.Idioma.Licencia + " " & _dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa"))

    End Function

End Class
