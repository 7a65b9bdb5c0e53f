' Shows a risk-exposure matrix for one company and one area type in the current BCP monitoring. On
' the first request, Page_Load reads IdEmpresa and IdTipoArea from the query string and stores
' them, plus the current monitoring id, in labels; on later requests the ids are read back from
' those labels. CrearMatriz asks the monitoring service to compute exposure, builds a grid of
' requirements by selected categories with sum, percentage and ranking columns and rows, and fills
' each cell from service queries. It then points the chart report at the same ids. The
' monitoring-id label must be filled before CrearMatriz runs, because CrearMatriz parses it.
Imports Telerik.ReportViewer.WebForms
Imports System.Data
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page state lives in the lblId* labels, not in these fields, so every handler relies on Page_Load
''' having refreshed the fields first.
''' </summary>
Public Class VerExpoRiesgoReqTipoArea
    Inherits BasePage

    ''' <summary>
    ''' Plain fields are lost between requests; Page_Load sets them again from the labels on every
    ''' request, including postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idTipoArea As Integer

    ''' <summary>
    ''' The grid and its dynamically added controls are not restored on postback, so the matrix is
    ''' rebuilt on every request whenever an area type is known. On a first request that carries
    ''' IdTipoArea, CrearMatriz runs both inside the IsPostBack block and in the block at the end.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' Query-string values are read only on the first request; after that the labels carry the
        ' ids.
        If Not IsPostBack Then
            ' The monitoring-id label is filled only here, so a request without IdEmpresa leaves
            ' it empty and CrearMatriz cannot parse it.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                Me.lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If

            ' This block runs after the IdEmpresa block because CrearMatriz needs both idEmpresa
            ' and the monitoring id that block stores.
            If Not IsNothing(Request("IdTipoArea")) Then
                idTipoArea = CType(Request("IdTipoArea"), Integer)
                Me.lblIdTipoArea.Text = CStr(idTipoArea)
                CrearMatriz(idEmpresa, idTipoArea)
                cargarNombreTipoArea(idTipoArea)
            End If
        End If

        ' Empty labels leave the field at 0. A non-numeric label text makes CType throw.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If

        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(Me.lblIdMonitoreoBcp.Text, Integer)
        End If

        ' Page_Load runs before button click handlers, so btnReporte and btnVolver see the field
        ' values restored here.
        If Me.lblIdTipoArea.Text <> "" Then
            idTipoArea = CType(Me.lblIdTipoArea.Text, Integer)
            CrearMatriz(idEmpresa, idTipoArea)
        End If

    End Sub

    ''' <summary>
    ''' Fetches the company through the service locator and shows its name. The first row of
    ''' tblEmpresa is read directly, so a company id with no row makes the indexer fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Shows the localized "area type" caption followed by the area type's description. It reads
    ''' row 0 of TblTipoArea, so an unknown id fails on the indexer.
    ''' </summary>
    Protected Sub cargarNombreTipoArea(ByVal idTipoArea As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), IPlanContinuidadNegocio)
        Dim dstipoAreaMonitoreo As DsTipoArea = planContinuidadNegocio.ConsultarTipoDeAreaPorId(idTipoArea)
        ' String.Format with only a format string returns the resource text unchanged; the
        ' description is appended after ": ".
        Me.lblDatosTipoArea.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblTipoArea"))) + ": " + dstipoAreaMonitoreo.TblTipoArea(0).descripcionTipoArea
    End Sub

    ''' <summary>
    ''' Returns the label text as an untyped Object. When the service finds no current monitoring,
    ''' the label keeps whatever it held before, which is empty on a first request.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(idEmpresa As Integer)

        ' 2. Cargar el monitoreo actual de BCP desde la capa logica
        Dim monitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp = monitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' Only the first row is used if the service returns several.
        If (dsMonitoreoBcp.TblMonitoreoBcp.Count() > 0) Then
            ' 3. Asignar idMonitoreo al campo correspondiente
            Me.lblIdMonitoreoBcp.Text = CStr(dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp)
        End If

        Return Me.lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Builds the matrix in a fixed order: compute and store exposure, read requirements and
    ''' categories, shape a DataTable, bind it, then decorate the bound rows cell by cell. Column
    ''' layout for n categories: 0 = requirement id, 1 = requirement text, 2 to n+1 = categories,
    ''' n+2 = sum, n+3 = percentage, n+4 = ranking. For example, n = 3 gives categories in cells
    ''' 2–4, sum in 5, percentage in 6 and ranking in 7, for 8 cells in total.
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEmpresa As Integer, ByVal idTipoArea As Integer)

        ' Requires a numeric monitoring id in the label; an empty label makes this conversion
        ' throw before any service call.
        idMonitoreoBcp = CType(Me.lblIdMonitoreoBcp.Text, Integer)
        'Instancia de la intefaz que contiene las reglas de negocio
        Dim monitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        '1. Mostrar el valor de la exposicion a riesgo de los requerimientos asociados al tipo de area
        'y guardar los valores en la tabla de tipoAreaMonitore y tipoAreaCategoria
        monitoreoBcp.CalcularExposicionARiesgoDeRequerimientosPorTipoArea(idEmpresa,
                                                                           idMonitoreoBcp,
                                                                           idTipoArea)

        ' 1. Se obtienen los datosde requerimientosAsociadosATipoArea y tipoAreaMonitoreo  y se cargar el grid view con esos datos
        Dim dsRequerimiento As DsRequerimientoBcp = monitoreoBcp.ConsultarRequerimientosAsociadosATipoArea(CInt(Me.lblIdMonitoreoBcp.Text), idTipoArea)

        ' 2. Levanta el dataset con las categorias seleccionadas y el nombre de las mismas
        'y contruye la matriz aqui mismo
        Dim dsCategoria As DsCategoriaBcp = monitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text))
        '3. Se crea el DataTable que sera asignado al grid view
        Dim dtDatosMatrizDeRiesgos As New DataTable()

        '3.1 Se crean los tipos de cada columna

        Dim TColum As Type = Type.GetType("System.Int32")
        ' Type.GetType with these names yields the Int32 and String types used as the DataTable
        ' column types.
        Dim TStringColum As Type = Type.GetType("System.String")

        '===================Esto se cambio debido al cambio de idioma ==========================
        'Se crean las columnas

        Dim nombreColumCero As String = " " ' esta columna sera oculta
        ' Column names come from resources so the header follows the current language. Column 0
        ' uses a blank name so its header shows nothing.
        Dim nombreColumUno As String = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRequerimientos")))
        Dim NombreColumDos As String = "  "
        '=================================================

        dtDatosMatrizDeRiesgos.Columns.Add(nombreColumCero, TColum)
        ' Column 1 holds the requirement description or, on the three summary rows, the localized
        ' row caption that the loop later matches against.
        dtDatosMatrizDeRiesgos.Columns.Add(nombreColumUno, TStringColum)

        '3.2 Se agregan las columnas al datatable

        Dim i As Integer = 0

        'Se agrega las columnas que necesita el dataTable y el grdview adicionalmente se necesita el nombre/id de las categorias

        '================ Se cambio debido a errores con el cambio de idioma =============

        For Each filaCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategoria.tblCategoriaBcp

            ' Each category name is prefixed with its idCategoriaRiesgo, which keeps column names
            ' distinct when two categories share a description. The column order must match
            ' dsCategoria's row order, since later code maps cell i to category row i - 2.
            dtDatosMatrizDeRiesgos.Columns.Add(CStr(filaCategoria.idCategoriaRiesgo) & " " & filaCategoria.descripcionCategoria, TStringColum)

        Next

        '================================================================

        Dim columnaParaSumatoria As Integer = dsCategoria.tblCategoriaBcp.Count() + 2
        ' Columns.Add() with no arguments creates auto-named columns; their headers are replaced
        ' with localized text after binding.
        dtDatosMatrizDeRiesgos.Columns.Add()

        ' These index values are the cell positions the header code uses, so they must stay equal
        ' to the order in which the columns are added.
        Dim columnaParaPorcentajeDeExposicion As Integer = dsCategoria.tblCategoriaBcp.Count() + 3
        dtDatosMatrizDeRiesgos.Columns.Add()

        Dim columnaParaRanking As Integer = dsCategoria.tblCategoriaBcp.Count() + 4
        dtDatosMatrizDeRiesgos.Columns.Add()
        '3.3 Se crean los renglones para las row que llevaran los requerimientos segun el id

        For Each filaRequerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimiento.TblRequerimientoBcp

            ' Descriptions longer than 45 characters are cut to keep column 1 narrow. A
            ' 60-character text becomes its first 45 characters plus "...", 48 characters in all.
            Dim origen As String = filaRequerimiento.descripcionRequerimiento
            ' Requirement rows carry the id in column 0; the summary rows below leave it empty,
            ' which is how the cell loop tells the two kinds apart.
            Dim renglon As DataRow = dtDatosMatrizDeRiesgos.NewRow()

            '================ Esta linea se cambio debido a errores con el cambio de idioma =============

            renglon.Item(nombreColumCero) = filaRequerimiento.idRequerimientoBcp
            If origen.Length > 45 Then
                renglon.Item(nombreColumUno) = origen.Remove(45) + "..."
            Else
                renglon.Item(nombreColumUno) = origen
            End If

            '============================================================================================

            dtDatosMatrizDeRiesgos.Rows.Add(renglon)

        Next

        'Ahora se agrega la row para la sumatoria

        Dim columnaParaTotalesExpoRiesgoReq As Integer = dsRequerimiento.TblRequerimientoBcp.Count() + 2

        '================= Esta linea se cambio debido al cambio de idioma ==============================
        Dim renglonSumatoria As DataRow = dtDatosMatrizDeRiesgos.NewRow()
        ' The summary rows are identified later only by this column-1 text, so each caption here
        ' must stay identical to the resource compared in the Else branch.
        renglonSumatoria.Item(nombreColumUno) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria")))
        dtDatosMatrizDeRiesgos.Rows.Add(renglonSumatoria)
        '================================================================================================

        Dim columnaParaPorcentajeExpoRiesgoReq As Integer = dsRequerimiento.TblRequerimientoBcp.Count() + 3

        '================= Esta linea se cambio debido al cambio de idioma ==============================
        Dim renglonExpoRiesgoReq As DataRow = dtDatosMatrizDeRiesgos.NewRow()
        renglonExpoRiesgoReq.Item(nombreColumUno) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo")))
        dtDatosMatrizDeRiesgos.Rows.Add(renglonExpoRiesgoReq)
        '================================================================================================

        Dim columnaParaRankingExpoRiesgoReq As Integer = dsRequerimiento.TblRequerimientoBcp.Count() + 4

        '================= Esta linea se cambio debido al cambio de idioma ==============================
        Dim renglonRanking As DataRow = dtDatosMatrizDeRiesgos.NewRow()
        renglonRanking.Item(nombreColumUno) = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")))
        dtDatosMatrizDeRiesgos.Rows.Add(renglonRanking)
        '=================================================================================================

        gvMatriz.DataSource = dtDatosMatrizDeRiesgos
        ' The index-based cell access below assumes the grid renders one cell per DataTable
        ' column, in DataTable order.
        gvMatriz.DataBind()

        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True

        '================ Se cambio debido al cambio de idioma =============

        gvMatriz.HeaderRow.Cells(columnaParaSumatoria).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria")))
        gvMatriz.HeaderRow.Cells(columnaParaSumatoria).Visible = True

        gvMatriz.HeaderRow.Cells(columnaParaPorcentajeDeExposicion).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgoReq")))
        gvMatriz.HeaderRow.Cells(columnaParaPorcentajeDeExposicion).Visible = True

        gvMatriz.HeaderRow.Cells(columnaParaRanking).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo")))
        gvMatriz.HeaderRow.Cells(columnaParaRanking).Visible = True

        ' The string is converted to the integer 800, which the grid takes as a pixel width.
        gvMatriz.Width = CInt("800")
        '================================================================================================

        ' 4. Se agrega las etiquetas que representan los valores
        ' 4. Agregar textBox por cada celda de la matriz, asignarle el id de la categoria
        'que sirve de columna a la celda que será el titulo en la matriz y su valor

        '5.1 Recorrido del grid view por row
        For Each rw As GridViewRow In gvMatriz.Rows

            ' Header and footer rows are skipped; only bound data rows, whether requirement or
            ' summary rows, are decorated.
            If rw.RowType = DataControlRowType.DataRow Then
                rw.Cells(0).Visible = True
                rw.Cells(0).Font.Bold = True
                rw.Cells(1).Font.Bold = True
                rw.Cells(1).Width = 300


                Dim celda As TableCell

                ' The accumulator is reset per grid row, so each requirement's sum covers only its
                ' own category cells.
                Dim totalExpoRiesgoReqDeCategoria As Decimal = 0

                '5.3.1 Recorrido por celda
                For i = 2 To rw.Cells.Count - 4
                    ' An empty value in column 0 renders as "&nbsp;", so this branch handles
                    ' requirement rows and the Else branch handles the summary rows.
                    If rw.Cells(0).Text <> "&nbsp;" Then
                        ' Cell i holds category dsCategoria row i - 2, per the column layout set
                        ' up above.
                        celda = rw.Cells(i)

                        Dim txt As New System.Web.UI.WebControls.TextBox

                        txt.Width = 45
                        txt.Height = 17
                        txt.TextMode = TextBoxMode.SingleLine
                        celda.Controls.Add(txt)

                        'es diferente de vacio por que son los que contiene el id del requerimiento
                        'a diferencia de las que no estan vacios "&nbsp;"

                        ' 6. Cargar valor en la etiqueta por cada celda de la matriz segun la categoria
                        'que le corresponde
                        'Almacenando en la celda la referencia a la categoria

                        Dim lbl As New Label
                        ' The hidden label stores the category's idCategoriaBcp, which is then
                        ' passed to the exposure query for this cell.
                        lbl.Text = CStr(dsCategoria.tblCategoriaBcp(i - 2).idCategoriaBcp)
                        lbl.Visible = False
                        celda.Controls.Add(lbl)

                        ' 8. Llamada a la capa logica para obtener
                        'la exposicion a riesgo de los requerimientos asociados a la categoria y el tipo de area que le corresponda

                        Dim dsRequerimientoDeTipoArea As DsTipoAreaMonitoreo = monitoreoBcp.ConsultarExpoRiesgoDeRequerimientoPorCategoria(CInt(rw.Cells(0).Text),
                                                                                                                                      CType(lbl.Text, Integer),
                                                                                                                                      CInt(Me.lblIdMonitoreoBcp.Text), idTipoArea)
                        ' Stays empty when the query returns no row, so a cell with no stored
                        ' exposure shows blank and adds nothing to the sum.
                        Dim valorExpoRiesgo As String = ""

                        ' If several rows come back, each one is added to the total, but the cell
                        ' shows only the last value.
                        For Each filatipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsRequerimientoDeTipoArea.TblTipoAreaMonitoreo

                            ' Values are rounded to 2 decimals before summing, so the row sum
                            ' matches the displayed cells. For example, 1.236 and 2.004 display as
                            ' 1.24 and 2 and sum to 3.24. CStr and Convert.ToDecimal both use the
                            ' current culture, so the round trip keeps the value.
                            valorExpoRiesgo = CStr(Math.Round(filatipoAreaMonitoreo.valorExpoRiesgo, 2))
                            totalExpoRiesgoReqDeCategoria += Convert.ToDecimal(valorExpoRiesgo)

                        Next

                        txt.Text = valorExpoRiesgo
                        txt.ReadOnly = True
                        txt.Font.Size = 10

                        ' The row total is formatted on every category cell but used only once the
                        ' last category cell is reached.
                        Dim txtTotal As New TextBox
                        txtTotal.Text = CStr(Math.Round(totalExpoRiesgoReqDeCategoria, 2))
                        celda.Text = valorExpoRiesgo

                        'Se llena los datos de las sumatorias y otramos en el data table y en la matriz solo cuando recorrido ha concluido

                        If i = rw.Cells.Count - 4 Then

                            Dim renglonDeSumatoriasExpoRiesgoReq As DataRow = dtDatosMatrizDeRiesgos.NewRow()

                            txtTotal.Width = 45
                            txtTotal.Height = 20
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 10


                            ' Count - 3 is the sum column; with 8 cells that is cell 5, matching
                            ' columnaParaSumatoria.
                            Dim ColumnaDeSumatoria As Integer = rw.Cells.Count() - 3

                            renglonDeSumatoriasExpoRiesgoReq.Item(ColumnaDeSumatoria) = txtTotal.Text

                            dtDatosMatrizDeRiesgos.Rows.Add(renglonDeSumatoriasExpoRiesgoReq)

                            Dim td_provisional As TableCell
                            td_provisional = rw.Cells(ColumnaDeSumatoria)

                            td_provisional.Controls.Add(txtTotal)
                            NombreColumDos = txtTotal.Text
                            ' Shows the accumulated total of the rounded cell values for this
                            ' requirement.
                            td_provisional.Text = Convert.ToString(totalExpoRiesgoReqDeCategoria)

                        End If

                        If i = rw.Cells.Count - 4 Then

                            ' Asks the service for this requirement's weighted exposure share for
                            ' the area type, using the requirement id parsed from column 0.
                            Dim ponderacionExpoRiesgoReqSegunTipoArea As Decimal = monitoreoBcp.ObtenerPonderacionExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(
                            CInt(rw.Cells(0).Text), idMonitoreoBcp, idTipoArea)

                            Dim renglonDeExpoRiesgoReqPorCategorias As DataRow = dtDatosMatrizDeRiesgos.NewRow()

                            txtTotal.Width = 45
                            txtTotal.Height = 20
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 9


                            ' Count - 2 is the percentage column, cell 6 when there are 8 cells.
                            Dim ColumnaParaExpoRiesgoReqPorCategorias As Integer = rw.Cells.Count() - 2

                            renglonDeExpoRiesgoReqPorCategorias.Item(ColumnaParaExpoRiesgoReqPorCategorias) = txtTotal.Text

                            dtDatosMatrizDeRiesgos.Rows.Add(renglonDeExpoRiesgoReqPorCategorias)

                            Dim td_provisional As TableCell
                            td_provisional = rw.Cells(ColumnaParaExpoRiesgoReqPorCategorias)

                            td_provisional.Controls.Add(txtTotal)
                            NombreColumDos = txtTotal.Text
                            ' The service value is shown as-is with a "%" suffix; no rounding is
                            ' applied here.
                            td_provisional.Text = Convert.ToString(ponderacionExpoRiesgoReqSegunTipoArea) + "%"

                        End If

                        If i = rw.Cells.Count() - 4 Then

                            ' Asks the service for the requirement's ranking, which goes into the
                            ' last cell.
                            Dim rankingExpoRiesgoReqPorTipoArea As Integer = monitoreoBcp.ObtenerRankingExpoRiesgoDeReqAsociadoTipoAreaSegunCategorias(
                            CInt(rw.Cells(0).Text), idMonitoreoBcp, idTipoArea)

                            Dim renglonDeRanking As DataRow = dtDatosMatrizDeRiesgos.NewRow()

                            txtTotal.Width = 45
                            txtTotal.Height = 20
                            txtTotal.TextMode = TextBoxMode.SingleLine
                            txtTotal.ReadOnly = True
                            txtTotal.Font.Size = 10


                            ' Count - 1 is the last cell, the ranking column.
                            Dim columnaDeRanking As Integer = rw.Cells.Count() - 1

                            renglonDeRanking.Item(columnaDeRanking) = txtTotal.Text

                            dtDatosMatrizDeRiesgos.Rows.Add(renglonDeRanking)

                            Dim td_provisional As TableCell
                            td_provisional = rw.Cells(columnaDeRanking)

                            td_provisional.Controls.Add(txtTotal)
                            NombreColumDos = txtTotal.Text
                            td_provisional.Text = Convert.ToString(rankingExpoRiesgoReqPorTipoArea)

                        End If

                    Else

                        ' 5.4.1 Recorrido por Celda
                        Dim k As Integer = 4
                        'en esta etapa se cargaran los totales por cada una de las categorias a las que esta asociado el requerimiento
                        Dim renglonRequerimientoTotalCategoria As DataRow = dtDatosMatrizDeRiesgos.NewRow()
                        ' On summary rows, one TextBox per block is reused for every category
                        ' cell, and each cell's text is taken from the service result.
                        Dim txtRenglon As New TextBox

                        txtRenglon.Width = 45
                        txtRenglon.Height = 20
                        txtRenglon.TextMode = TextBoxMode.SingleLine
                        txtRenglon.ReadOnly = True
                        txtRenglon.Font.Size = 10

                        Dim txtRenglonRatingsUno As New TextBox

                        txtRenglonRatingsUno.Width = 45
                        txtRenglonRatingsUno.Height = 20
                        txtRenglonRatingsUno.TextMode = TextBoxMode.SingleLine
                        txtRenglonRatingsUno.ReadOnly = True
                        txtRenglonRatingsUno.Font.Size = 10


                        ' These counters double as loop variables for the category cells 2 to
                        ' Count - 4, reusing the same category-row mapping (index - 2) as the
                        ' requirement rows.
                        Dim contadorDeTotales As Integer = 0
                        Dim contadorDePonderaciones As Integer = 0
                        Dim contadorDeRanking As Integer = 0

                        ' The row to fill is rw, the current grid row, selected by its column-1
                        ' caption; renglon only drives the repetition, so the same values are
                        ' written once per data row.
                        For Each renglon As GridViewRow In gvMatriz.Rows

                            If renglon.RowType = DataControlRowType.DataRow Then

                                ' This branch fills the sum row. The comparison needs the rendered
                                ' column-1 text to equal the localized resource string exactly.
                                If rw.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSumatoria"))) Then

                                    For contadorDeTotales = 2 To rw.Cells.Count - 4

                                        Dim totalExpoRiesgoReqPorTipoAreaParaCadaCategoria As Decimal = 0

                                        Dim categoriaBase As Integer = dsCategoria.tblCategoriaBcp(contadorDeTotales - 2).idCategoriaBcp

                                        ' Total exposure of one category across the area type's
                                        ' requirements, as computed by the service.
                                        totalExpoRiesgoReqPorTipoAreaParaCadaCategoria = monitoreoBcp.ObtenerTotalExpoRiesgoDeCategoriaPorReqDeTipoArea(categoriaBase, idMonitoreoBcp, idTipoArea)

                                        txtRenglon.Text = CStr(totalExpoRiesgoReqPorTipoAreaParaCadaCategoria)
                                        celda = rw.Cells(contadorDeTotales)

                                        celda.Controls.Add(txtRenglon)
                                        NombreColumDos = txtRenglon.Text

                                        celda.Text = Convert.ToString(totalExpoRiesgoReqPorTipoAreaParaCadaCategoria)

                                    Next

                                End If

                                contadorDeTotales += 2

                            End If

                        Next

                        For Each renglon As GridViewRow In gvMatriz.Rows

                            If renglon.RowType = DataControlRowType.DataRow Then

                                ' Fills the percentage row with each category's weighted share,
                                ' shown with a "%" suffix.
                                If rw.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblPorcentajeExpoRiesgo"))) Then

                                    For contadorDePonderaciones = 2 To rw.Cells.Count - 4

                                        txtRenglon.Font.Size = 9

                                        Dim porcentajeExpoRiesgoReqPorTipoAreaParaCadaCategoria As Decimal = 0
                                        Dim categoriaBase As Integer = dsCategoria.tblCategoriaBcp(contadorDePonderaciones - 2).idCategoriaBcp

                                        porcentajeExpoRiesgoReqPorTipoAreaParaCadaCategoria = monitoreoBcp.ObtenerPonderacionExpoRiesgoDeCategoriaPorReqDeTipoArea(categoriaBase, idMonitoreoBcp, idTipoArea)

                                        txtRenglon.Text = CStr(porcentajeExpoRiesgoReqPorTipoAreaParaCadaCategoria)
                                        celda = rw.Cells(contadorDePonderaciones)

                                        celda.Controls.Add(txtRenglon)
                                        NombreColumDos = txtRenglon.Text
                                        celda.Text = Convert.ToString(porcentajeExpoRiesgoReqPorTipoAreaParaCadaCategoria) + "%"

                                    Next

                                End If

                                contadorDePonderaciones += 2

                            End If

                        Next

                        contadorDeTotales = 2

                        For Each renglon As GridViewRow In gvMatriz.Rows

                            If renglon.RowType = DataControlRowType.DataRow Then

                                ' Fills the ranking row with each category's ranking from the
                                ' service.
                                If rw.Cells(1).Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRankingExpoRiesgo"))) Then

                                    For contadorDeTotales = 2 To rw.Cells.Count - 4

                                        Dim rankingExpoRiesgoReqPorTipoAreaParaCadaCategoria As Decimal = 0
                                        Dim categoriaBase As Integer = dsCategoria.tblCategoriaBcp(contadorDeTotales - 2).idCategoriaBcp

                                        Dim rankingExpoRiesgoReqTipoAreaParaCadaCategoria As Integer = monitoreoBcp.ObtenerRankingExpoRiesgoDeCategoriaPorReqDeTipoArea(categoriaBase, idMonitoreoBcp, idTipoArea)

                                        txtRenglon.Text = CStr(rankingExpoRiesgoReqTipoAreaParaCadaCategoria)
                                        celda = rw.Cells(contadorDeTotales)

                                        celda.Controls.Add(txtRenglon)
                                        NombreColumDos = txtRenglon.Text
                                        celda.Text = Convert.ToString(rankingExpoRiesgoReqTipoAreaParaCadaCategoria)

                                    Next

                                End If

                                contadorDeTotales += 2

                            End If

                        Next

                        k += 1

                    End If

                Next

                i = 2

            End If

        Next

        ' The chart is configured after the matrix, using the same company, monitoring and
        ' area-type ids.
        GenerarGraficaExposicionRiesgoDeRequerimientosPorTipoArea(idEmpresa, CInt(Me.lblIdMonitoreoBcp.Text), idTipoArea)


    End Sub

    ''' <summary>
    ''' Sets the ids on the report already attached to the Telerik viewer; the monitoring id is read
    ''' from the label, not from the parameter.
    ''' </summary>
    Protected Sub GenerarGraficaExposicionRiesgoDeRequerimientosPorTipoArea(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer, ByVal idTipoArea As Integer)

        Dim objetoReporte As ReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea
        ' The cast requires the viewer's report to be a
        ' ReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea, or it throws.
        objetoReporte = CType(Me.rvReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea.Report, ReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea)
        objetoReporte.IdEmpresa = idEmpresa
        objetoReporte.IdMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)
        objetoReporte.IdTipoArea = idTipoArea

    End Sub

    ''' <summary>
    ''' Opens the printable report with the same three ids. The ids come from the fields Page_Load
    ''' restored and from the monitoring label.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/BCP/ReporteExpoRiesgoReqPorTipoArea.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdMonitoreoBcp=" & Me.lblIdMonitoreoBcp.Text & "&IdTipoArea=" & CStr(idTipoArea))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the area-type exposure page for the same company.
        Response.Redirect("VerExpoRiesgoTipoArea.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub

End Class
