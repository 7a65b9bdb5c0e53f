' Builds a read-only grid for one company that crosses its operating lines (rows) with the risk
' categories that have events (columns). Each category cell shows an event value, and a last
' column shows the row's total in local currency. On first load Page_Load reads the company id
' from the query string, keeps it in a label, fills in the company name and builds the matrix
' through the RERO service. On every request the id is copied back from that label into a field,
' and both navigation buttons append it to the URL they redirect to.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class MatrizCategoriasVsLineasOperativas
    Inherits BasePage

    ''' <summary>
    ''' Reset on every request, so it only holds the company id after Page_Load has copied it back
    ''' from the label.
    ''' </summary>
    Private idEmpresa As Int32

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False

        If (Me.IsPostBack = False) Then

            If (IsNothing(Request("IdEmpresa")) = False) Then

                idEmpresa = Request("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa

                ' cargar empresa
                CargarNombreEmpresa(idEmpresa)
                CrearMatriz(idEmpresa)

            End If
        End If

        ' Load runs before the button click handlers, so this restores the id that those handlers
        ' use on postbacks.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Int32)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row, so the service must return at least one company row for this id.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Private Sub CrearMatriz(ByVal idEmpresa As Int32)
        Dim servicioRERO As IRero
        servicioRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsCategoras As DsCategoriaRiesgo
        Dim dsLineas As DsLineaOperativa
        dsCategoras = servicioRERO.ConsultarCategoriasAsociadasAEventosDeEmpresa(idEmpresa)
        dsLineas = servicioRERO.ConsultarLineasAsociadosAEventosDeEmpresa(idEmpresa)

        Dim myDataTable As System.Data.DataTable
        Dim intTypeInt32 As System.Type
        Dim strTypeString As System.Type
        Dim decTypeDecimal As System.Type
        Dim strValueEvento As String
        Dim TotalColumns As Integer

        ' A one-space name and a two-space name keep the two fixed column names distinct while
        ' their headers look blank.
        Dim strTituloId As String = " "
        Dim strDescripcion As String = "  "

        Dim TotalEvento As String = ""

        Dim Total As Decimal

        intTypeInt32 = System.Type.GetType("System.Int32")
        strTypeString = System.Type.GetType("System.String")
        decTypeDecimal = System.Type.GetType("System.Decimal")

        myDataTable = New DataTable()
        myDataTable.Columns.Add(strTituloId, intTypeInt32)
        myDataTable.Columns.Add(strDescripcion, strTypeString)

        Dim cont As Integer = 0
        For Each catRiesgo As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategoras.TblCategoriaRiesgo
            ' Adds one column per category, named "id description", in the same order as the
            ' category rows; the hidden-label lookup below relies on that order.
            myDataTable.Columns.Add(catRiesgo.idCategoriaRiesgo & " " & catRiesgo.descripcionCategoria, strTypeString)
        Next
        ' Index of the extra unnamed column added next, which holds the row totals; with 3
        ' categories, columns 0-1 are fixed, 2-4 are categories and 5 is the total.
        TotalColumns = dsCategoras.TblCategoriaRiesgo.Count + 2
        myDataTable.Columns.Add()
        ' Rows get only the line id and name; the category cells are filled with controls after
        ' binding.
        For Each lineaOperativa As DsLineaOperativa.TblLineaOperativaRow In dsLineas.TblLineaOperativa
            Dim myDataRow = myDataTable.NewRow()
            myDataRow.Item(strTituloId) = lineaOperativa.idLineaOperativa
            myDataRow.Item(strDescripcion) = lineaOperativa.nombreLinea
            myDataTable.Rows.Add(myDataRow)
        Next
        'bind the datatable to the GridView Control
        gvMatriz.DataSource = myDataTable
        gvMatriz.DataBind()
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        ' Assumes the grid produced one cell per table column, so the total header sits at the
        ' same index as the total column.
        gvMatriz.HeaderRow.Cells(TotalColumns).Text = String.Format(GetGlobalResourceObject("Idioma", "lblTotal"))
        gvMatriz.HeaderRow.Cells(TotalColumns).Visible = True
        For Each row As GridViewRow In gvMatriz.Rows
            If (row.RowType = DataControlRowType.DataRow) Then
                row.Cells(0).Visible = True

                row.Cells(0).Font.Bold = True
                row.Cells(1).Font.Bold = True

                Dim txtTotal As TextBox
                ' Reset for each grid row, so Total sums one operating line across all its
                ' categories.
                Total = 0

                ' Visits only the category cells: starting at 2 skips the two fixed cells, and
                ' stopping at Count-2 skips the total cell. With 3 categories Count is 6 and cont
                ' runs 2, 3, 4. With no categories the body never runs and no total is shown.
                For cont = 2 To row.Cells.Count - 2

                    Dim TableCell As TableCell = row.Cells(cont)

                    Dim txtEventoPerdida As New TextBox
                    txtEventoPerdida.Width = 150
                    txtEventoPerdida.Height = 20
                    txtEventoPerdida.TextMode = TextBoxMode.SingleLine
                    TableCell.Controls.Add(txtEventoPerdida)

                    Dim lblId As New Label
                    ' cont-2 maps the cell back to the category row that created its column.
                    lblId.Text = dsCategoras.TblCategoriaRiesgo(cont - 2).idCategoriaRiesgo
                    lblId.Visible = False
                    TableCell.Controls.Add(lblId)


                    Dim dsEvento As DsEventoOperativo
                    ' The line id is the bound text of cell 0.
                    dsEvento = servicioRERO.ConsultarValorMonedaLegalEnCategoriaAndLinea(row.Cells(0).Text, lblId.Text)
                    strValueEvento = ""
                    ' When several events match, the cell shows only the last value while Total
                    ' adds all of them; with no events the cell stays blank and adds nothing.
                    For Each evento As DsEventoOperativo.TblEventoOperativoRow In dsEvento.TblEventoOperativo
                        strValueEvento = evento.valorTotalML
                        Total = Total + Convert.ToDecimal(strValueEvento)
                    Next
                    txtEventoPerdida.Text = strValueEvento
                    txtEventoPerdida.ReadOnly = True
                    txtEventoPerdida.Font.Size = 10
                    txtTotal = New TextBox
                    ' Rebuilt for every cell but only placed once the last category is reached, so
                    ' the shown value is the full row sum.
                    txtTotal.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(Total, 2)

                    If cont = row.Cells.Count - 2 Then
                        Dim myDataRow = myDataTable.NewRow()

                        txtTotal.Width = 150
                        txtTotal.Height = 20
                        txtTotal.TextMode = TextBoxMode.SingleLine
                        txtEventoPerdida.ReadOnly = True
                        txtEventoPerdida.Font.Size = 10

                        Dim par As Int32 = row.Cells.Count - 1
                        myDataRow.Item(par) = txtTotal.Text
                        myDataTable.Rows.Add(myDataRow)

                        ' Count-1 is the total column, the same index as TotalColumns.
                        TableCell = row.Cells(par)

                        TableCell.Controls.Add(txtTotal)
                        TotalEvento = txtTotal.Text
                    End If


                Next
                cont = 2
            End If
        Next
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' idEmpresa here is the value Page_Load restored from the label.
        Response.Redirect("../Reportes/RERO/ReporteMatrizCategoriasVsLineas.aspx?IdEmpresa=" & Me.idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ReportesRERO.aspx?IdEmpresa=" & Me.idEmpresa)
    End Sub
End Class
