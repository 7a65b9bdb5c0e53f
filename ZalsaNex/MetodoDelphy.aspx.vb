Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Drawing

''' <summary>
''' Maintains a Delphy-style pairwise vote grid for a study's risk categories. It builds one input
''' cell for each pair of categories, checks that the two vote counts in every pair add up to the
''' participant count, and ranks the categories by the votes they collect.
''' </summary>
Public Class MetodoDelphy
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request, so these three are reloaded from the hidden labels
    ''' in Page_Load rather than kept between postbacks.
    ''' </summary>
    Private idEmpresa, idEstudio, numeroParticipantes As Integer
    ''' <summary>
    ''' Holds the category dataset last bound to gvRiesgos; gvRiesgos supplies both the category
    ''' order and the ids that ObtenerId reads.
    ''' </summary>
    Private dsCategoriasEstudio As DsEstudioCategoria = Nothing
    ''' <summary>
    ''' For N categories, CrearControles sets this to N+2. The extra two rows are the "R" row that
    ''' holds score tables and a final row that holds the ranking positions.
    ''' </summary>
    Private numeroFilas As Integer
    ''' <summary>
    ''' N+1 columns: column 0 holds row labels, and column c stands for category c-1.
    ''' </summary>
    Private numeroColumnas As Integer

#Region "Eventos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request reads the query string. The values are copied into labels so that
        ' later postbacks can recover them from view state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Looking up the study fills the name labels. If the study has saved votes,
                ' consultarSiExisteDelphy also fills the grid and the results.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                consultarSiExisteDelphy(idEstudio)
            End If

            If Not IsNothing(Request("numeroParticipantes")) Then
                numeroParticipantes = Request("numeroParticipantes")
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblNumParticipantes.Text = Request("numeroParticipantes")

            btnCalcularDatos.Visible = False
        End If

        ' This runs on every request, including postbacks, so the integer fields are restored from
        ' the labels.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = lblIdEstudio.Text
        End If

        ' The dynamic tables in gvDelphy are not part of the markup, so they are rebuilt here on
        ' each postback. The pairwise cells are only built once a participant count has been
        ' stored.
        If Not lblNumParticipantes.Text = "" Then
            numeroParticipantes = lblNumParticipantes.Text
            CrearControles()
        End If

        ucErroresLN.Visible = False
        lblExito.Visible = False

        ' This must run on every request because the list it extends belongs to BasePage.
        habilitarControles()
    End Sub

    Public Function habilitarControles()
        Dim sesion As Sesion = Session(DATOS_SESION)

        ' For profile 6, the report dropdown and button are added to the BasePage collection
        ' ControlesExcluidosReadOnly, and the collection is returned.
        If sesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(btnReporte)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = servicio.CargarEstudio(idEstudio)
        ' This reads row 0 of the returned dataset without checking it, so an id with no rows
        ' raises an exception here.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub cvNumeroParticipantes_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvNumeroParticipantes.ServerValidate
        Dim numParticipantes As Integer

        ' Accepts only odd integers of 3 or more. The value is halved and the fraction is tested.
        ' For 5, 5/2 = 2.5 and 2.5 Mod 1 = 0.5, which is odd and passes. For 4, the half is 2.0,
        ' which is even and rejected. For 1, the value is odd but below 3, so the size message is
        ' shown.
        If Integer.TryParse(txtNumeroParticipantes.Text, numParticipantes) Then
            numParticipantes = args.Value

            Dim residuo As Double = (numParticipantes / 2)

            If Not residuo Mod 1 = 0 Then
                ' Once the number is known to be odd, this decides between accepting it and
                ' showing the "at least three" message.
                If numParticipantes > 3 Or numParticipantes = 3 Then
                    args.IsValid = True
                Else
                    cvNumeroParticipantes.ErrorMessage = String.Format(GetLocalResourceObject("cvNumeroParticipantes") & GetLocalResourceObject("strMayorTres"))
                    args.IsValid = False
                End If
            Else
                cvNumeroParticipantes.ErrorMessage = String.Format(GetLocalResourceObject("cvNumeroParticipantes") & GetLocalResourceObject("strImpar"))
                args.IsValid = False
            End If

        Else
            ' A value that is not an integer gets its own message, and the parity and size checks
            ' are skipped.
            cvNumeroParticipantes.ErrorMessage = String.Format(GetLocalResourceObject("cvNumeroParticipantes") & GetLocalResourceObject("strEntero"))
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataTable of empty string rows only to give gvDelphy its shape. All visible content
    ''' and inputs are added by gvDelphy_RowDataBound during DataBind. gvRiesgos must already be
    ''' bound, because its row count N sets the size.
    ''' </summary>
    Private Sub CrearControles()
        Dim filas = gvRiesgos.Rows.Count
        Dim rows, colum As Integer

        ' Example: with 3 categories the grid has 5 rows and 4 columns.
        numeroFilas = filas + 2
        numeroColumnas = (filas + 1)

        Dim table As New DataTable
        Dim column As DataColumn
        Dim row As DataRow

        Dim type As Type = System.Type.GetType("System.Int32")
        Dim typeLetra As Type = System.Type.GetType("System.String")

        rows = 0

        'Crear columnas
        For colum = 1 To numeroColumnas
            table.Columns.Add("Columna" + CStr(colum), typeLetra)
        Next

        'Crear filas
        For rows = 1 To numeroFilas
            row = table.NewRow
            row(0) = ""
            table.Rows.Add(row)
        Next

        gvDelphy.DataSource = table
        ' DataBind raises gvDelphy_RowDataBound for each row. That handler reads numeroFilas, so
        ' the two size fields must be set before this call.
        gvDelphy.DataBind()
    End Sub

    Protected Sub btnEvaluar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEvaluar.Click
        ' Stops here when cvNumeroParticipantes has rejected the count.
        If Not Page.IsValid Then
            Return
        End If

        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsDelphy As DsDelphy

        ' The accepted count goes into the label so that Page_Load can rebuild the grid with the
        ' right state on the next postback.
        lblNumParticipantes.Text = txtNumeroParticipantes.Text
        lblIdEstudio.Text = idEstudio

        servicio.AdicionarNumeroParticipante(idEstudio, lblNumParticipantes.Text)

        dsCategoriasEstudio = servicio.ConsultarCategoriasPorEstudio(idEstudio)
        gvRiesgos.DataSource = dsCategoriasEstudio.TblEstudioCategoria
        gvRiesgos.DataBind()

        ' The grid is rebuilt after gvRiesgos is rebound, because its size depends on the new
        ' category count.
        CrearControles()

        'Revisa si ya hay datos llenados en Delphy
        dsDelphy = servicio.ConsultarDelphy(idEstudio)

        If dsDelphy.TblDelphy.Count > 0 Then
            LlenarValores(dsDelphy)
        End If

        ' Evaluation is a one-way step: the calculate and back buttons replace the evaluate
        ' button.
        btnCalcularDatos.Visible = True
        btnVolver.Visible = True
        btnEvaluar.Visible = False
    End Sub

    Protected Sub consultarSiExisteDelphy(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsDelphy As DsDelphy

        ' Binds categories together with their impact ranges. The grid and the ids read by
        ' ObtenerId both depend on this binding.
        dsCategoriasEstudio = servicio.ConsultarRangoImpactoDeCategoriasPorEstudio(idEstudio)
        gvRiesgos.DataSource = dsCategoriasEstudio
        gvRiesgos.DataBind()

        CrearControles()

        'Revisa si ya hay datos llenados en Delphy
        dsDelphy = servicio.ConsultarDelphy(idEstudio)

        If dsDelphy.TblDelphy.Count > 0 Then
            'consulto el numero de votos
            txtNumeroParticipantes.Text = dsDelphy.TblDelphy.Rows(0)("valorHorizontal") + dsDelphy.TblDelphy.Rows(0)("valorVertical")
            LlenarValores(dsDelphy)
            LlenarResultadosFinales(dsDelphy)
        End If

    End Sub

    ''' <summary>
    ''' Copies stored votes into the textboxes of each pairwise cell. For a cell in row r and column
    ''' c, it looks up the saved row whose idEstudioCategoria is category c-1 and whose
    ''' estIdEstudioCategoria is category r. Cells with no match are left as they are.
    ''' </summary>
    Private Sub LlenarValores(ByVal dsDelphy As DsDelphy)
        Dim col, row, column, horizontal, vertical As Integer

        For Each filaG As GridViewRow In gvDelphy.Rows
            column = 0

            For Each celda As TableCell In filaG.Cells

                ' This is the same test that gvDelphy_RowDataBound uses to place input tables:
                ' columns 1 to r in rows before the "R" row. Only those cells contain an HtmlTable
                ' at Controls(0).
                If column > 0 And column < filaG.RowIndex + 1 And filaG.RowIndex < numeroFilas - 2 Then
                    Dim tabla As HtmlTable = CType(celda.Controls(0), HtmlTable)
                    ' These positions match CrearTabla: the vertical box is in the top-right cell
                    ' and the horizontal box is in the bottom-left cell.
                    Dim valorVertical As TextBox = CType(tabla.Rows(0).Cells(1).Controls(0), TextBox)
                    Dim valorHorizontal As TextBox = CType(tabla.Rows(1).Cells(0).Controls(0), TextBox)

                    row = filaG.RowIndex
                    col = column - 1

                    horizontal = ObtenerId(col)
                    vertical = ObtenerId(row)

                    For Each fila As DsDelphy.TblDelphyRow In dsDelphy.TblDelphy
                        If fila.idEstudioCategoria = horizontal And fila.estIdEstudioCategoria = vertical Then
                            valorVertical.Text = fila.valorVertical
                            valorHorizontal.Text = fila.valorHorizontal
                        End If
                    Next
                End If

                column = column + 1
            Next
        Next
    End Sub

    Protected Sub gvRiesgos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvRiesgos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblContadorRiesgo As Label = CType(e.Row.FindControl("lblContadorRiesgo"), Label)

            ' Numbers the risks from 1 in their bound order. This is the same order that the
            ' grid's row and column numbers follow.
            lblContadorRiesgo.Text = GetLocalResourceObject("strRiesgo") & " " & (e.Row.RowIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Lays out a lower-triangular matrix. Column 0 labels rows 1..N, the cell at column r+1 labels
    ''' the diagonal, later columns are hidden, and columns 1..r get a vote input table. Example
    ''' with N=3: row 2 gets inputs in columns 1 and 2 and the label "3" in column 3.
    ''' </summary>
    Protected Sub gvDelphy_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvDelphy.RowDataBound
        Dim column As Integer = 0

        For Each celda As System.Web.UI.WebControls.TableCell In e.Row.Cells
            If column = 0 And e.Row.RowIndex > 0 Then
                celda.Width = "100"

                ' Row N is labelled "R" and later receives the score tables. Row N+1 keeps an
                ' empty label and later receives the positions.
                If e.Row.RowIndex < numeroFilas - 2 Then
                    celda.Text = (e.Row.RowIndex + 1).ToString()
                Else : If e.Row.RowIndex < numeroFilas - 1 Then
                        celda.Text = "R"
                    End If


                End If
            End If

            If column = e.Row.RowIndex + 1 Then
                celda.Width = "100"
                celda.Text = (e.Row.RowIndex + 1).ToString()
            Else : If column > e.Row.RowIndex + 1 Then
                    celda.Visible = False
                Else : If column > 0 And column < e.Row.RowIndex + 1 And e.Row.RowIndex < numeroFilas - 2 Then
                        Dim tabla As HtmlTable = CrearTabla()
                        celda.Controls.Add(tabla)
                    End If
                End If
            End If
            column = column + 1
        Next
    End Sub

    ''' <summary>
    ''' Builds a read-only score block in the same corner layout as CrearTabla. The top-right cell
    ''' shows the second argument, the bottom-left shows the first, and the bottom-right box shows
    ''' their sum.
    ''' </summary>
    Private Function CrearTablaResultados(ByVal valorHorizontal As Integer, ByVal valorVertical As Integer) As HtmlTable
        Dim tabla As New HtmlTable()
        Dim celda As HtmlTableCell
        Dim fila As HtmlTableRow
        tabla.Border = 1

        fila = New HtmlTableRow
        celda = New HtmlTableCell
        fila.Cells.Add(celda)
        celda.Width = 35

        celda = New HtmlTableCell
        celda.VAlign = "center"
        celda.Align = "center"
        celda.InnerText = valorVertical
        celda.Width = 35
        fila.Cells.Add(celda)

        tabla.Rows.Add(fila)

        fila = New HtmlTableRow
        celda = New HtmlTableCell
        celda.VAlign = "center"
        celda.Align = "center"
        celda.InnerText = valorHorizontal
        celda.Width = 35
        fila.Cells.Add(celda)

        celda = New HtmlTableCell
        fila.Cells.Add(celda)

        Dim txtCajaTexto As New TextBox
        txtCajaTexto.Width = 30
        txtCajaTexto.Height = 17
        ' Text input is limited to three characters, so a single count typed into the grid cannot
        ' be larger than 999.
        txtCajaTexto.MaxLength = 3
        txtCajaTexto.ReadOnly = True
        ' The two arguments are added as integers before the result becomes text, so 3 and 4
        ' display as 7.
        txtCajaTexto.Text = valorHorizontal + valorVertical
        celda.Width = 35
        celda.Controls.Add(txtCajaTexto)

        tabla.Rows.Add(fila)

        Return tabla
    End Function

    ''' <summary>
    ''' Creates a 2x2 vote cell with two empty textboxes. LlenarValores, ObtenerValoresLlenados and
    ''' LlenarResultadosFinales find the boxes by their cell positions, so the layout must not
    ''' change.
    ''' </summary>
    Private Function CrearTabla() As HtmlTable
        Dim tabla As New HtmlTable()
        Dim celda As HtmlTableCell
        Dim fila As HtmlTableRow
        tabla.Border = 1

        fila = New HtmlTableRow
        celda = New HtmlTableCell
        fila.Cells.Add(celda)

        celda = New HtmlTableCell

        Dim txtValorVertical As New TextBox
        txtValorVertical.Width = 30
        txtValorVertical.Height = 17
        txtValorVertical.MaxLength = 3
        celda.Controls.Add(txtValorVertical)

        fila.Cells.Add(celda)

        tabla.Rows.Add(fila)

        fila = New HtmlTableRow
        celda = New HtmlTableCell
        Dim txtValorHorizontal As New TextBox
        txtValorHorizontal.Width = 30
        txtValorHorizontal.Height = 17
        txtValorHorizontal.MaxLength = 3
        celda.Controls.Add(txtValorHorizontal)
        fila.Cells.Add(celda)

        celda = New HtmlTableCell
        fila.Cells.Add(celda)
        tabla.Rows.Add(fila)

        Return tabla
    End Function

    ''' <summary>
    ''' Scores each category. Its horizontal votes from its own row are added to the vertical votes
    ''' from its column below the diagonal. It then writes a score table into the "R" row, ranks the
    ''' categories by score, and shows each position in red in the last row.
    ''' </summary>
    Private Sub LlenarResultadosFinales(ByVal ds As DsDelphy)
        Dim celda As System.Web.UI.WebControls.TableCell
        Dim col As Integer = 1
        Dim i As Integer
        Dim lblIdEstudioCat As Label
        Dim valorColumnas, valorFilas As Integer

        'Sacando el puntaje Categorias
        For Each filaG As GridViewRow In gvRiesgos.Rows
            ' ObtenerId reads this same label from gvRiesgos rows, so row k here is category k-1
            ' everywhere in the grid.
            lblIdEstudioCat = CType(filaG.Cells(0).FindControl("lblIdEstudioCategoria"), Label)
            valorColumnas = 0
            valorFilas = 0

            If col = 1 Then
                valorColumnas = 0
            Else
                ' Adds the horizontal boxes in row col-1, which are the votes this category won
                ' against earlier categories. Example: for col=3, the sum is cells 1 and 2 of row
                ' 2.
                For i = 1 To col - 1
                    celda = gvDelphy.Rows(col - 1).Cells(i)
                    Dim tabla As HtmlTable = CType(celda.Controls(0), HtmlTable)
                    Dim valor As TextBox = CType(tabla.Rows(1).Cells(0).Controls(0), TextBox)

                    If valor.Text <> "" Then
                        valorColumnas = valorColumnas + valor.Text
                    End If
                Next
            End If

            ' The last category's column has no input rows below its diagonal, so its vertical sum
            ' stays 0.
            If col = (gvDelphy.Rows(0).Cells.Count - 1) Then
                valorFilas = 0
            Else
                ' Rows.Count - 3 is N-1, the last row with inputs. This adds the vertical boxes in
                ' column col for rows col through N-1, which are the votes against later
                ' categories.
                For i = col To gvDelphy.Rows.Count - 3
                    Dim fila As GridViewRow = gvDelphy.Rows(i)
                    Dim cel As TableCell = fila.Cells(col)

                    Dim tabla As HtmlTable = CType(cel.Controls(0), HtmlTable)
                    Dim valor As TextBox = CType(tabla.Rows(0).Cells(1).Controls(0), TextBox)

                    If valor.Text <> "" Then
                        valorFilas = valorFilas + valor.Text
                    End If
                Next
            End If

            Dim tablita As HtmlTable = CrearTablaResultados(valorColumnas, valorFilas)
            gvDelphy.Rows(gvDelphy.Rows.Count - 2).Cells(col).Controls.Add(tablita)

            ' The index col-1 refers to the row just added, which only holds while
            ' ds.TblEstudioCategoria starts out empty.
            ds.TblEstudioCategoria.AddTblEstudioCategoriaRow(ds.TblEstudioCategoria.NewTblEstudioCategoriaRow)
            ds.TblEstudioCategoria(col - 1).idEstudioCategoria = lblIdEstudioCat.Text
            ds.TblEstudioCategoria(col - 1).fechaEvaluacion = DateTime.Now
            ds.TblEstudioCategoria(col - 1).puntajeObtenido = valorColumnas + valorFilas

            col = col + 1
        Next

        ' A descending sort gives the highest score position 1. Tied scores still receive separate
        ' consecutive positions in the order the view returns them.
        ds.TblEstudioCategoria.DefaultView.Sort = "puntajeObtenido DESC"
        col = 1

        ' For each row in the sorted view, the matching table row is found by id and given the
        ' running position.
        For Each dr As DataRowView In ds.TblEstudioCategoria.DefaultView
            For Each row As DsDelphy.TblEstudioCategoriaRow In ds.TblEstudioCategoria
                If row.idEstudioCategoria = dr("idEstudioCategoria") Then
                    row.posicionCategoria = col
                End If
            Next

            col = col + 1
        Next

        ' The last grid row's cells 1..N line up with category positions 0..N-1 in the table.
        For col = 1 To gvDelphy.Rows(gvDelphy.Rows.Count - 1).Cells.Count - 1
            celda = gvDelphy.Rows(gvDelphy.Rows.Count - 1).Cells(col)
            celda.Text = ds.TblEstudioCategoria(col - 1).posicionCategoria
            celda.HorizontalAlign = HorizontalAlign.Center
            celda.ForeColor = Color.Red
        Next
    End Sub

#End Region

#Region "Botones"

    Protected Sub btnCalcularDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcularDatos.Click
        Try
            ' If any cell fails validation, this throws ExceptionLogicaNegocio. Nothing is scored
            ' or saved in that case.
            Dim dsDelphy As DsDelphy = ObtenerValoresLlenados()
            Dim maximoPosible As Decimal

            LlenarResultadosFinales(dsDelphy)
            Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

            ' Each category meets N-1 others and can win at most every participant's vote in each
            ' meeting. Example: 4 categories and 5 participants give 15, so a score of 9 becomes
            ' 60%.
            maximoPosible = (dsDelphy.TblEstudioCategoria.Count - 1) * numeroParticipantes
            Dim porcentaje As Decimal

            For Each registro As DsDelphy.TblEstudioCategoriaRow In dsDelphy.TblEstudioCategoria.Rows
                ' This guards against dividing by zero when there is a single category or no
                ' participant count.
                If maximoPosible = 0 Then
                    porcentaje = 0
                Else
                    porcentaje = (registro.puntajeObtenido / maximoPosible) * 100
                End If
                registro.porcentajeObtenido = porcentaje
            Next

            servicio.GuardarDelphy(dsDelphy)
            dsCategoriasEstudio = servicio.ConsultarRangoImpactoDeCategoriasPorEstudio(idEstudio)
            gvRiesgos.DataSource = dsCategoriasEstudio
            gvRiesgos.DataBind()

            ucErroresLN.Visible = False
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnEvaluar.Visible = False

        Catch exLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every pairwise cell in grid order into a new DsDelphy, with one TblDelphy row per
    ''' cell. indexFila follows the row that was just added. All errors are collected first and then
    ''' thrown together.
    ''' </summary>
    Private Function ObtenerValoresLlenados() As DsDelphy
        Dim dsDelphy As New DsDelphy
        Dim indexFila As Integer = 0
        Dim column, horizontal, vertical As Integer
        Dim exLN As New ExceptionLogicaNegocio

        For Each filaG As GridViewRow In gvDelphy.Rows
            column = 0

            For Each celda As TableCell In filaG.Cells

                If column > 0 And column < filaG.RowIndex + 1 And filaG.RowIndex < numeroFilas - 2 Then
                    Dim tabla As HtmlTable = CType(celda.Controls(0), HtmlTable)
                    Dim valorVertical As TextBox = CType(tabla.Rows(0).Cells(1).Controls(0), TextBox)
                    Dim valorHorizontal As TextBox = CType(tabla.Rows(1).Cells(0).Controls(0), TextBox)

                    Dim row As Integer = filaG.RowIndex
                    Dim col As Integer = column - 1

                    horizontal = ObtenerId(col)
                    vertical = ObtenerId(row)

                    dsDelphy.TblDelphy.AddTblDelphyRow(dsDelphy.TblDelphy.NewTblDelphyRow)
                    dsDelphy.TblDelphy(indexFila).idEstudioCategoria = horizontal
                    dsDelphy.TblDelphy(indexFila).estIdEstudioCategoria = vertical
                    dsDelphy.TblDelphy(indexFila).idEstudio = idEstudio

                    ' An empty vertical box stores 0 for both counts, even if the horizontal box
                    ' has a value. The sum check below then reports the cell.
                    If valorVertical.Text = "" Then
                        dsDelphy.TblDelphy(indexFila).valorVertical = 0
                        dsDelphy.TblDelphy(indexFila).valorHorizontal = 0
                    Else

                        ' TryParse writes straight into the row fields. When both succeed, the
                        ' text is assigned again.
                        If Decimal.TryParse(valorVertical.Text, _
                        dsDelphy.TblDelphy(indexFila).valorVertical) And _
                        Decimal.TryParse(valorHorizontal.Text, _
                        dsDelphy.TblDelphy(indexFila).valorHorizontal) Then

                            dsDelphy.TblDelphy(indexFila).valorVertical = valorVertical.Text
                            dsDelphy.TblDelphy(indexFila).valorHorizontal = valorHorizontal.Text

                        Else
                            Dim errLogicaNegocio As ErrorLogicaNegocio
                            errLogicaNegocio = New ErrorLogicaNegocio
                            ' Errors give the column and row as 1-based numbers, matching the
                            ' labels shown on the grid.
                            errLogicaNegocio.Descripcion = String.Format(GetLocalResourceObject("errNumVotosFormato"), (col + 1), (row + 1))
                            exLN.agregarError(errLogicaNegocio)
                        End If
                    End If


                    ' The pair's two counts must add up to the participant count. A blank or
                    ' unparsable cell is reported here as well, so one cell can produce two
                    ' errors.
                    If dsDelphy.TblDelphy(indexFila).valorVertical + dsDelphy.TblDelphy(indexFila).valorHorizontal <> txtNumeroParticipantes.Text Then
                        Dim errLogicaNegocio As ErrorLogicaNegocio
                        errLogicaNegocio = New ErrorLogicaNegocio
                        errLogicaNegocio.Descripcion = String.Format(GetLocalResourceObject("errNumVotos"), (col + 1), (row + 1))
                        exLN.agregarError(errLogicaNegocio)
                    End If

                    indexFila = indexFila + 1
                End If

                column = column + 1
            Next
        Next

        If exLN.getListaErrores.Count > 0 Then
            Throw exLN
        End If

        Return dsDelphy
    End Function

    ''' <summary>
    ''' Returns the category id for grid position index by reading the hidden label in that row of
    ''' gvRiesgos. The id is converted from the label's text to an integer.
    ''' </summary>
    Private Function ObtenerId(ByVal index As Integer) As Integer
        Dim lblIdEstudioCategoria As Label = CType(gvRiesgos.Rows(index).Cells(0).FindControl("lblIdEstudioCategoria"), Label)

        Return lblIdEstudioCategoria.Text
    End Function

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes back to the method selection page and carries the company and study ids restored in
        ' Page_Load.
        Response.Redirect("SeleccionarMetPriorizacionCRiesgos.aspx" & _
                          "?IdEmpresa=" & idEmpresa & _
                          "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim tipoReporte As String
        tipoReporte = drpReportes.SelectedValue

        ' Choice "1" opens the ranges report and "2" opens the results report. Any other value
        ' leaves the page unchanged.
        If tipoReporte = "1" Then
            Response.Redirect("../Reportes/Etapa2/ReporteRangosEvaluacionDelphy.aspx" & _
                              "?IdEmpresa=" & idEmpresa & _
                              "&IdEstudio=" & idEstudio)
        Else : If tipoReporte = "2" Then
                Response.Redirect("../Reportes/Etapa2/ReporteResultadosEvaluacionDelphy.aspx" & _
                                  "?IdEmpresa=" & idEmpresa & _
                                  "&IdEstudio=" & idEstudio)
            End If
        End If
    End Sub

#End Region

End Class
