Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Lets the user mark which risk categories of a study are critical and save that choice. On first
''' load it reads the company and study ids from the request and shows the study and company names.
''' It then runs one of three category queries, chosen by whether the study's Delphi evaluation flag
''' is false, true or null, and binds the result to the grid. If no returned category is already
''' selected, rows ranked 1 to 3 are checked and saved at once. The ids are kept in labels, so that
''' later postbacks from the save, back and report buttons can rebuild the private fields, which
''' start at zero on every request.
''' </summary>
Public Class SeleccionRiesgosCriticos
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioCat As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRiesgosCriticos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaCategoriaCricica As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Set in Page_Load on every request, first from the query string and then from lblIdEmpresa
    ''' and lblIdEstudio, so the button handlers see the values stored on first load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idCategoriaRiesgo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so it only shows errors raised in this request;
        ' btnGuardar_Click relies on this to tell whether saving failed.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The request value must be numeric, since it is implicitly converted to Integer.
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Runs after idEmpresa is set, because the Churman query in
                ' LlenarcategoriasRiesgoEstudio reads that field.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            ' Stores the raw request text, or an empty string when the parameter is absent, for
            ' reuse on postback.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' On postbacks this is the only source of the ids; an empty label leaves the field at
        ' zero.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

    End Sub

    ''' <summary>
    ''' Reads row 0 of the loaded study, so CargarEstudio must return at least one row or the index
    ''' throws.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio
        dsEstudio = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        Dim metodoUsadoEnPriorizacion As Integer


        ' Maps the flag to a query code: False gives 0, True gives 1, and a null flag gives 2.
        If Not dsEstudio.TblEstudio(0).IsevaluacionDelphyNull Then
            If Not dsEstudio.TblEstudio(0).evaluacionDelphy Then
                metodoUsadoEnPriorizacion = 0
            Else
                metodoUsadoEnPriorizacion = 1
            End If
        Else
            metodoUsadoEnPriorizacion = 2
        End If

        LlenarcategoriasRiesgoEstudio(idEstudio, metodoUsadoEnPriorizacion)

    End Sub

    Private Sub LlenarcategoriasRiesgoEstudio(ByVal idEstudio As Integer, ByVal metodoUsadoEnPriorizacion As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaDos
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim categoriasEstudio As DsEstudioCategoria
        categoriasEstudio = Nothing

        ' Code 0 also passes idEmpresa; codes 1 and 2 need only the study id.
        If metodoUsadoEnPriorizacion = 0 Then
            categoriasEstudio = servicio.ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman(idEstudio, idEmpresa)
        ElseIf metodoUsadoEnPriorizacion = 1 Then
            categoriasEstudio = servicio.ConsultarCategoriasDeRiesgoSegunPriorizacion(idEstudio)
        ElseIf metodoUsadoEnPriorizacion = 2 Then
            categoriasEstudio = servicio.ConsultarCategoriasDeRiesgoSinRealizarPriorizacion(idEstudio)
        End If
        gvListaCategoriaCricica.DataSource = categoriasEstudio
        gvListaCategoriaCricica.DataBind()
        gvListaCategoriaCricica.Visible = True

        Dim seleccionCriticas As Boolean
        seleccionCriticas = False

        ' Stops at the first row whose seleccionCategoria is true; one selected row is enough to
        ' skip the automatic choice.
        For Each fila As DataRow In CType(categoriasEstudio.TblEstudioCategoria, DataTable).Rows
            If CBool(fila("seleccionCategoria")) Then
                seleccionCriticas = True
                Exit For
            End If
        Next

        ' Automatic selection and saving happen only when nothing was chosen before, so an
        ' existing choice is left alone on load.
        If Not seleccionCriticas Then
            VerificarPriorizacion()
        End If

    End Sub

    ''' <summary>
    ''' Finds the checkbox and labels inside cell 4 of each data row and compares the position text
    ''' as a string. For example, a row at position "2" is checked and its label set to "True",
    ''' while a row at position "10" is not. Saving happens only if at least one row matched.
    ''' </summary>
    Private Sub VerificarPriorizacion()
        Dim guardar As Boolean = False
        For Each fila As GridViewRow In gvListaCategoriaCricica.Rows
            If (fila.RowType = DataControlRowType.DataRow) Then
                Dim cb As CheckBox
                Dim lblPosicionCategoria As Label
                Dim lblSeleccionCategoria As Label

                cb = CType(fila.Cells(4).FindControl("chkCategoriaCritica"), CheckBox)
                lblSeleccionCategoria = CType(fila.Cells(4).FindControl("lblSeleccionCategoria"), Label)
                lblPosicionCategoria = CType(fila.Cells(4).FindControl("lblPosicionCategoria"), Label)

                If (lblPosicionCategoria.Text = "1" Or lblPosicionCategoria.Text = "2" Or lblPosicionCategoria.Text = "3") Then

                    lblSeleccionCategoria.Text = "True"
                    cb.Checked = True

                    btnGuardar.Visible = True
                    btnVolver.Visible = True
                    guardar = True
                End If

            End If
        Next
        If guardar Then
            GuardarCategoriasCriticas()
        End If

    End Sub

    ''' <summary>
    ''' The success message is shown only if GuardarCategoriasCriticas left the error control
    ''' hidden.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        GuardarCategoriasCriticas()
        If ucErroresLN.Visible Then Exit Sub
        lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
        lblExito.Visible = True
        btnGuardar.Visible = False
        btnVolver.Visible = True

    End Sub

    ''' <summary>
    ''' Builds a new dataset with one row per grid data row. contador is the index of the row just
    ''' added, so TblEstudioCategoria(contador) addresses that row.
    ''' </summary>
    Protected Sub GuardarCategoriasCriticas()
        Dim dsCategoriasCriticas As DsEstudioCategoria
        dsCategoriasCriticas = New DsEstudioCategoria
        Dim contador As Integer = 0
        Dim chk As CheckBox
        Dim lblIdEstudioCategoria As Label

        'Recorrer gridView
        For Each fila As GridViewRow In gvListaCategoriaCricica.Rows
            If (fila.RowType = DataControlRowType.DataRow) Then

                chk = CType(fila.FindControl("chkCategoriaCritica"), CheckBox)
                lblIdEstudioCategoria = CType(fila.FindControl("lblIdEstudioCategoria"), Label)

                dsCategoriasCriticas.TblEstudioCategoria.AddTblEstudioCategoriaRow( _
                        dsCategoriasCriticas.TblEstudioCategoria.NewTblEstudioCategoriaRow())
                ' The label text "0" maps to id 0; any other text must be numeric for CInt.
                If lblIdEstudioCategoria.Text <> "0" Then
                    dsCategoriasCriticas.TblEstudioCategoria(contador).idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
                Else
                    dsCategoriasCriticas.TblEstudioCategoria(contador).idEstudioCategoria = 0
                End If

                ' Both columns take the checkbox state, so a cleared box is saved as not selected
                ' too.
                dsCategoriasCriticas.TblEstudioCategoria(contador).seleccionCategoria = chk.Checked
                dsCategoriasCriticas.TblEstudioCategoria(contador).seleccionado = chk.Checked
                ' idEstudio comes from the field that Page_Load restored from lblIdEstudio.
                dsCategoriasCriticas.TblEstudioCategoria(contador).idEstudio = idEstudio

                contador = contador + 1
            End If
        Next

        Dim servicio As ISistemaGestionRiesgosEtapaDos
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Try
            servicio.GuardarRiesgosCriticos(dsCategoriasCriticas)
        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            ' The save button is shown again so the user can retry after correcting the errors.
            btnGuardar.Visible = True

        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Passes the ids restored from the labels; they are 0 when the labels were empty.
        Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click

        Response.Redirect("../Reportes/Etapa2/ReporteRiesgosCriticosAplicablesAlEGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

End Class
