Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class PlaneacionAuditoriaSGR
    Inherits BasePage

    ''' <summary>
    ''' These fields are rebuilt on each request. Page_Load fills them from the query string on
    ''' first load and from the hidden labels on postbacks, so every handler below can read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim opcion As Integer
    ''' <summary>
    ''' Set by GuardarPlaneacionAuditoria. While True, the three selection savers build and check
    ''' their data sets but return before calling the service.
    ''' </summary>
    Private soloValidar As Boolean


    ' ******************************************************************************************************** '
    ' ************************************************ METODOS *********************************************** '
    ' ******************************************************************************************************** '

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On first load the query string is read and copied into labels. Label text survives
        ' postbacks in view state, so the query string is only needed once. Order matters:
        ' idEmpresa and opcion must be assigned before CargarPlaneacionAuditoria runs, because it
        ' reads both fields rather than taking them as arguments.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                ' Only the first company row is read, and its name is shown on the page.
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            If Not IsNothing(Request("Opcion")) Then
                opcion = CInt(Request("Opcion"))
                lblOpcion.Text = CStr(opcion)
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                ' The grids are bound only here, on first load. On postback their rows come back
                ' from view state with the user's check marks, which the save methods read.
                CargarPlaneacionAuditoria(idPlanAuditoria)
            End If
            Permisos()
        End If
        ' This runs on every request, including the first, so the fields hold the same values on
        ' postbacks as on first load. An empty label leaves its field at 0.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If (lblIdPlanAuditoria.Text <> "") Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        If (lblOpcion.Text <> "") Then
            opcion = CInt(lblOpcion.Text)
        End If
    End Sub

    Private Sub Permisos()
        ' The profile in the session data decides whether saving is allowed.
        Dim datosDeSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' Profiles 1 and 11 enable saving and 6 and 12 disable it. Any other profile leaves the
        ' button in the state set by the markup.
        Select Case datosDeSesion.IdPerfil
            Case 1, 11
                btnGuardar.Enabled = True
            Case 6, 12
                btnGuardar.Enabled = False
        End Select

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configurarEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaLocal As DsEmpresa = configurarEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresaLocal.tblEmpresa.Item(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Fills the five page sections from the business service. idEmpresa and opcion come from the
    ''' page fields, so Page_Load must set them before this call.
    ''' </summary>
    Protected Sub CargarPlaneacionAuditoria(ByVal idPlanAuditoria As Integer)
        cargarObjetivosAuditoria(idEmpresa, idPlanAuditoria)
        cargarDatosGeneralesPlanAuditoria(idPlanAuditoria)
        cargarActividadesIncluidasEnAuditoria(idPlanAuditoria, opcion)
        cargarAuditores(idEmpresa, idPlanAuditoria)
        cargarCronograma(idPlanAuditoria)
    End Sub


    ' ******************************************************************************************************** '
    ' ******************************************* OBJETIVO DE AUDITORIA ************************************** '
    ' ******************************************************************************************************** '

    Protected Sub cargarObjetivosAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)
        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' The data set holds the company's objectives with a plan link id on each row, which the
        ' row binder uses to decide whether to pre-check the box.
        Dim objetivosPlan As DsObjetivoAuditoria = planeacionAuditoria.ConsultarObjetivosAudPorEmpresaAndPertenecenAPlan(idEmpresa, idPlanAuditoria)
        gvObjetivos.DataSource = objetivosPlan
        gvObjetivos.DataBind()
    End Sub

    Protected Sub gvObjetivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvObjetivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkObjetivo As CheckBox = CType(e.Row.FindControl("chkObjetivo"), CheckBox)
            Dim lblIdPlanObjetivoAuditoria As Label = CType(e.Row.FindControl("lblIdPlanObjetivoAuditoria"), Label)
            ' A link id other than "0" means the objective already belongs to this plan. For
            ' example, id 15 checks the box, while 0 leaves it clear.
            If lblIdPlanObjetivoAuditoria.Text <> "0" Then
                chkObjetivo.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnMantObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantObjetivos.Click
        ' Passes company, plan and option along so the objectives list page keeps the same
        ' context.
        Response.Redirect("ListarObjetivosAuditoria.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&Opcion=" + CStr(opcion))
    End Sub


    ' ******************************************************************************************************** '
    ' ***************************************** CONSULTA PLAN AUDITORIA ************************************** '
    ' ******************************************************************************************************** '

    Protected Sub cargarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer)
        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim planAuditoria As DsPlanAuditoria = planeacionAuditoria.ConsultarDatosGeneralesPlanAuditoria(idPlanAuditoria)
        'alcance
        If Not planAuditoria.TblPlanAuditoria(0).IsalcanceNull() Then
            txtAlcance.Text = planAuditoria.TblPlanAuditoria(0).alcance
        Else
            ' A null scope is shown as a single space rather than empty text.
            txtAlcance.Text = " "
        End If
        'total de horas
        If Not planAuditoria.TblPlanAuditoria(0).IstotalHorasNull() Then
            ' The label reads as the localized caption, a colon and the hours, and a null total
            ' shows as 0. guardarCronograma rewrites this text after a save with the newly summed
            ' hours.
            lblTotalHoras.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTotalHoras")) & ": " & planAuditoria.TblPlanAuditoria(0).totalHoras
        Else
            lblTotalHoras.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTotalHoras")) & ": " & 0
        End If
        lblTotalHoras.Visible = True
    End Sub

    Protected Sub cargarActividadesIncluidasEnAuditoria(ByVal idPlanAuditoria As Integer, ByVal opcion As Integer)
        'Cargar las actividades de la auditoria que estan incluidas en el plan
        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' The service is queried by the opcion value alone; the idPlanAuditoria argument is not
        ' used in this call.
        Dim actividadesAuditoria As DsActividadAuditoria = planeacionAuditoria.ConsultarActividadesSeleccionadasParaAuditoria(opcion)
        gvActividades.DataSource = actividadesAuditoria
        gvActividades.DataBind()
    End Sub

    Protected Sub gvActividades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvActividades.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkActividad As CheckBox = CType(e.Row.FindControl("chkActividad"), CheckBox)
            Dim lblSeleccion As Label = CType(e.Row.FindControl("lblSeleccion"), Label)
            ' lblSeleccion holds the bound selection flag as text, and only the exact text "True"
            ' pre-checks the box.
            If lblSeleccion.Text = "True" Then
                chkActividad.Checked = True
            End If
        End If
    End Sub


    Protected Sub cargarAuditores(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)
        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' Each row carries a plan link id, compared with "0" in the row binder, and the user id
        ' that guardarSeleccionAuditores saves.
        Dim auditoresPlanAuditoria As DsAuditorPlanAuditoria = planeacionAuditoria.ConsultarAuditoresParaAuditoriaPorEmpresa(idEmpresa, idPlanAuditoria)
        gvAuditores.DataSource = auditoresPlanAuditoria
        gvAuditores.DataBind()
    End Sub

    Protected Sub gvAuditores_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAuditores.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkAuditor As CheckBox = CType(e.Row.FindControl("chkAuditor"), CheckBox)
            Dim lblIdAuditorPlan As Label = CType(e.Row.FindControl("lblIdAuditorPlan"), Label)
            ' Same rule as for objectives: a non-zero link id means the auditor is already
            ' assigned, so the box starts checked.
            If lblIdAuditorPlan.Text <> "0" Then
                chkAuditor.Checked = True
            End If
        End If
    End Sub


    Protected Sub cargarCronograma(ByVal idPlanAuditoria As Integer)
        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' Each schedule row carries an activity id label and an hours text box, both read back by
        ' guardarCronograma.
        Dim dtCronograma As DsCronogramaAuditoria = planeacionAuditoria.ConsultarCronogramaAuditoria(idPlanAuditoria)
        gvCronograma.DataSource = dtCronograma
        gvCronograma.DataBind()
    End Sub

    ' ******************************************************************************************************** '
    ' ****************************************** ALCANCE DE LA AUDITORIA ************************************* '
    ' ******************************************************************************************************** '

    Protected Sub cvAlcance_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvAlcance.ServerValidate
        ' Compares the entered scope length with the text box's MaxLength and builds the message
        ' around that limit. For example, with MaxLength 500 the message names 500.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtAlcance.MaxLength)
        cvAlcance.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtAlcance.MaxLength)
    End Sub


    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        ' Page.IsValid includes cvAlcance, so an over-long scope stops the whole save.
        If (Page.IsValid) Then
            GuardarPlaneacionAuditoria()
        End If
    End Sub

    Protected Sub GuardarPlaneacionAuditoria()
        Try
            ' The first pass runs the three selection builders only to check that each grid yields
            ' at least one row, and any empty grid throws before anything is stored. The second
            ' pass rebuilds the same data and saves it. Without the first pass, objectives could
            ' be saved before activities failed, leaving a partly stored plan.
            soloValidar = True
            guardarSeleccionObjetivos()
            guardarSeleccionActividades()
            guardarSeleccionAuditores()
            soloValidar = False
            guardarSeleccionObjetivos()
            guardarSeleccionActividades()
            guardarSeleccionAuditores()
            ' The schedule is not part of the validation pass. It has no emptiness check and is
            ' saved after the three selections.
            guardarCronograma()

            Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
            Dim alcance As String
            alcance = txtAlcance.Text
            ' The scope is saved last, after the selections and schedule, so it is not reached if
            ' any of them throws.
            planeacionAuditoria.GuardarAlcanceAuditoria(idPlanAuditoria, alcance)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            ucErroresLN.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
        End Try
    End Sub

    ' *************************************************************************************************** '
    ' ********************************** PERSISTIR SELECCIONES OBJETIVOS ******************************** '
    ' *************************************************************************************************** '

    Protected Sub guardarSeleccionObjetivos()
        Dim chkObjetivo As CheckBox
        Dim dsObjetivosGuardar As New DsPlanAuditoriaObjetivo
        Dim cantidadSeleccionados As Integer = 0
        Dim lblIdPlanObjetivoAuditoria As Label
        For Each GVR As GridViewRow In gvObjetivos.Rows
            If GVR.RowType = DataControlRowType.DataRow Then
                chkObjetivo = CType(GVR.FindControl("chkObjetivo"), CheckBox)
                lblIdPlanObjetivoAuditoria = CType(GVR.FindControl("lblIdPlanObjetivoAuditoria"), Label)
                ' A row is sent if it is checked now or was linked before. seleccion carries the
                ' current check, so a linked objective the user unchecked goes out with False. An
                ' unlinked, unchecked row is not sent at all.
                If chkObjetivo.Checked Or lblIdPlanObjetivoAuditoria.Text <> "0" Then
                    dsObjetivosGuardar.TblPlanAuditoriaObjetivo.AddTblPlanAuditoriaObjetivoRow(dsObjetivosGuardar.TblPlanAuditoriaObjetivo.NewTblPlanAuditoriaObjetivoRow)
                    ' cantidadSeleccionados always equals the index of the row just added, because
                    ' rows are only appended here.
                    dsObjetivosGuardar.TblPlanAuditoriaObjetivo.Item(cantidadSeleccionados).idPlanAuditoria = idPlanAuditoria
                    ' The objective id is taken from the text of the grid's second cell.
                    dsObjetivosGuardar.TblPlanAuditoriaObjetivo.Item(cantidadSeleccionados).idObjetivoAuditoria = CInt(GVR.Cells(1).Text)
                    dsObjetivosGuardar.TblPlanAuditoriaObjetivo.Item(cantidadSeleccionados).seleccion = chkObjetivo.Checked
                    cantidadSeleccionados = cantidadSeleccionados + 1
                End If
            End If
        Next

        ' Zero rows means nothing is checked and nothing was linked before. The localized message
        ' goes to ucErroresLN, and the exception propagates to GuardarPlaneacionAuditoria. A plan
        ' whose existing links are all unchecked still passes, because those rows are sent with
        ' False.
        If dsObjetivosGuardar.TblPlanAuditoriaObjetivo.Count = 0 Then
            'En caso de que no exista ninguna seleccion, arroja un error
            Dim objError As New ErrorLogicaNegocio
            Dim objExcepcion As New ExceptionLogicaNegocio
            objError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionObjetivoAudObligatorio"))
            objExcepcion.agregarError(objError)
            ucErroresLN.llenarErrores(objExcepcion)
            Throw objExcepcion
        End If
        ' In the validation pass the method stops here, after the check and before any service
        ' call.
        If soloValidar Then Exit Sub

        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        planeacionAuditoria.GuardarObjetivosSeleccionadosParaAuditoria(dsObjetivosGuardar)
    End Sub

    ' *************************************************************************************************** '
    ' ********************************** PERSISTIR SELECCIONES ACTIVIDADES ****************************** '
    ' *************************************************************************************************** '

    Protected Sub guardarSeleccionActividades()
        Dim chkActividad As CheckBox
        Dim dsActividadesGuardar As New DsActividadAuditoria
        Dim excepcionErroresActividades = New ExceptionLogicaNegocio
        Dim cantidadSeleccionados As Integer = 0
        Dim lblIdActividadAuditoria As Label
        Dim lblSeleccion As Label
        For Each gvr As GridViewRow In gvActividades.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                chkActividad = CType(gvr.FindControl("chkActividad"), CheckBox)
                lblIdActividadAuditoria = CType(gvr.FindControl("lblIdActividadAuditoria"), Label)
                lblSeleccion = CType(gvr.FindControl("lblSeleccion"), Label)

                ' A lblSeleccion of "True" marks an activity already in the plan. As with
                ' objectives, it is sent with the current check state so that a deselection can be
                ' recorded.
                If chkActividad.Checked Or lblSeleccion.Text = "True" Then
                    dsActividadesGuardar.TblActividadAuditoria.AddTblActividadAuditoriaRow(dsActividadesGuardar.TblActividadAuditoria.NewTblActividadAuditoriaRow)
                    ' Only the activity id and selection are set on these rows; no plan id is
                    ' assigned here, unlike the objective and auditor rows.
                    dsActividadesGuardar.TblActividadAuditoria.Item(cantidadSeleccionados).idActividadAuditoria = CInt(lblIdActividadAuditoria.Text)
                    dsActividadesGuardar.TblActividadAuditoria.Item(cantidadSeleccionados).seleccion = chkActividad.Checked
                    cantidadSeleccionados = cantidadSeleccionados + 1
                End If
            End If
        Next

        If dsActividadesGuardar.TblActividadAuditoria.Count = 0 Then
            'En caso de que no exista ninguna seleccion, arroja un error
            Dim objError As New ErrorLogicaNegocio
            objError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionActividadAudObligatorio"))
            excepcionErroresActividades.agregarError(objError)
            ucErroresLN.llenarErrores(excepcionErroresActividades)
            ' Same flow as the objectives check, using its own exception object created at the top
            ' of the method.
            Throw excepcionErroresActividades
        End If
        If soloValidar Then Exit Sub

        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        planeacionAuditoria.GuardarActividadesSeleccionadasParaAuditoria(dsActividadesGuardar)
    End Sub

    ' *************************************************************************************************** '
    ' ********************************** PERSISTIR SELECCIONES AUDITORES ******************************** '
    ' *************************************************************************************************** '

    Protected Sub guardarSeleccionAuditores()
        Dim chkAuditor As CheckBox
        Dim dsAuditorPlan As New DsAuditorPlanAuditoria
        Dim excepcionErroresAuditores = New ExceptionLogicaNegocio
        Dim cantidadSeleccionados As Integer = 0
        Dim lblIdAuditorPlan As Label
        Dim lblIdUsuario As Label
        For Each gvr As GridViewRow In gvAuditores.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                chkAuditor = CType(gvr.FindControl("chkAuditor"), CheckBox)
                lblIdAuditorPlan = CType(gvr.FindControl("lblIdAuditorPlan"), Label)
                lblIdUsuario = CType(gvr.FindControl("lblIdUsuario"), Label)
                ' A row with link id "0" that is unchecked is skipped. All other rows are sent
                ' with the user id and the current check state.
                If chkAuditor.Checked Or lblIdAuditorPlan.Text <> "0" Then
                    dsAuditorPlan.TblAuditorPlanAuditoria.AddTblAuditorPlanAuditoriaRow(dsAuditorPlan.TblAuditorPlanAuditoria.NewTblAuditorPlanAuditoriaRow)
                    ' The plan id is parsed from the label rather than the field. Both hold the
                    ' same value after Page_Load.
                    dsAuditorPlan.TblAuditorPlanAuditoria.Item(cantidadSeleccionados).idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
                    dsAuditorPlan.TblAuditorPlanAuditoria.Item(cantidadSeleccionados).idUsuario = CInt(lblIdUsuario.Text)
                    dsAuditorPlan.TblAuditorPlanAuditoria.Item(cantidadSeleccionados).seleccion = chkAuditor.Checked
                    cantidadSeleccionados = cantidadSeleccionados + 1
                End If
            End If
        Next
        If dsAuditorPlan.TblAuditorPlanAuditoria.Count = 0 Then
            'En caso de que no exista ninguna seleccion, arroja un error
            Dim objError As New ErrorLogicaNegocio
            objError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionAuditorObligatorio"))
            excepcionErroresAuditores.agregarError(objError)
            ucErroresLN.llenarErrores(excepcionErroresAuditores)
            Throw excepcionErroresAuditores
        End If
        If soloValidar Then Exit Sub

        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        planeacionAuditoria.GuardarAuditoresSeleccionadosParaAuditoria(dsAuditorPlan)
    End Sub

    ' *************************************************************************************************** '
    ' ********************************** PERSISTIR SELECCIONES CRONOGRAMA ******************************* '
    ' *************************************************************************************************** '

    Protected Sub guardarCronograma()
        Dim dsCronograma As New DsCronogramaAuditoria
        Dim horas As Integer
        Dim totalHoras As Integer
        Dim cantidadSeleccionados As Integer = 0
        totalHoras = 0
        Dim txtHoras As TextBox
        Dim lblIdActividadCronograma As Label

        For Each gvr As GridViewRow In gvCronograma.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                ' Rows with an empty hours box are skipped entirely rather than sent as zero.
                horas = 0
                txtHoras = CType(gvr.FindControl("txtHoras"), TextBox)
                lblIdActividadCronograma = CType(gvr.FindControl("lblIdActividadCronograma"), Label)
                If txtHoras.Text <> "" Then
                    dsCronograma.TblCronogramaAuditoria.AddTblCronogramaAuditoriaRow(dsCronograma.TblCronogramaAuditoria.NewTblCronogramaAuditoriaRow)
                    dsCronograma.TblCronogramaAuditoria.Item(cantidadSeleccionados).idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
                    dsCronograma.TblCronogramaAuditoria.Item(cantidadSeleccionados).idActividadCronograma = CInt(lblIdActividadCronograma.Text)
                    ' Convert.ToInt32 needs whole-number text. For example, boxes "4", "" and "3"
                    ' give two rows and a totalHoras of 7.
                    horas = Convert.ToInt32(txtHoras.Text)
                    dsCronograma.TblCronogramaAuditoria.Item(cantidadSeleccionados).hora = horas
                    totalHoras = totalHoras + horas
                    cantidadSeleccionados = cantidadSeleccionados + 1
                End If
            End If
        Next

        ' Refreshes the total on the page before saving, using the same caption format as
        ' cargarDatosGeneralesPlanAuditoria.
        lblTotalHoras.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTotalHoras")) & ": " & totalHoras
        lblTotalHoras.Visible = True

        Dim planeacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' The schedule rows and the summed total are saved by two separate calls, rows first.
        planeacionAuditoria.GuardarCronogramaAuditoria(dsCronograma)
        planeacionAuditoria.GuardarTotalHorasCronograma(idPlanAuditoria, totalHoras)
    End Sub

    ' *************************************************************************************************** '
    ' ********************************** METODO RETORNAR ********************************************** '
    ' *************************************************************************************************** '

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the audit steps page with company and option only; the plan id is not passed.
        Response.Redirect("PasosAuditoriaSGR.aspx?IdEmpresa=" + CStr(idEmpresa) + "&Opcion=" + CStr(opcion))
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The report page receives the plan id straight from the label text.
        Response.Redirect("../Reportes/AuditoriaSGR/MemorandoPlaneacionAuditoria.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

End Class
