' Builds a read-only grid for one company that crosses its risk agents, one per row, with its risk
' categories, one per column, and fills each cell with the legal-currency value of operating
' events for that pair. On the first request Page_Load reads the company id from the query string,
' loads the company name and builds the matrix. On every request it copies the id back from
' lblIdEmpresa so the redirect buttons can pass it on. CrearMatriz first binds a DataTable holding
' only agent ids and names, then walks the bound GridView rows, adding a textbox to each category
' cell and a running total to the last cell.
Imports Com.Alvozo.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class MatrizCategoriasVsAgentes
    Inherits BasePage


    ''' <summary>
    ''' Fields do not survive between requests, so Page_Load refills this from lblIdEmpresa on every
    ''' load.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then

            ' Only the first, non-postback request reads the query string, and a non-numeric
            ' IdEmpresa makes the Integer conversion throw.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                CrearMatriz(idEmpresa)
            End If
        End If


        ' The button handlers run after Load and build their URLs from idEmpresa, so it must be
        ' set here; if the label is empty it stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(IdEmpresa As Integer)

        Dim configEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)

        ' Uses the first row of the company table, so the company must exist or the indexing
        ' fails.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    Private Sub CrearMatriz(idEmpresa As Integer)

        Dim celda As TableCell
        Dim controlEditorRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        'dataSet con las categorias de riesgo asociadas a la empresa
        Dim dsCategoriasAsociadas As DsCategoriaRiesgo = controlEditorRero.ConsultarCategoriasAsociadasAEventosDeEmpresa(idEmpresa)

        'dataSet con los agentes generadores asociados a la empresa
        Dim dsAgentesAsociados As DsAgenteGenerador = controlEditorRero.ConsultarAgentesAsociadosAEventosDeEmpresa(idEmpresa)

        Dim dtbMatriz As New DataTable
        Dim strColId, strColInfoAgente, strTotales As String
        Dim drw As DataRow
        Dim tipoColId As Type = System.Type.GetType("System.Int32")
        Dim tipoInfoAgente As Type = System.Type.GetType("System.String")
        Dim tipoNumEventos As Type = System.Type.GetType("System.Decimal")
        strColId = " "
        strColInfoAgente = "  "
        strTotales = ""

        dtbMatriz.Columns.Add(strColId, tipoColId)
        dtbMatriz.Columns.Add(strColInfoAgente, tipoInfoAgente)


        Dim columna As Integer = 0

        For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategoriasAsociadas.TblCategoriaRiesgo
            dtbMatriz.Columns.Add(categoria.idCategoriaRiesgo & " " & categoria.descripcionCategoria, tipoInfoAgente)
        Next

        ' Grid cell index of the total column: id and name take cells 0 and 1, then the categories
        ' follow, so with 3 categories the total sits at cell 5.
        Dim indice As Integer = dsCategoriasAsociadas.TblCategoriaRiesgo.Count + 2

        ' This extra, unnamed column makes the grid produce the cell that later holds the row
        ' total.
        dtbMatriz.Columns.Add()

        For Each agente As DsAgenteGenerador.TblAgenteGeneradorRow In dsAgentesAsociados.TblAgenteGenerador
            drw = dtbMatriz.NewRow()
            drw(strColId) = agente.idAgente
            drw(strColInfoAgente) = agente.nombreAgente
            dtbMatriz.Rows.Add(drw)
        Next

        gvMatriz.DataSource = dtbMatriz
        gvMatriz.DataBind()


        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True

        gvMatriz.HeaderRow.Cells(indice).Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblTotal"))
        gvMatriz.HeaderRow.Cells(indice).Visible = True


        For Each fila As GridViewRow In gvMatriz.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                fila.Cells(0).Visible = True
                fila.Cells(0).Font.Bold = True
                fila.Cells(1).Font.Bold = True


                Dim sumaFila As Decimal
                sumaFila = 0
                ' Visits only the category cells. A row has three more cells than there are
                ' categories, so with 3 categories Count is 6 and columna runs from 2 to 4.
                For columna = 2 To fila.Cells.Count - 2
                    celda = fila.Cells(columna)


                    Dim txtEventosCategoria As New TextBox()
                    txtEventosCategoria.Width = 150
                    txtEventosCategoria.Height = 20
                    txtEventosCategoria.TextMode = TextBoxMode.SingleLine
                    celda.Controls.Add(txtEventosCategoria)

                    Dim colIdCategoria As New Label()


                    ' Index columna - 2 matches the column order built from this same table above,
                    ' and the invisible label keeps the category id inside the cell.
                    colIdCategoria.Text = dsCategoriasAsociadas.TblCategoriaRiesgo(columna - 2).idCategoriaRiesgo
                    colIdCategoria.Visible = False
                    celda.Controls.Add(colIdCategoria)


                    ' Makes one service call for each agent and category pair, taking the agent id
                    ' from the bound text of cell 0.
                    Dim dsEventosRiesgoPorAgente As DsEventoOperativo = controlEditorRero.ConsultarValorMonedaLegalEnCategoriaAndAgente(CInt(fila.Cells(0).Text), CInt(colIdCategoria.Text))
                    Dim valorEnMonedaLegal As String = ""

                    ' Every record adds to the row sum, but the textbox ends up with only the last
                    ' record's value, or stays empty when there are no records.
                    For Each registro As DsEventoOperativo.TblEventoOperativoRow In dsEventosRiesgoPorAgente.TblEventoOperativo
                        valorEnMonedaLegal = registro.valorTotalML
                        sumaFila = sumaFila + Convert.ToDecimal(valorEnMonedaLegal)
                    Next

                    txtEventosCategoria.Text = valorEnMonedaLegal

                    txtEventosCategoria.ReadOnly = True

                    txtEventosCategoria.Font.Size = 10


                    Dim txtTotal As New TextBox()

                    ' Rebuilt on each pass from the running sum, so by the last category it holds
                    ' the full row total; for example, 100 and 250 give the currency symbol
                    ' followed by 350.00.
                    txtTotal.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(sumaFila, 2)

                    ' The total is placed only on the last category cell, and it goes into cell
                    ' Count - 1, the column reserved earlier.
                    If columna = fila.Cells.Count - 2 Then
                        Dim drowMtx As DataRow
                        drowMtx = dtbMatriz.NewRow()


                        txtTotal.Width = 150
                        txtTotal.Height = 20
                        txtTotal.TextMode = TextBoxMode.SingleLine
                        txtEventosCategoria.ReadOnly = True
                        txtEventosCategoria.Font.Size = 10
                        Dim numColumnas As Integer = fila.Cells.Count - 1
                        drowMtx(numColumnas) = txtTotal.Text
                        dtbMatriz.Rows.Add(drowMtx)

                        celda = fila.Cells(numColumnas)
                        celda.Controls.Add(txtTotal)

                        strTotales = txtTotal.Text
                    End If

                Next

                columna = 2

            End If
        Next

    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/RERO/ReporteMatrizCategoriasVsAgentes.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ReportesRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
