Imports System.Web.UI.WebControls
Imports System.Drawing
Imports Telerik.ReportViewer.WebForms
Imports System.Web
Imports System.Web.UI

Imports Com.Alvozo.Reportes

Imports System.Math
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows, for one company's current monitoring, a matrix of risk exposure with one row per selected
''' area and one column per selected category, plus sum, percentage and ranking columns and three
''' summary rows, and points two chart reports at the same monitoring. Page_Load takes the company
''' id from the query string on first load and keeps it and the monitoring id in labels. On
''' postbacks it reads both ids back from those labels, so the labels are the state shared between
''' requests. CrearMatriz has the monitoring service recalculate exposures, binds a DataTable of
''' areas to gvMatriz and then writes each figure, fetched from the service, into the rendered
''' cells. The step state is updated only on first load, and the buttons redirect with the ids
''' restored by Page_Load.
''' </summary>
Public Class VerExpoRiesgoArea
    Inherits BasePage

    ''' <summary>
    ''' Per-request copy of the company id, refilled from lblIdEmpresa in Page_Load on every
    ''' request; Load runs before the button handlers that build redirect URLs from it.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Per-request copy of the monitoring id, restored from lblIdMonitoreoBcp; CrearMatriz also
    ''' sets it from that label before use.
    ''' </summary>
    Private idMonitoreoBcp As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '--Manejo de Errores
        ucErroresLN.Visible = False

        ' Only a first request carrying IdEmpresa loads the name and monitoring and updates the
        ' step state; without the parameter nothing is loaded and both labels stay empty.
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            ' CInt throws if IdEmpresa is not numeric.
            idEmpresa = CInt(Request("IdEmpresa"))
            ' The label keeps the id across postbacks, since the field starts empty on each
            ' request.
            lblIdEmpresa.Text = CStr(idEmpresa)

            'Cargar Datos de Servicio
            CargarNombreEmpresa(idEmpresa)
            ' Must run before CrearMatriz, which parses the lblIdMonitoreoBcp filled here;
            ' Page_Load relies on that label rather than on the return value.
            ConsultarMonitoreoPorIdEmpresa(idEmpresa)

            'llenar Datasource
            CrearMatriz(idEmpresa)

            ActualizarEstadoVerExpoRiesgoPorArea(idEmpresa)
        End If

        ' Runs on every request where the company is known, the first one included, so CrearMatriz
        ' runs twice on first load. The matrix cells hold controls added in code, which ASP.NET
        ' does not recreate on postback, so the grid is rebuilt each time.
        If (Not lblIdEmpresa.Text = "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)

            'llenar Datasource
            CrearMatriz(idEmpresa)
        End If

        ' Restores the monitoring id for handlers that run after Load.
        If (Not lblIdMonitoreoBcp.Text = "") Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        ' Resolves the company service from the locator; row 0 of the returned table is read
        ' without a count check, so the company is expected to exist.
        Dim lnEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = lnEmpresa.CargarEmpresa(IdEmpresa)

        'cargar Empresa
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Loads the company's current monitoring and copies the first row's id into lblIdMonitoreoBcp;
    ''' when no row comes back the label keeps its previous text. The label text is returned as
    ''' Object, because the Function declares no return type.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim datosMonitoreoBcp As DsMonitoreoBcp
        Dim lnMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        datosMonitoreoBcp = lnMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If datosMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = datosMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    ''' <summary>
    ''' Column layout for n selected categories: 0 area id, 1 area name, 2 to n+1 categories in
    ''' service order, n+2 sum, n+3 percentage, n+4 ranking. With 3 categories that gives 0-1 fixed,
    ''' 2-4 categories, 5 sum, 6 percentage and 7 ranking, 8 columns in all. The rows are the areas
    ''' followed by three summary rows named from the Idioma resources.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer)
        ' The monitoring id comes from the label, so ConsultarMonitoreoPorIdEmpresa or an earlier
        ' request must have filled it.
        idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

        ' Exposures are recalculated on every call, before any figure below is read.
        Dim lnMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        'Calculo de exposicion a riesgo de Aa en funcion a las categorias
        lnMonitoreoBcp.CalcularExposicionARiesgoDeAreaAndCategoria(idEmpresa, idMonitoreoBcp)

        'Consultar e Iniciar el proceso para pintar la grilla 
        Dim datosAreasSeleccionadas As DsAreaMonitoreoBcp = lnMonitoreoBcp.ConsultarAreasSeleccionadasEnMonitoreoActual(CInt(lblIdMonitoreoBcp.Text))
        ' This category order fixes the column order and the index inc1 - 2 that later maps a
        ' column back to its category.
        Dim datosCategoriasSeleccionadas As DsCategoriaBcp = lnMonitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, CInt(lblIdMonitoreoBcp.Text))

        Dim dataAreas As DataTable = New DataTable()
        Dim tipoEntero As Type = Type.GetType("System.Int32")
        Dim tipoString As Type = Type.GetType("System.String")
        Dim celdaControl As TableCell
        Dim linkboton As Webcontrols.LinkButton
        Dim drFila As DataRow

        ' Names of one and two spaces keep the fixed columns apart from the category columns.
        ' Summary rows leave the id unset, and the grid renders that empty cell as "&nbsp;", which
        ' the row loop uses to tell them from area rows.
        Dim campoFijoIdArea As String = " "
        Dim campoFijoNombreArea As String = "  "

        Dim campoTextBoxTemp As String = "  "

        dataAreas.Columns.Add(campoFijoIdArea, tipoEntero)
        dataAreas.Columns.Add(campoFijoNombreArea, tipoString)

        Dim inc1 As Integer
        inc1 = 0

        For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In datosCategoriasSeleccionadas.TblCategoriaBcp
            ' Each category column is named by risk category id and description, which becomes its
            ' header; a repeated id and description pair would be a duplicate column name, which
            ' DataTable rejects.
            dataAreas.Columns.Add(categoria.idCategoriaRiesgo & " " & categoria.descripcionCategoria, tipoString)
        Next

        Dim numeroColumnaSumatoria As Integer
        ' For example, 3 categories put the sum in column 5; this index is used only to relabel
        ' that header.
        numeroColumnaSumatoria = datosCategoriasSeleccionadas.TblCategoriaBcp.Count + 2

        ' Columns added without a name get default names from DataTable, so their headers are
        ' replaced after binding.
        dataAreas.Columns.Add()

        Dim numeroColumnaPorcentajeExpoRiesgo As Integer
        numeroColumnaPorcentajeExpoRiesgo = datosCategoriasSeleccionadas.TblCategoriaBcp.Count + 3

        dataAreas.Columns.Add()

        Dim numeroColumnaRankingExpoRiesgo As Integer
        numeroColumnaRankingExpoRiesgo = datosCategoriasSeleccionadas.TblCategoriaBcp.Count + 4

        dataAreas.Columns.Add()

        ' Area rows carry only id and name; category and total figures are written later into the
        ' rendered cells.
        For Each areas As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datosAreasSeleccionadas.TblAreaMonitoreoBcp()
            drFila = dataAreas.NewRow()
            drFila(campoFijoIdArea) = areas.idArea
            drFila(campoFijoNombreArea) = areas.nombreArea
            dataAreas.Rows.Add(drFila)
        Next

        Dim testFila1 As Integer
        testFila1 = datosAreasSeleccionadas.TblAreaMonitoreoBcp.Count + 2

        Dim dRowSumatoria As DataRow
        dRowSumatoria = dataAreas.NewRow()
        ' Summary rows carry only a localized name. The Else branch below matches that name
        ' against the same resource keys to decide which figures to write.
        dRowSumatoria(campoFijoNombreArea) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria")))
        dataAreas.Rows.Add(dRowSumatoria)

        Dim testFila2 As Integer
        testFila2 = datosAreasSeleccionadas.TblAreaMonitoreoBcp.Count + 3

        Dim dRowPorcentajeExpoRiesgo As DataRow
        dRowPorcentajeExpoRiesgo = dataAreas.NewRow()
        dRowPorcentajeExpoRiesgo(campoFijoNombreArea) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")))
        dataAreas.Rows.Add(dRowPorcentajeExpoRiesgo)

        Dim testFila3 As Integer
        testFila3 = datosAreasSeleccionadas.TblAreaMonitoreoBcp.Count + 4

        Dim dRowRankingExpoRiesgo As DataRow
        dRowRankingExpoRiesgo = dataAreas.NewRow()
        dRowRankingExpoRiesgo(campoFijoNombreArea) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")))
        dataAreas.Rows.Add(dRowRankingExpoRiesgo)

        gvMatriz.DataSource = dataAreas
        gvMatriz.DataBind()

        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True

        ' The percentage header uses lblPorcentajeExpoRiesgoArea, a different key from the summary
        ' row name.
        gvMatriz.HeaderRow.Cells(numeroColumnaSumatoria).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria")))
        gvMatriz.HeaderRow.Cells(numeroColumnaSumatoria).Visible = True

        gvMatriz.HeaderRow.Cells(numeroColumnaPorcentajeExpoRiesgo).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoArea")))
        gvMatriz.HeaderRow.Cells(numeroColumnaPorcentajeExpoRiesgo).Visible = True

        gvMatriz.HeaderRow.Cells(numeroColumnaRankingExpoRiesgo).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")))
        gvMatriz.HeaderRow.Cells(numeroColumnaRankingExpoRiesgo).Visible = True

        ' Pintar columnas 

        Dim anchoMatriz As String = "650"
        gvMatriz.Width = anchoMatriz

        ' In each data row, columns 2 to Cells.Count - 4 are the category columns; with 8 cells
        ' that is 2 to 4. Area rows get one value per category plus their sum, percentage and
        ' ranking, while summary rows get one figure per category.
        For Each filaGrilla As GridViewRow In gvMatriz.Rows()

            If filaGrilla.RowType = DataControlRowType.DataRow Then

                linkboton = New Webcontrols.LinkButton()

                filaGrilla.Cells(0).Visible = True
                filaGrilla.Cells(0).Font.Bold = True
                filaGrilla.Cells(1).Font.Bold = True

                ' Reset per row so the sum covers only this area's categories.
                Dim sumatoriaRes As Decimal
                sumatoriaRes = 0

                For inc1 = 2 To filaGrilla.Cells.Count - 4

                    ' "&nbsp;" is how a summary row's empty id renders, so this separates area
                    ' rows from the three summary rows.
                    If (filaGrilla.Cells(0).Text <> "&nbsp;") Then

                        celdaControl = filaGrilla.Cells(inc1)

                        Dim tb As New TextBox
                        tb.Width = Unit.Pixel(45)
                        tb.Height = Unit.Pixel(17)
                        tb.TextMode = TextBoxMode.SingleLine
                        celdaControl.Controls.Add(tb)

                        ' The area name in cell 1 becomes a link posting to the requirements page
                        ' for this area, with the company id and the area id from cell 0.
                        filaGrilla.Cells(1).Controls.Add(linkboton)
                        linkboton.Text = filaGrilla.Cells(1).Text
                        linkboton.PostBackUrl = "VerExpoRiesgoReqArea.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & filaGrilla.Cells(0).Text

                        Dim lb As New Label
                        ' Column inc1 maps to category inc1 - 2 because category columns start at
                        ' index 2 in TblCategoriaBcp order; the hidden label carries that id into
                        ' the query below.
                        lb.Text = datosCategoriasSeleccionadas.TblCategoriaBcp(inc1 - 2).idCategoriaBcp
                        lb.Visible = False
                        celdaControl.Controls.Add(lb)

                        ' One service call per area and category cell, scoped to the current
                        ' monitoring.
                        Dim datosExpoRiesgoArea As DsAreaMonitoreoBcp = lnMonitoreoBcp.ConsultarExpoRiesgoDeAreaPorCategoria(CInt(filaGrilla.Cells(0).Text), CInt(lb.Text), CInt(lblIdMonitoreoBcp.Text))

                        Dim dataValor As String
                        dataValor = ""

                        ' With several rows the cell shows the last rounded value, while every
                        ' value is added to the sum; with no rows the cell stays empty and adds
                        ' nothing. Example: single values 1.234 and 2.5 in two categories show
                        ' 1.23 and 2.5 and give a sum of 3.73.
                        For Each infoAreaExpoRiesgo As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datosExpoRiesgoArea.TblAreaMonitoreoBcp()
                            dataValor = System.Math.Round(infoAreaExpoRiesgo.valorExpoRiesgo, 2)
                            sumatoriaRes = sumatoriaRes + Convert.ToDecimal(dataValor)
                        Next

                        tb.Text = dataValor
                        tb.ReadOnly = True
                        tb.Font.Size = 10

                        Dim temp1 As New TextBox
                        ' temp1 holds the running sum rounded to 2 decimals and serves as the
                        ' control for the trailing cells below.
                        temp1.Text = System.Math.Round(sumatoriaRes, 2)

                        celdaControl.Text = dataValor

                        'Pintar Columna Sumatoria
                        If (inc1 = filaGrilla.Cells.Count - 4) Then

                            ' Trailing cells are written only on the last category column, when
                            ' sumatoriaRes holds the total for every category of the row; with 8
                            ' cells that is inc1 = 4, and the sum goes to cell 5, Cells.Count - 3.
                            Dim drFila1 As DataRow
                            drFila1 = dataAreas.NewRow()
                            temp1.Width = Unit.Pixel(45)
                            temp1.Height = Unit.Pixel(20)
                            temp1.TextMode = TextBoxMode.SingleLine
                            temp1.ReadOnly = True
                            temp1.Font.Size = 10

                            Dim incColumn As Integer
                            incColumn = filaGrilla.Cells.Count - 3

                            drFila1(incColumn) = temp1.Text
                            dataAreas.Rows.Add(drFila1)

                            celdaControl = filaGrilla.Cells(incColumn)
                            celdaControl.Controls.Add(temp1)

                            campoTextBoxTemp = temp1.Text
                            ' The cell text shows the unrounded running sum, while temp1 holds the
                            ' rounded one.
                            celdaControl.Text = Convert.ToString(sumatoriaRes)

                        End If

                        'Pintar PorcentajeExpoRiesgo
                        If (inc1 = filaGrilla.Cells.Count - 4) Then

                            Dim porcentajeExpoRiesgoRes As Decimal
                            ' The percentage is the service's weighting for this area across
                            ' categories, shown with a "%" suffix in cell Cells.Count - 2.
                            porcentajeExpoRiesgoRes = lnMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorAreaSegunCategorias(CInt(filaGrilla.Cells(0).Text), idMonitoreoBcp)

                            Dim drFila1 As DataRow
                            drFila1 = dataAreas.NewRow()
                            temp1.Width = Unit.Pixel(45)
                            temp1.Height = Unit.Pixel(20)
                            temp1.TextMode = TextBoxMode.SingleLine
                            temp1.ReadOnly = True
                            temp1.Font.Size = 9

                            Dim incColumn As Integer
                            incColumn = filaGrilla.Cells.Count - 2

                            drFila1(incColumn) = temp1.Text
                            dataAreas.Rows.Add(drFila1)

                            celdaControl = filaGrilla.Cells(incColumn)
                            celdaControl.Controls.Add(temp1)

                            campoTextBoxTemp = temp1.Text
                            celdaControl.Text = Convert.ToString(porcentajeExpoRiesgoRes) + "%"

                        End If

                        'Pintar RankingExpoRiesgo
                        If (inc1 = filaGrilla.Cells.Count - 4) Then

                            Dim rankExpoRiesgo As Integer
                            ' The ranking comes from the service for this area and goes in the
                            ' last cell, Cells.Count - 1.
                            rankExpoRiesgo = lnMonitoreoBcp.ObtenerRankingExpoRiesgoPorAreaSegunCategorias(CInt(filaGrilla.Cells(0).Text), idMonitoreoBcp)

                            Dim drFila2 As DataRow
                            drFila2 = dataAreas.NewRow()
                            temp1.Width = Unit.Pixel(45)
                            temp1.Height = Unit.Pixel(20)
                            temp1.TextMode = TextBoxMode.SingleLine
                            temp1.ReadOnly = True
                            temp1.Font.Size = 10

                            Dim incColumn As Integer
                            incColumn = filaGrilla.Cells.Count - 1

                            drFila2(incColumn) = temp1.Text
                            dataAreas.Rows.Add(drFila2)

                            celdaControl = filaGrilla.Cells(incColumn)
                            celdaControl.Controls.Add(temp1)

                            campoTextBoxTemp = temp1.Text
                            celdaControl.Text = Convert.ToString(rankExpoRiesgo)

                        End If

                    Else

                        ' Summary row branch, run once per category column. Each of the three
                        ' loops walks the grid rows but tests the name of the current row
                        ' filaGrilla, so only the loop matching that name writes, filling every
                        ' category column of this row. The sum, percentage and ranking cells of
                        ' summary rows stay empty, since only the area branch writes them.
                        Dim incCelda As Integer
                        incCelda = 4

                        Dim drFila48 As DataRow
                        drFila48 = dataAreas.NewRow()

                        Dim txtCelda As New TextBox

                        txtCelda.Width = Unit.Pixel(45)
                        txtCelda.Height = Unit.Pixel(20)
                        txtCelda.TextMode = TextBoxMode.SingleLine
                        txtCelda.ReadOnly = True
                        txtCelda.Font.Size = 10

                        Dim txtSumatoria As New TextBox

                        txtSumatoria.Width = Unit.Pixel(45)
                        txtSumatoria.Height = Unit.Pixel(20)
                        txtSumatoria.TextMode = TextBoxMode.SingleLine
                        txtSumatoria.ReadOnly = True
                        txtSumatoria.Font.Size = 10

                        Dim incFila3 As Integer
                        incFila3 = 0

                        Dim incFila4 As Integer
                        incFila4 = 0

                        Dim incFila9 As Integer
                        incFila9 = 0

                        'Fila 3, Sumatoria!!
                        For Each filaGrilla3 As GridViewRow In gvMatriz.Rows()
                            If filaGrilla3.RowType = DataControlRowType.DataRow Then
                                ' On the sum row, every category column gets the service's total
                                ' exposure for that category in this monitoring.
                                If (filaGrilla.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria")))) Then
                                    For incFila3 = 2 To filaGrilla.Cells.Count - 4

                                        Dim porcentajeExpoRiesgoRes As Decimal
                                        porcentajeExpoRiesgoRes = 0

                                        Dim idCateg As Integer
                                        idCateg = datosCategoriasSeleccionadas.TblCategoriaBcp(incFila3 - 2).idCategoriaBcp

                                        porcentajeExpoRiesgoRes = lnMonitoreoBcp.ObtenerTotalExpoRiesgoPorCategoriaAsociadaAArea(idCateg, idMonitoreoBcp)

                                        txtCelda.Text = porcentajeExpoRiesgoRes

                                        celdaControl = filaGrilla.Cells(incFila3)
                                        celdaControl.Controls.Add(txtCelda)

                                        campoTextBoxTemp = txtCelda.Text
                                        celdaControl.Text = Convert.ToString(porcentajeExpoRiesgoRes)

                                    Next
                                End If
                                incFila3 = incFila3 + 2
                            End If
                        Next

                        'Fila 4, Porcentaje de Exposición a Riesgo!!
                        For Each filaGrilla4 As GridViewRow In gvMatriz.Rows()
                            If filaGrilla4.RowType = DataControlRowType.DataRow Then
                                ' On the percentage row, every category column gets the category's
                                ' weighting, shown with a "%" suffix in a smaller font.
                                If (filaGrilla.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")))) Then
                                    For incFila4 = 2 To filaGrilla.Cells.Count - 4

                                        txtCelda.Font.Size = 9

                                        Dim porcentajeExpoRiesgoRes As Decimal
                                        porcentajeExpoRiesgoRes = 0

                                        Dim idCateg As Integer
                                        idCateg = datosCategoriasSeleccionadas.TblCategoriaBcp(incFila4 - 2).idCategoriaBcp

                                        porcentajeExpoRiesgoRes = lnMonitoreoBcp.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaAArea(idCateg, idMonitoreoBcp)

                                        txtCelda.Text = porcentajeExpoRiesgoRes

                                        celdaControl = filaGrilla.Cells(incFila4)
                                        celdaControl.Controls.Add(txtCelda)

                                        campoTextBoxTemp = txtCelda.Text
                                        celdaControl.Text = Convert.ToString(porcentajeExpoRiesgoRes) + "%"

                                    Next
                                End If
                                incFila4 = incFila4 + 2
                            End If
                        Next

                        incFila3 = 2

                        'Fila 9, Ranking Exposición a Riesgo!!
                        For Each filaGrilla5 As GridViewRow In gvMatriz.Rows()
                            If filaGrilla5.RowType = DataControlRowType.DataRow Then
                                ' On the ranking row, every category column gets the category's
                                ' ranking from the service.
                                If (filaGrilla.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")))) Then
                                    For incFila3 = 2 To filaGrilla.Cells.Count - 4

                                        Dim porcentajeExpoRiesgoRes As Decimal
                                        porcentajeExpoRiesgoRes = 0

                                        Dim idCateg As Integer
                                        idCateg = datosCategoriasSeleccionadas.TblCategoriaBcp(incFila3 - 2).idCategoriaBcp

                                        Dim ranking As Integer
                                        ranking = lnMonitoreoBcp.ObtenerRankingExpoRiesgoPorCategoriaAsociadaAArea(idCateg, idMonitoreoBcp)

                                        txtCelda.Text = ranking

                                        celdaControl = filaGrilla.Cells(incFila3)
                                        celdaControl.Controls.Add(txtCelda)

                                        campoTextBoxTemp = txtCelda.Text
                                        celdaControl.Text = Convert.ToString(ranking)

                                    Next
                                End If
                                incFila3 = incFila3 + 2
                            End If
                        Next

                        incCelda = incCelda + 1

                    End If
                Next
                inc1 = 2
            End If
        Next

        'Actualizar GraficoExpoRiesgoAreas
        GenerarGraficaExposicionRiesgoPorCategoria(idEmpresa, CInt(lblIdMonitoreoBcp.Text))

        'Generar Grafica ExpoRiesgoDeCategoriasPorArea
        GenerarGraficaExposicionRiesgoPorArea(idEmpresa, CInt(lblIdMonitoreoBcp.Text))

    End Sub

    ''' <summary>
    ''' Sets the company and monitoring ids on the report behind
    ''' rvReporteGraficaFactorExpoDeCategoriasPorArea before it renders. The monitoring id is read
    ''' from lblIdMonitoreoBcp, which holds the same value the caller passes.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim reporte As ReporteGraficaFactorExpoDeCategoriasPorArea = rvReporteGraficaFactorExpoDeCategoriasPorArea.Report()
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' Does the same for the viewer of the per-category chart.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoPorCategoria(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim reporte As ReporteGraficaFactorExpoDeAreasPorCategoria = rvReporteGraficaFactorExpoDeAreasPorCategoria.Report()
        reporte.IdEmpresa = idEmpresa
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' Updates this step's state through the monitoring service. A session whose profile id is 6
    ''' leaves it unchanged. The session object under WebCambios.DATOS_SESION is read without a null
    ''' check, so it must exist.
    ''' </summary>
    Protected Sub ActualizarEstadoVerExpoRiesgoPorArea(ByVal idEmpresa As Integer)
        'Actualizar Estado del Paso 
        Dim lnMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim datosSesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)

        If Not (datosSesion.IdPerfil = 6) Then
            lnMonitoreoBcp.ActualizarEstadoPasoVerExpoRiesgoPorArea(idEmpresa)
        End If
    End Sub

    ''' <summary>
    ''' idEmpresa was restored from lblIdEmpresa in Page_Load, which runs before click handlers, so
    ''' the URL carries the current company and monitoring ids.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    ''' <summary>
    ''' Returns to the exposure page for the same company, with the id restored in Page_Load.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("VerExposicionARiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
