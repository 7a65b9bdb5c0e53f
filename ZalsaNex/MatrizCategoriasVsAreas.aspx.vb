' Builds a grid for one company that crosses its risk categories (as columns) with its
' organizational areas (as rows), filling each cell with a value fetched per area and category and
' putting a per-area sum in the last column. Page_Load reads the company id from the request on
' first load and keeps it in lblIdEmpresa so it survives postbacks. It then loads the company name
' and builds the matrix. The two buttons redirect to the report page or back to the RERO reports
' list, passing on that same company id.
Imports System.Data
Imports System
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

Public Class MatrizCategoriasVsAreas
    Inherits BasePage

    ''' <summary>
    ''' The page does not keep this field between requests, so Page_Load refills it from
    ''' lblIdEmpresa on every load, including postbacks.
    ''' </summary>
    Dim idEmpresa As Integer

#Region "Métodos Manejadores de Eventos"

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        'Deshabilitando el control de errores
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            ' Without the parameter nothing is loaded and the grid stays empty.
            If Not IsNothing(Request("IdEmpresa")) Then

                ' CType throws if the parameter is not a whole number.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                lblIdEmpresa.Text = CType(idEmpresa, String)

                CargarNombreEmpresa(idEmpresa)
                CrearMatriz(idEmpresa)
            End If
        End If

        ' This runs before the click handlers, so btnReporte_Click and btnVolver_Click get the
        ' company id restored here.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

    End Sub


    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim confgEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        confgEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmp As Com.Alvozo.LogicaNegocio.DsEmpresa
        DsEmp = confgEmpresa.CargarEmpresa(IdEmpresa)

        ' This reads the first row, so CargarEmpresa must return at least one row for the id.
        lblNombreEmpresa.Text = DsEmp.tblEmpresa(0).nombreEmpresa

    End Sub

    Private Sub CrearMatriz(ByVal idEmpresa As Integer)

        Dim servicioRero As RERO.IRero
        Dim dsCategorias As DsCategoriaRiesgo
        Dim dsArea As DsAreaOrganizacional
        servicioRero = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        dsCategorias = servicioRero.ConsultarCategoriasAsociadasAEventosDeEmpresa(idEmpresa)
        dsArea = servicioRero.ConsultarAreasAsociadasAEventosDeEmpresa(idEmpresa)

        '_____________ Códigos para obtener la tabla _____________

        Dim dtMatriz As New DataTable
        ' These column keys differ only in their number of spaces, one for the area id and two for
        ' the area name, and the rows below are filled by these same keys.
        Dim nombre As String = "  "
        Dim idArea As String = " "
        Dim Total As String = ""


        Dim tipoEntero As System.Type = System.Type.GetType("System.Int32")
        Dim tipoCadena As System.Type = System.Type.GetType("System.String")
        Dim tipoDecimal As System.Type = System.Type.GetType("System.Decimal")

        dtMatriz.Columns.Add(idArea, tipoEntero)
        dtMatriz.Columns.Add(nombre, tipoCadena)

        For Each fila As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsCategorias.TblCategoriaRiesgo
            dtMatriz.Columns.Add(fila.idCategoriaRiesgo & " " & fila.descripcionCategoria, tipoCadena)
        Next

        ' The category columns start at index 2 after the id and name columns, so with 3
        ' categories they take indexes 2 to 4 and the total column added next is at 3 + 2 = 5.
        Dim ultimaColumna As Integer = dsCategorias.TblCategoriaRiesgo.Count + 2

        ' The column takes the DataTable's default name, and the grid's cells for it later receive
        ' the per-area total.
        dtMatriz.Columns.Add()

        For Each fila1 As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsArea.TblAreaOrganizacional
            Dim nuevaFila As DataRow = dtMatriz.NewRow()
            nuevaFila(idArea) = fila1.idArea
            nuevaFila(nombre) = fila1.nombreArea
            dtMatriz.Rows.Add(nuevaFila)
        Next

        '_____________ Asignar valor a la Grid con matriz asociada

        gvMatriz.DataSource = dtMatriz
        gvMatriz.DataBind()

        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        gvMatriz.HeaderRow.Cells(ultimaColumna).Text = System.String.Format(Me.GetGlobalResourceObject("Idioma", "lblTotal"))
        gvMatriz.HeaderRow.Cells(ultimaColumna).Visible = True

        '_____________ Codigo para manejar Totales _____________________

        Dim totalArea As String
        Dim TextTotal As System.Web.UI.WebControls.Label
        Dim cell As System.Web.UI.WebControls.TableCell
        Dim cellTotal As System.Web.UI.WebControls.Label
        Dim TextSuma As System.Web.UI.WebControls.TextBox
        Dim TextAreas As System.Web.UI.WebControls.TextBox
        Dim ValorTotal As Decimal
        Dim DsObtenerValor As DsEventoOperativo
        Dim ValorML As String
        Dim aRow As GridViewRow
        Dim aFila1 As DsEventoOperativo.TblEventoOperativoRow
        Dim aFila2 As DataRow
        Dim i As Integer
        Dim j As Integer

        For Each aRow In gvMatriz.Rows
            If aRow.RowType = DataControlRowType.DataRow Then
                aRow.Cells(0).Visible = True
                aRow.Cells(0).Font.Bold = True
                aRow.Cells(1).Font.Bold = True
                ValorTotal = 0
                ' This covers only the category columns; with 3 categories Cells.Count is 6, so j
                ' runs from 2 to 4, and with no categories the loop does not run and no total is
                ' shown.
                For j = 2 To aRow.Cells.Count - 2
                    cell = aRow.Cells(j)
                    TextAreas = New TextBox
                    TextAreas.Width = 150
                    TextAreas.Height = 20
                    TextAreas.TextMode = TextBoxMode.SingleLine
                    cell.Controls.Add(TextAreas)

                    TextTotal = New Label
                    ' Index j - 2 maps the cell back to its category in the same order the columns
                    ' were created.
                    TextTotal.Text = CStr(dsCategorias.TblCategoriaRiesgo(j - 2).idCategoriaRiesgo)
                    TextTotal.Visible = False
                    cell.Controls.Add(TextTotal)

                    ' Cell 0 holds the area id as text, and it is parsed to an integer together
                    ' with the hidden category id for the query.
                    DsObtenerValor = servicioRero.ConsultarValorMonedaLegalEnCategoriaAndArea(CType((aRow.Cells(0).Text), Integer), CType((TextTotal.Text), Integer))
                    ValorML = ""
                    ' ValorML keeps only the last row's value for this cell, or stays empty if no
                    ' rows come back, while ValorTotal adds up every row across all category cells
                    ' of the area.
                    For Each aFila1 In DsObtenerValor.TblEventoOperativo
                        ValorML = CStr(aFila1.valorTotalML)
                        ValorTotal = ValorTotal + Convert.ToDecimal(ValorML)
                    Next
                    TextAreas.Text = ValorML
                    TextAreas.ReadOnly = True
                    TextAreas.Font.Size = 10
                    TextSuma = New TextBox
                    TextSuma.Text = System.String.Format(Me.GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(ValorTotal, 2)

                    ' On the last category column the running sum is placed in the total column;
                    ' for example, cells of 10, 20 and 5 give the symbol followed by "35.00".
                    If j = aRow.Cells.Count - 2 Then

                        aFila2 = dtMatriz.NewRow()

                        TextSuma.Width = 150
                        TextSuma.Height = 20
                        TextSuma.TextMode = TextBoxMode.SingleLine
                        TextAreas.ReadOnly = True
                        TextAreas.Font.Size = 10
                        i = aRow.Cells.Count - 1
                        aFila2(i) = TextSuma.Text

                        dtMatriz.Rows.Add(aFila2)

                        cell = aRow.Cells(i)
                        cell.Controls.Add(TextSuma)

                        totalArea = TextSuma.Text
                    End If
                Next
                j = 2
            End If
        Next

    End Sub

    ''' <summary>
    ''' idEmpresa here was restored from lblIdEmpresa by Page_Load.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/RERO/ReporteMatrizCategoriasVsAreas.aspx?IdEmpresa=" & idEmpresa)
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ReportesRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
