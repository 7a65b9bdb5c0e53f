Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class SeleccionarMotivoEstadoAccion
    Inherits BasePage




#Region " PÁGINA "
    ''' <summary>
    ''' Action, study and action-state ids for the current request; they start at zero on each
    ''' request and are filled in by InicializarVariables before any button or grid handler runs.
    ''' </summary>
    Private idAccionTratamiento As Integer
    Private idEstudio As Integer
    Private idEstadoAccion As Integer

    ''' <summary>Ejecuta la rutina de inicialización de la página</summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' Inicializa las variables
    ''' </summary>
    Private Sub InicializarVariables()


        ' The error control is hidden on every load so that errors shown by an earlier postback do
        ' not linger; the handlers make it visible again only when they catch a business-logic
        ' exception.
        ucErroresLN.Visible = False
        'Consulta si ya existen los motivos de accion de tratamiento
        If IsPostBack = False Then

            If IsNothing(Request("IdEstudio")) <> True Then
                idEstudio = CType(Me.Request("IdEstudio"), Integer)
                ' The company and study names are loaded only when IdEstudio is present, and only
                ' on the first request.
                ObtenerDatosDeEstudioYEmpresaPorIdEstudio(idEstudio)
            End If


            If IsNothing(Request("IdAccionTratamiento")) <> True Then


                idAccionTratamiento = CType(Me.Request("IdAccionTratamiento"), Integer)

                'Consulta los datos de la accion tratamiento y sus motivos
                CargarAccionTratamiento(idAccionTratamiento)

            End If

            If IsNothing(Request("IdEstadoAccion")) <> True Then
                idEstadoAccion = CType(Me.Request("IdEstadoAccion"), Integer)
            End If

            ' The ids are copied into labels so that they come back with later postbacks, when the
            ' query string is no longer read here. For example, IdEstudio=12 puts "12" in
            ' lblIdEstudio.
            lblIdEstudio.Text = CType(idEstudio, String)
            lblIdAccionTratamiento.Text = CType(idAccionTratamiento, String)
            lblIdEstadoAccion.Text = CType(idEstadoAccion, String)

            End If

            ' This runs on every request, postbacks included, and rebuilds the fields from the
            ' labels. The redirects in btnAgregar_Click, btnVolver_Click and
            ' gvListaMotivos_RowCommand depend on these restored values.
            If lblIdEstudio.Text <> "" Then
                idEstudio = CInt(lblIdEstudio.Text)
            End If

            If lblIdAccionTratamiento.Text <> "" Then
                idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
            End If

            If lblIdEstadoAccion.Text <> "" Then
                idEstadoAccion = CInt(lblIdEstadoAccion.Text)
            End If

    End Sub

    ''' <summary>
    ''' Loads the action, binds its motives to the grid, and builds the heading text from the first
    ''' row of the action data.
    ''' </summary>
    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)

        Dim accionTratamiento As DsAccionTratamiento
        Dim planAmenaza As Integer

        Dim etapaCuatroServicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        accionTratamiento = etapaCuatroServicio.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)

        CargarMotivosEstadoAccion(idAccionTratamiento)

        ' The action's plan id is used to look up the plan type, which decides the heading
        ' resource and which route labels are shown.
        planAmenaza = accionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza

        Dim tipoPlan As Integer
        tipoPlan = ObtenerTipoPlan(planAmenaza)

        ' A plan type of 4 uses the "lblAccionTratamiento" resource and any other type uses
        ' "lblAccionMejoramiento". For example, action 25 with description "X" becomes "<resource
        ' text> 25: X".
        If tipoPlan = 4 Then
            lblAccionTratamiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAccionTratamiento")) + " " + CStr(idAccionTratamiento) + ": " + accionTratamiento.TblAccionTratamiento(0).descripcionAccion
        Else
            lblAccionTratamiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) + " " + CStr(idAccionTratamiento) + ": " + accionTratamiento.TblAccionTratamiento(0).descripcionAccion

        End If

    End Sub

    ''' <summary>
    ''' Returns the tipoPlan of the plan's first row. It also shows either the "Cuatro" or the
    ''' "Siete" route and step labels, so calling it has a visible side effect.
    ''' </summary>
    Private Function ObtenerTipoPlan(ByVal idPlanMejoramientoAmenaza As Integer) As Integer

        'Consulta de datos del tipo de plan asociado a la accion tratamiento
        Dim dsPlan As DsPlanMejoramientoAmenaza
        Dim tipoPlan As Integer
        Dim etapaCuatroServicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        dsPlan = etapaCuatroServicio.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)

        tipoPlan = dsPlan.TblPlanMejoramientoAmenaza(0).tipoPlan
        'Muestra la ruta y el paso de acuerdo al tipo de plan asociado a la accion
        If tipoPlan = 4 Then
            lblRutaCuatro.Visible = True
            lblPasoCuatro.Visible = True
        Else
            lblRutaSiete.Visible = True
            lblPasoSiete.Visible = True
        End If

        Return tipoPlan

    End Function

    ''' <summary>
    ''' Binds the action's motives to gvListaMotivos, or shows the localized "does not exist"
    ''' message when the first table has no rows.
    ''' </summary>
    Private Sub CargarMotivosEstadoAccion(ByVal idAccionTratamiento As Integer)

        Dim motivosEstadoAccion As DsMotivoEstadoRecomendacion
        Dim etapaCuatroServicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        motivosEstadoAccion = etapaCuatroServicio.ConsultarMotivosPorIdAccionTratamiento(idAccionTratamiento)

        If motivosEstadoAccion.Tables(0).Rows.Count <= 0 Then
            gvListaMotivos.Visible = False
            lblNoMotivos.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoMotivos.Visible = True
        Else
            gvListaMotivos.DataSource = motivosEstadoAccion
            ' DataBind raises gvListaMotivos_RowDataBound once for each row, and that is where the
            ' checkboxes are preset.
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
            lblNoMotivos.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Header and footer rows are skipped. A data row's checkbox is checked only when its hidden
    ''' lblSeleccionado text equals Boolean.TrueString ("True").
    ''' </summary>
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound

        'Marca los motivos que ya estan seleccionados
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkMotivo As CheckBox
            chkMotivo = e.Row.FindControl("chkMotivo")


            Dim lblSeleccionado As Label
            lblSeleccionado = e.Row.FindControl("lblSeleccionado")


            ' This code only ever checks a box and never clears one, so rows that are not selected
            ' keep the checkbox's unchecked state.
            If lblSeleccionado.Text = Boolean.TrueString Then

                chkMotivo.Checked = True

            End If

        End If

    End Sub

    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand

        Try

            ' CommandArgument holds the motive id. EDITAR passes that id to the edit page along
            ' with the study and state ids.
            If e.CommandName = "EDITAR" Then
                Dim idMotivoEstadoRecomendacion As Integer
                idMotivoEstadoRecomendacion = CType(e.CommandArgument, Integer)
                Response.Redirect("EditarMotivoEstadoAccionTratamiento.aspx?idMotivoEstadoRecomendacion=" + CType(idMotivoEstadoRecomendacion, String) + "&IdEstudio=" + CType(idEstudio, String) + "&IdEstadoAccion=" + CType(idEstadoAccion, String))
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idMotivoEstadoRecomendacion As Integer
                idMotivoEstadoRecomendacion = CType(e.CommandArgument, Integer)
                Dim etapaCuatroServicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
                ' After the delete, the page redirects to itself with the same ids, so the
                ' first-request path reloads the list from the service.
                etapaCuatroServicio.EliminarMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
                Response.Redirect("SeleccionarMotivoEstadoAccion.aspx?IdAccionTratamiento=" + CStr(idAccionTratamiento) + "&IdEstudio=" + CStr(idEstudio) + "&IdEstadoAccion=" + CType(idEstadoAccion, String))

            End If

        Catch ex As ExceptionLogicaNegocio


            ' Only ExceptionLogicaNegocio is caught here, and its errors are shown in ucErroresLN.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        ' Opens the edit page with the action id and no motive id, unlike the EDITAR command.
        Response.Redirect("EditarMotivoEstadoAccionTratamiento.aspx?IdAccionTratamiento=" + CStr(idAccionTratamiento) + "&IdEstudio=" + CStr(idEstudio) + "&IdEstadoAccion=" + CType(idEstadoAccion, String))

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Dim etapaCuatroServicio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim motivosSeleccionados As New DsMotivoEstadoRecomendacion

        Try
            ' GuardarSeleccion validates the selection before anything is saved. If no motive is
            ' checked it throws, and neither the motives nor the action state are stored.
            motivosSeleccionados = GuardarSeleccion()
            etapaCuatroServicio.GuardarSeleccionMotivos(motivosSeleccionados)
            ' The action state is saved only after the motive selection has been saved without an
            ' exception.
            etapaCuatroServicio.GuardarEstadoAccionTratamiento(idAccionTratamiento, idEstadoAccion)
            Response.Redirect("SeleccionarEstadoAccionTratamiento.aspx?IdAccionTratamiento=" + CStr(idAccionTratamiento) + "&IdEstudio=" + CStr(idEstudio))
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one TbMotivoEstadoRecomendacion row for every data row in the grid, checked or not,
    ''' with seleccionado set from its checkbox, so that the service receives the full selection
    ''' state.
    ''' </summary>
    Private Function GuardarSeleccion() As DsMotivoEstadoRecomendacion

        Dim guardarMotivos As New DsMotivoEstadoRecomendacion
        Dim exceptionLN As New ExceptionLogicaNegocio
        Dim errorLN As ErrorLogicaNegocio
        Dim chkMotivo As CheckBox
        Dim numeroMotivosGuardar As Integer = 0
        Dim numeroMotivosSeleccionados As Integer = 0


        ' Esta siguiente parte del código agrega datos a la tabla TbMotivoEstadoRecomendacion segun la seleccion de motivos
        For Each dgItem As GridViewRow In gvListaMotivos.Rows

            If dgItem.RowType = DataControlRowType.DataRow Then


                chkMotivo = dgItem.FindControl("chkMotivo")

                'Se asigna idMotivoEstadoRecomendacion del dataset tomándo el valor del datagrid
                guardarMotivos.TbMotivoEstadoRecomendacion.AddTbMotivoEstadoRecomendacionRow(guardarMotivos.TbMotivoEstadoRecomendacion.NewTbMotivoEstadoRecomendacionRow())
                ' numeroMotivosGuardar indexes the row that was just added, which holds because
                ' the new dataset's table starts empty. The motive id comes from the text of the
                ' grid's second cell.
                guardarMotivos.TbMotivoEstadoRecomendacion(numeroMotivosGuardar).idMotivoEstadoRecomendacion = CType(dgItem.Cells(1).Text, Integer)
                guardarMotivos.TbMotivoEstadoRecomendacion(numeroMotivosGuardar).idAccionTratamiento = idAccionTratamiento
                guardarMotivos.TbMotivoEstadoRecomendacion(numeroMotivosGuardar).seleccionado = chkMotivo.Checked

                numeroMotivosGuardar = numeroMotivosGuardar + 1

                ' For example, with three rows of which two are checked, three rows are added and
                ' numeroMotivosSeleccionados ends at 2.
                If chkMotivo.Checked = True Then
                    numeroMotivosSeleccionados = numeroMotivosSeleccionados + 1
                End If

            End If

        Next

        'Si no se ha seleccionado ningun motivo, error. Pues al menos debe haber uno seleccionado
        If numeroMotivosSeleccionados = 0 Then

            errorLN = New ErrorLogicaNegocio
            errorLN.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            exceptionLN.agregarError(errorLN)
            Throw exceptionLN

        End If

        Return guardarMotivos

    End Function

#End Region

#Region "Obtener Nombre Estudio y Empresa"
    ''' <summary> Consulta el nombre de la empresa asociada al estudio</summary>
    ''' <param name="idEstudio">Identificador del estudio </param>
    Private Sub ObtenerDatosDeEstudioYEmpresaPorIdEstudio(ByVal idEstudio As Integer)

        ' The company and study names are taken from the first row that CargarEstudio returns.
        Dim etapaUnoServicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = etapaUnoServicio.CargarEstudio(idEstudio)

        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio


    End Sub
#End Region

End Class
