Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Lets the user edit, for one company, the percentage weight of each risk category on each
''' requirement, using a grid of text boxes. Each save checks that every requirement's weights add
''' up to 100.
''' </summary>
Public Class EditarPesosDecategoriaPorRequerimiento
    Inherits BasePage
    ''' <summary>
    ''' This field is not kept between requests. Page_Load sets it again from lblIdEmpresa, so the
    ''' redirect handlers and GuardarCalificacion read the company of the current page.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim numeroFilas As Integer
    Dim numeroColumnas As Integer


    ''' <summary>
    ''' On the first request the company id comes from the query string and is stored in
    ''' lblIdEmpresa. On later requests the label's value is used. The matrix is rebuilt on every
    ''' request, so that each grid cell again holds the TextBox that GuardarCalificacion reads.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = Request("IdEmpresa")
            lblIdEmpresa.Text = idEmpresa
            CargarNombreEmpresa(idEmpresa)
            CrearMatriz(idEmpresa)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
            CrearMatriz(idEmpresa)
        End If
    End Sub
    ''' <summary>
    ''' Expects the service to return at least one company row. Only the first row's name is shown.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim manejo As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = manejo.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click

        Response.Redirect("../Reportes/BCP/ReporteRelacionCategoriaRequerimiento.aspx?IdEmpresa=" & idEmpresa)

    End Sub
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)

    End Sub
    ''' <summary>
    ''' Only ExceptionLogicaNegocio is caught. Its collected errors are passed to the error user
    ''' control and the success label is hidden. Any other exception goes up unhandled.
    ''' </summary>
    Protected Sub btnGuardar_Click(sender As Object, e As System.EventArgs) Handles btnGuardar.Click
        Try
            GuardarCalificacion()
            ucErroresLN.Visible = False
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            lblExito.Visible = False
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the matrix built by CrearMatriz and turns it into requirement, category and weight
    ''' rows. It saves these only if no validation error was found, and otherwise throws all errors
    ''' together.
    ''' </summary>
    Private Sub GuardarCalificacion()
        Dim manejo As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' The categories are fetched again in the same order that CrearMatriz used to create the
        ' columns. This lets column index k be matched to category k - 2.
        Dim dsCategorias As DsCategoriaBcp = manejo.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(idEmpresa)
        Dim excepciones As New ExceptionLogicaNegocio
        Dim datasetRequerimientoCategoria As New DsRequerimientoCategoria
        Dim columna As TableCell       'objeto columna
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim idCategoria As Integer
        Dim idRequerimiento As Integer
        Dim pesoCategoria As Integer
        Dim cajaTexto As TextBox
        Dim numberoTemporal As Integer
        Dim contador As Integer = 0

        'Recorre las filas de la matriz
        For Each fila As GridViewRow In gvMatriz.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                Dim pesoTotal As Integer = 0
                i = fila.RowIndex
                j = 0
                ' Cell 0 holds the requirement id and cell 1 its description. The weight text
                ' boxes start at cell 2.
                idRequerimiento = fila.Cells(0).Text
                'Recorre las columnas de la fila
                For k = 2 To fila.Cells.Count - 1
                    idCategoria = dsCategorias.TblCategoriaBcp(k - 2).idCategoriaBcp

                    columna = fila.Cells(k)
                    ' The TextBox is the first control that CrearMatriz adds to each cell, ahead
                    ' of the hidden id label.
                    cajaTexto = columna.Controls(0)

                    If Integer.TryParse(cajaTexto.Text, numberoTemporal) Then
                        If cajaTexto.Text <> "" Then
                            pesoCategoria = cajaTexto.Text
                            pesoTotal = pesoTotal + pesoCategoria
                        Else
                            Dim UnError As New ErrorLogicaNegocio
                            ' i + 1 gives a 1-based row number for the message. An invalid value
                            ' in the third grid row is reported as row 3.
                            UnError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblValorEnteroObligatorio"), i + 1)
                            excepciones.agregarError(UnError)
                        End If
                    Else

                        Dim UnError As New ErrorLogicaNegocio
                        UnError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblValorEnteroObligatorio"), i + 1)
                        excepciones.agregarError(UnError)
                    End If
                    ' When the loop reaches the last column, the row's total is checked. For
                    ' example, weights 50, 30 and 20 give 100 and pass, while 50, 30 and 25 give
                    ' 105 and add an error that names the requirement id.
                    If k = fila.Cells.Count - 1 Then
                        If Not pesoTotal = 100 Then
                            Dim UnError As New ErrorLogicaNegocio
                            UnError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblErrorSumPesos"), idRequerimiento)
                            excepciones.agregarError(UnError)
                        End If
                    End If
                    ' A row is added for each cell, even when errors are found, but the dataset is
                    ' only saved when the error list is empty. contador counts rows across all
                    ' requirements, so Item(contador) is always the row that was just added.
                    datasetRequerimientoCategoria.TblRequerimientoCategoria.AddTblRequerimientoCategoriaRow(datasetRequerimientoCategoria.TblRequerimientoCategoria.NewTblRequerimientoCategoriaRow)
                    datasetRequerimientoCategoria.TblRequerimientoCategoria.Item(contador).idCategoriaBcp = idCategoria
                    datasetRequerimientoCategoria.TblRequerimientoCategoria.Item(contador).idRequerimientoBcp = idRequerimiento
                    datasetRequerimientoCategoria.TblRequerimientoCategoria.Item(contador).pesoCategoria = pesoCategoria
                    contador += 1
                Next
            End If
        Next
        If excepciones.getListaErrores.Count > 0 Then
            Throw excepciones
        Else
            manejo.GuardarAsignacionDePesosACategorias(datasetRequerimientoCategoria)
        End If
    End Sub
    ''' <summary>
    ''' Builds a DataTable with one row per requirement and one column per selected category, binds
    ''' it to gvMatriz, and then fills each category cell with an editable text box.
    ''' </summary>
    Private Function CrearMatriz(ByVal idEmpresa As Integer)
        Dim j As Integer
        Dim pesoTexto As String
        Dim columna As TableCell
        Dim idCategoria, nombreId As String
        Dim cajaTexto As TextBox
        Dim idLabel As Label
        Dim nombreRequerimiento As Label

        Dim manejo As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsCategorias As DsCategoriaBcp = manejo.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(idEmpresa)
        Dim dsRequerimientos As DsRequerimientoBcp = manejo.ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa)
        numeroFilas = dsRequerimientos.TblRequerimientoBcp.Count + 1

        Dim Tabla As New DataTable
        Dim Columnainteger As Type = Type.GetType("System.Int32")
        Dim ColumnaString As Type = Type.GetType("System.String")
        ' The two fixed column names are one and two spaces. They differ from each other, and
        ' their headers look blank.
        idCategoria = " "
        nombreId = "  "
        Tabla.Columns.Add(idCategoria, Columnainteger)
        Tabla.Columns.Add(nombreId, ColumnaString)
        j = 0
        Dim categoriasAinsertar As String

        For Each categoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' Category columns are named by the category id, a space and its description. This
            ' text becomes the header shown for the column.
            categoriasAinsertar = categoria.idCategoriaBcp & " " & categoria.descripcionCategoria
            Tabla.Columns.Add(categoriasAinsertar, ColumnaString)
        Next
        For Each requerimiento As DsRequerimientoBcp.TblRequerimientoBcpRow In dsRequerimientos.TblRequerimientoBcp
            Dim nuevaFila As DataRow = Tabla.NewRow
            nuevaFila(idCategoria) = requerimiento.idRequerimientoBcp
            nuevaFila(nombreId) = requerimiento.descripcionRequerimiento
            Tabla.Rows.Add(nuevaFila)
        Next
        gvMatriz.DataSource = Tabla
        gvMatriz.DataBind()
        ' Cells 0 and 1 are shown so that the id in cell 0 stays available to GuardarCalificacion
        ' through Cells(0).Text.
        gvMatriz.HeaderRow.Cells(0).Visible = True
        gvMatriz.HeaderRow.Cells(1).Visible = True
        For Each row As GridViewRow In gvMatriz.Rows
            If row.RowType = DataControlRowType.DataRow Then
                row.Cells(0).Visible = True
                row.Cells(0).Font.Bold = True
                row.Cells(1).Font.Bold = False
                For j = 2 To row.Cells.Count - 1
                    columna = row.Cells(j)
                    cajaTexto = New TextBox
                    cajaTexto.Width = 30
                    cajaTexto.Height = 17
                    ' MaxLength 3 allows values up to 100 or 999. The range and the total of 100
                    ' are only checked on save.
                    cajaTexto.MaxLength = 3
                    columna.Controls.Add(cajaTexto)

                    ' A hidden label keeps the category id next to its text box. Its text is used
                    ' in the weight lookup below.
                    idLabel = New Label
                    idLabel.Text = dsCategorias.TblCategoriaBcp(j - 2).idCategoriaBcp
                    idLabel.Visible = False
                    columna.Controls.Add(idLabel)

                    ' The stored weight is looked up separately for each pair of requirement and
                    ' category, so one service call is made per grid cell.
                    Dim datasetPorId As DsRequerimientoCategoria = manejo.ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(CInt(row.Cells(0).Text), CInt(idLabel.Text))
                    pesoTexto = ""
                    ' If several rows come back, the last one decides the value. A null weight, or
                    ' no row at all, leaves the box empty.
                    For Each caracteristiva As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In datasetPorId.TblRequerimientoCategoria
                        If caracteristiva.IspesoCategoriaNull Then
                            pesoTexto = ""
                        Else
                            pesoTexto = caracteristiva.pesoCategoria
                        End If
                    Next
                    cajaTexto.Text = pesoTexto
                    cajaTexto.ReadOnly = False
                    cajaTexto.Font.Size = 12
                    nombreRequerimiento = New Label
                    nombreRequerimiento.Text = cajaTexto.Text
                Next
                j = 2

            End If
        Next
        Return Tabla
    End Function
End Class
