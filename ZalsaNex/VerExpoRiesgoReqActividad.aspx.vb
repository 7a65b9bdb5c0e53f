' Shows, for one company and one critical activity, a matrix of risk exposure per requirement and
' per risk category in the company's current BCP monitoring, along with a chart report. Page_Load
' takes the company and activity ids from the query string on the first request and keeps them,
' together with the monitoring id, in labels. On every request it reads them back into fields and
' rebuilds the matrix. CrearMatriz asks the monitoring service to calculate exposure, binds a
' table of requirements against categories to gvMatriz, fills each cell with a service value, and
' then points the chart report at the same ids. The monitoring label must be filled before
' CrearMatriz runs, because CrearMatriz parses its text as an integer.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio

Public Class VerExpoRiesgoReqActividad
    Inherits BasePage
    ''' <summary>
    ''' These fields are rebuilt on every request. Their lasting copies are the hidden labels, which
    ''' keep their text across postbacks through view state.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idActividadCritica As Integer

    ''' <summary>
    ''' Order matters here. The company block fills lblIdMonitoreoBcp before the activity block
    ''' calls CrearMatriz, which reads that label.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' The query string is read only on the first request. Postbacks rely on the label values
        ' written here.
        If Not IsPostBack Then
            If Not (IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If
            If Not (IsNothing(Request("IdActividadCritica"))) Then
                idActividadCritica = CInt(Request("IdActividadCritica"))
                lblIdActividadCritica.Text = idActividadCritica
                CrearMatriz(idEmpresa, idActividadCritica)
                cargarNombreActividad(idActividadCritica)
            End If
        End If
        ' This runs on every request, the first one included. It restores the fields before any
        ' button handler uses them, because Load fires before postback click events.
        If Not (lblIdEmpresa.Text = "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not (lblIdMonitoreoBcp.Text = "") Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If Not (lblIdActividadCritica.Text = "") Then
            idActividadCritica = CInt(lblIdActividadCritica.Text)
            ' The matrix is built from dynamically added controls, so it is rebuilt on every
            ' request. On the first request this is its second build, after the one at the top of
            ' Page_Load.
            CrearMatriz(idEmpresa, idActividadCritica)
        End If
    End Sub

    ''' <summary>
    ''' Uses the first row the service returns, so the company id must match at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim servicioEmpresaNegocio As IConfiguracionEmpresa
        servicioEmpresaNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresaNegocio.CargarEmpresa(idEmpresaConsulta)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub cargarNombreActividad(ByVal idActividadCritica As Integer)
        Dim servicioActividadCritica As IPlanContinuidadNegocio
        Dim dsActividadCritica As DsActividadCritica
        servicioActividadCritica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        dsActividadCritica = servicioActividadCritica.ConsultarActividadCriticaPorId(idActividadCritica)
        ' Format is given only the resource string, so it returns that text unchanged. The result
        ' reads as the resource label, then ": ", then the description of the first returned
        ' activity row.
        lblDatosActividad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblActividad")) + ": " + dsActividadCritica.TblActividadCritica(0).descripcionActividad
    End Sub

    ''' <summary>
    ''' Returns the label text rather than a typed value. Callers in this page use only the label it
    ''' sets.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        ' When no current monitoring exists, the label keeps its previous text. On a first request
        ' that text is empty.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Builds the grid in two passes. First it builds and binds a DataTable shaped like the final
    ''' matrix. Then it walks the rendered rows and overwrites cell text with values fetched per
    ''' requirement or per category.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer)

        idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' The calculation is called first, ahead of every query that follows in this method.
        servicioMonitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorActividad(idEmpresa, idMonitoreoBcp, idActividadCritica)
        Dim dsReq As DsRequerimientoBcp
        Dim dsCat As DsCategoriaBcp

        dsReq = servicioMonitoreoBcp.ConsultarRequerimientosAsociadosAActividad(CInt(lblIdMonitoreoBcp.Text), idActividadCritica)

        dsCat = servicioMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, CInt(lblIdMonitoreoBcp.Text))

        Dim colIdReq As String
        Dim colDescripcionReq As String
        Dim ValorsiNoHayVariableEnLaTabla As String
        Dim tabla As New DataTable
        Dim dr As DataRow
        Dim filaSumatoriaCateg As DataRow
        Dim filaPorcentajeExpoRiesgo As DataRow
        Dim filaRankingExpoRiesgo As DataRow
        Dim colIdCat As Integer
        Dim colDescripcionCat As Integer
        Dim i As Integer
        Dim myTextBox As TextBox
        Dim txtTotal As TextBox
        Dim decValorTotalCatxReq As Decimal
        Dim dr1 As DataRow
        Dim decValor As Decimal
        ' DataTable column names must be unique, so the id and description columns are told apart
        ' only by one versus two spaces. Both show as blank headers.
        colIdReq = " "
        colDescripcionReq = "  "
        ValorsiNoHayVariableEnLaTabla = "  "
        tabla.Columns.Add(colIdReq, System.Type.GetType("System.Int32"))
        tabla.Columns.Add(colDescripcionReq, System.Type.GetType("System.String"))
        i = 0

        Dim index As Int32
        Dim totalExpoRiesgObtenido As String
        Dim irDsActividadMonitoreo As DsActividadMonitoreo
        Dim idCategoria As Integer
        ' Each category gets its own column named with its id and description, in dsCat order.
        ' Grid column i therefore maps to dsCat row i - 2.
        For Each filaCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCat.TblCategoriaBcp
            tabla.Columns.Add(CStr(filaCategoria.idCategoriaRiesgo) + " " + filaCategoria.descripcionCategoria, System.Type.GetType("System.String"))
        Next
        ' With n categories, columns 0 and 1 hold the id and description, columns 2 to n+1 hold
        ' the categories, and the three unnamed columns sit at n+2, n+3 and n+4. For example, with
        ' 3 categories they are at 5, 6 and 7.
        Dim totalColumnas As Integer = dsCat.TblCategoriaBcp.Count + 2
        tabla.Columns.Add()
        Dim totalColumnas1 As Integer = dsCat.TblCategoriaBcp.Count + 3
        tabla.Columns.Add()
        Dim totalColumnas2 As Integer = dsCat.TblCategoriaBcp.Count + 4
        tabla.Columns.Add()

        For Each fila As DsRequerimientoBcp.TblRequerimientoBcpRow In dsReq.TblRequerimientoBcp
            dr = tabla.NewRow
            dr(colIdReq) = fila.idRequerimientoBcp
            ' Long descriptions are cut to 45 characters plus "...". A 60-character description
            ' therefore shows as 48 characters.
            If fila.descripcionRequerimiento.Length > 45 Then
                dr(colDescripcionReq) = fila.descripcionRequerimiento.Remove(45) + "..."
            Else
                dr(colDescripcionReq) = fila.descripcionRequerimiento
            End If
            tabla.Rows.Add(dr)
        Next

        ' Summary rows have no id. The GridView renders that empty cell as "&nbsp;", which the
        ' loop below uses to tell them apart from requirement rows.
        colIdCat = dsReq.TblRequerimientoBcp.Count + 2
        filaSumatoriaCateg = tabla.NewRow
        filaSumatoriaCateg(colDescripcionReq) = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        tabla.Rows.Add(filaSumatoriaCateg)

        colDescripcionCat = dsReq.TblRequerimientoBcp.Count + 3
        filaPorcentajeExpoRiesgo = tabla.NewRow
        filaPorcentajeExpoRiesgo(colDescripcionReq) = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo"))
        tabla.Rows.Add(filaPorcentajeExpoRiesgo)

        Dim colIdCat2 As Integer = dsReq.TblRequerimientoBcp.Count + 4
        filaRankingExpoRiesgo = tabla.NewRow
        filaRankingExpoRiesgo(colDescripcionReq) = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        tabla.Rows.Add(filaRankingExpoRiesgo)

        ' The header indexes below assume the grid renders one cell per table column, in table
        ' order.
        gvMatriz.DataSource = tabla
        gvMatriz.DataBind()
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        gvMatriz.HeaderRow.Cells(totalColumnas).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria"))
        gvMatriz.HeaderRow.Cells(totalColumnas).Visible = True
        gvMatriz.HeaderRow.Cells(totalColumnas1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoReq"))
        gvMatriz.HeaderRow.Cells(totalColumnas1).Visible = True
        gvMatriz.HeaderRow.Cells(totalColumnas2).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))
        gvMatriz.HeaderRow.Cells(totalColumnas2).Visible = True
        ' The integer converts to a width in pixels.
        gvMatriz.Width = CInt("800")

        Dim lblColIdCat As System.Web.UI.WebControls.Label
        Dim fila2 As System.Web.UI.WebControls.GridViewRow
        Dim j As Integer
        Dim celda As System.Web.UI.WebControls.TableCell
        Dim rankingCategoria As Integer
        Dim iterador As Integer
        Dim campoVacio As Integer
        Dim textboxVacio As TextBox

        ' Every data row has Cells.Count = n + 5. Requirement rows get per-category values, and
        ' the three summary rows are filled in the Else branch.
        For Each fila2 In gvMatriz.Rows
            If fila2.RowType = DataControlRowType.DataRow Then
                fila2.Cells(0).Visible = True
                fila2.Cells(0).Font.Bold = True
                fila2.Cells(1).Font.Bold = True
                fila2.Cells(1).Width = 300
                decValorTotalCatxReq = 0
                ' i runs over the category columns only, from 2 to Count - 4. With 3 categories
                ' that is 2 to 4, leaving 5, 6 and 7 for the total, percentage and ranking.
                For i = 2 To fila2.Cells.Count - 4
                    If Not fila2.Cells(0).Text = "&nbsp;" Then
                        celda = fila2.Cells(i)
                        myTextBox = New System.Web.UI.WebControls.TextBox()

                        myTextBox.Width = Unit.Pixel(45)
                        myTextBox.Height = Unit.Pixel(17)
                        myTextBox.TextMode = TextBoxMode.SingleLine
                        celda.Controls.Add(myTextBox)

                        lblColIdCat = New System.Web.UI.WebControls.Label
                        ' The hidden label carries the category id. Its text is also the source of
                        ' the category id passed to the query below.
                        lblColIdCat.Text = dsCat.TblCategoriaBcp(i - 2).idCategoriaBcp
                        lblColIdCat.Visible = False
                        celda.Controls.Add(lblColIdCat)

                        ' The requirement id comes from parsing the rendered text of cell 0, which
                        ' holds the bound idRequerimientoBcp.
                        irDsActividadMonitoreo = servicioMonitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoriaVistaPorActividad(CInt(fila2.Cells(0).Text), CInt(lblColIdCat.Text), CInt(lblIdMonitoreoBcp.Text), idActividadCritica)
                        totalExpoRiesgObtenido = ""
                        ' Each returned row is rounded to 2 decimals and added to the row total.
                        ' The cell shows the last one. If no row comes back, the cell is empty and
                        ' the total is unchanged. For example, values 1.254, 2.5 and 0.75 across
                        ' three categories give cells 1.25, 2.5 and 0.75 and a total of 4.5.
                        For Each row As DsActividadMonitoreo.TblActividadMonitoreoRow In irDsActividadMonitoreo.TblActividadMonitoreo
                            totalExpoRiesgObtenido = Math.Round(row.valorExpoRiesgo, 2)
                            decValorTotalCatxReq = decValorTotalCatxReq + Convert.ToDecimal(totalExpoRiesgObtenido)
                        Next

                        myTextBox.Text = totalExpoRiesgObtenido
                        myTextBox.ReadOnly = True
                        myTextBox.Font.Size = 10
                        txtTotal = New System.Web.UI.WebControls.TextBox()

                        txtTotal.Text = Math.Round(decValorTotalCatxReq, 2)
                        ' Setting Text on a TableCell replaces its child controls. The cell
                        ' therefore renders this plain value rather than the text box and label
                        ' added above.
                        celda.Text = totalExpoRiesgObtenido

                        ' Runs once per requirement row, on its last category column, after the
                        ' total has collected every category. It writes the unrounded total into
                        ' column Count - 3.
                        If i = fila2.Cells.Count - 4 Then
                            dr1 = tabla.NewRow
                            txtTotal.Width = Unit.Pixel(45)
                            txtTotal.Height = Unit.Pixel(20)
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 10
                            index = fila2.Cells.Count - 3
                            dr1(index) = txtTotal.Text
                            tabla.Rows.Add(dr1)
                            celda = fila2.Cells(index)
                            celda.Controls.Add(txtTotal)

                            ValorsiNoHayVariableEnLaTabla = txtTotal.Text
                            celda.Text = Convert.ToString(decValorTotalCatxReq)
                        End If
                        If i = fila2.Cells.Count - 4 Then
                            ' The percentage weight comes from the service for the whole
                            ' requirement and is shown with a "%" suffix in column Count - 2.
                            decValor = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoActividadSegunCategorias(CInt(fila2.Cells(0).Text), idMonitoreoBcp, idActividadCritica)

                            dr1 = tabla.NewRow
                            txtTotal.Width = Unit.Pixel(45)
                            txtTotal.Height = Unit.Pixel(20)
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 9
                            index = fila2.Cells.Count - 2
                            dr1(index) = txtTotal.Text
                            tabla.Rows.Add(dr1)
                            celda = fila2.Cells(index)
                            celda.Controls.Add(txtTotal)

                            ValorsiNoHayVariableEnLaTabla = txtTotal.Text
                            celda.Text = Convert.ToString(decValor) + "%"
                        End If
                        If i = fila2.Cells.Count - 4 Then
                            ' The ranking is fetched per requirement and written into the last
                            ' column, Count - 1.
                            Dim ranking As Integer = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoActividadSegunCategorias(CInt(fila2.Cells(0).Text), idMonitoreoBcp, idActividadCritica)
                            dr1 = tabla.NewRow
                            txtTotal.Width = Unit.Pixel(45)
                            txtTotal.Height = Unit.Pixel(20)
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 10
                            index = fila2.Cells.Count - 1
                            dr1(index) = txtTotal.Text
                            tabla.Rows.Add(dr1)
                            celda = fila2.Cells(index)
                            celda.Controls.Add(txtTotal)

                            ValorsiNoHayVariableEnLaTabla = txtTotal.Text
                            celda.Text = Convert.ToString(ranking)
                        End If

                    Else
                        ' Summary rows arrive here. Each of the three blocks below writes only
                        ' when the row's description cell equals the same resource text that was
                        ' set when the row was created.
                        campoVacio = 4
                        dr1 = tabla.NewRow
                        textboxVacio = New System.Web.UI.WebControls.TextBox()

                        textboxVacio.Width = Unit.Pixel(45)
                        textboxVacio.Height = Unit.Pixel(20)
                        textboxVacio.TextMode = TextBoxMode.SingleLine
                        textboxVacio.ReadOnly = True
                        textboxVacio.Font.Size = 10

                        txtTotal = New System.Web.UI.WebControls.TextBox()

                        txtTotal.Width = Unit.Pixel(45)
                        txtTotal.Height = Unit.Pixel(20)
                        txtTotal.TextMode = TextBoxMode.SingleLine
                        txtTotal.ReadOnly = True
                        txtTotal.Font.Size = 10
                        iterador = 0
                        rankingCategoria = 0
                        j = 0
                        ' The test uses the outer row fila2, not fila22. The body therefore runs
                        ' once per grid data row, writes the same values each time, and fills only
                        ' fila2's cells.
                        For Each fila22 As System.Web.UI.WebControls.GridViewRow In gvMatriz.Rows


                            If fila22.RowType = DataControlRowType.DataRow Then

                                ' The sum row gets, for each category column, that category's
                                ' total exposure over the activity's requirements.
                                If fila2.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblSumatoria")) Then
                                    For iterador = 2 To fila2.Cells.Count - 4

                                        decValor = 0
                                        idCategoria = dsCat.TblCategoriaBcp(iterador - 2).idCategoriaBcp
                                        decValor = servicioMonitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeActividad(idCategoria, idMonitoreoBcp, idActividadCritica)
                                        textboxVacio.Text = decValor
                                        celda = fila2.Cells(iterador)

                                        celda.Controls.Add(textboxVacio)

                                        ValorsiNoHayVariableEnLaTabla = textboxVacio.Text

                                        celda.Text = Convert.ToString(decValor)
                                    Next

                                End If
                                iterador = iterador + 2

                            End If
                        Next

                        For Each fila23 As System.Web.UI.WebControls.GridViewRow In gvMatriz.Rows

                            If fila23.RowType = DataControlRowType.DataRow Then

                                ' The percentage row gets each category's weight, shown with a "%"
                                ' suffix.
                                If fila2.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")) Then

                                    For iterador = 2 To fila2.Cells.Count - 4
                                        textboxVacio.Font.Size = 9
                                        decValor = 0
                                        idCategoria = dsCat.TblCategoriaBcp(iterador - 2).idCategoriaBcp
                                        decValor = servicioMonitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeActividad(idCategoria, idMonitoreoBcp, idActividadCritica)
                                        textboxVacio.Text = decValor
                                        celda = fila2.Cells(iterador)
                                        celda.Controls.Add(textboxVacio)

                                        ValorsiNoHayVariableEnLaTabla = textboxVacio.Text
                                        celda.Text = Convert.ToString(decValor) + "%"
                                    Next

                                End If
                                iterador = iterador + 2
                            End If
                        Next
                        iterador = 2

                        For Each fila24 As System.Web.UI.WebControls.GridViewRow In gvMatriz.Rows

                            If fila24.RowType = DataControlRowType.DataRow Then

                                ' The ranking row gets each category's rank, fetched by the id
                                ' from dsCat at position iterador - 2.
                                If fila2.Cells(1).Text = String.Format(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")) Then

                                    For iterador = 2 To fila2.Cells.Count - 4
                                        decValor = 0
                                        idCategoria = dsCat.TblCategoriaBcp(iterador - 2).idCategoriaBcp
                                        rankingCategoria = servicioMonitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeActividad(idCategoria, idMonitoreoBcp, idActividadCritica)
                                        textboxVacio.Text = rankingCategoria
                                        celda = fila2.Cells(iterador)
                                        celda.Controls.Add(textboxVacio)

                                        ValorsiNoHayVariableEnLaTabla = textboxVacio.Text
                                        celda.Text = Convert.ToString(rankingCategoria)
                                    Next

                                End If
                                iterador = iterador + 2
                            End If
                        Next
                        campoVacio = campoVacio + 1
                    End If
                Next
                i = 2
            End If
        Next
        ' The chart is set up on every matrix build, with the same company, monitoring and
        ' activity shown in the grid.
        GenerarGraficaExposicionRiesgoDeRequerimientosPorActividad(idEmpresa, CInt(lblIdMonitoreoBcp.Text), idActividadCritica)
    End Sub

    ''' <summary>
    ''' The report takes its monitoring id from the label, not from the parameter of the same name.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoDeRequerimientosPorActividad(idEmpresa As Integer, idMonitoreoBcp As Integer, idActividadCritica As Integer)
        Dim reporte As ReporteGraficaExpoRiesgoDeRequerimientosPorActividad

        reporte = rvReporteGraficaExpoRiesgoDeRequerimientosPorActividad.Report
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        reporte.IdActividadCritica = idActividadCritica
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The fields hold the values restored from the labels in Page_Load, and the monitoring id
        ' is read directly from its label.
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoReqPorActividad.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdMonitoreoBcp=" + lblIdMonitoreoBcp.Text + "&IdActividadCritica=" + idActividadCritica.ToString + "")
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the activity exposure page for the same company.
        Response.Redirect("VerExpoRiesgoActividad.aspx?IdEmpresa=" + idEmpresa.ToString + "")
    End Sub
End Class
