Imports Com.Alvozo.Comun
Imports Com.Alvozo.LogicaNegocio
Imports Negocio = Com.Alvozo.LogicaNegocio

Public Class EditarAccionMejoramiento
    Inherits BasePage

    ''' <summary>
    ''' These four ids are plain instance fields, so they start at zero on every request. Page_Load
    ''' refills them from the hidden labels lblIdEmpresa, lblIdMonitoreoBcp,
    ''' lblIdPlanMejoramientoBcp and lblIdAccionMejoramientoBcp. Those labels are what carry the ids
    ''' from one postback to the next.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idAccionMejoramientoBcp As Integer
    Private idPlanMejoramientoBcp As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Visibility is reset on every request before any event handler runs. btnAgregar appears
        ' only after GuardarAccionMejoramiento succeeds in that same request.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        btnAgregar.Visible = False

        ' The query string is read only on the first load, and each id found is copied into its
        ' label. Order matters here: cargarCombos must fill the drop-downs before
        ' ConsultaAccionMejoramientoPorId sets their SelectedValue, and
        ' ConsultarMonitoreoPorIdEmpresa must fill lblIdMonitoreoBcp before
        ' ConsultarMotivosIncumplimientoPorActividad reads it.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query string text is converted implicitly to Integer, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                cargarCombos(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa

            End If

            If Not IsNothing(Request("IdPlanMejoramientoBcp")) Then
                idPlanMejoramientoBcp = Request("IdPlanMejoramientoBcp")
                ' When IdAccionMejoramientoBcp is also present, these two loads run again inside
                ' ConsultaAccionMejoramientoPorId. That second run uses the plan id stored on the
                ' action record, which then replaces this one.
                ConsultarMotivosIncumplimientoPorActividad(idPlanMejoramientoBcp)
                ConsultarDatosActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp)

                lblIdPlanMejoramientoBcp.Text = idPlanMejoramientoBcp
            End If

            If Not IsNothing(Request("IdAccionMejoramientoBcp")) Then
                idAccionMejoramientoBcp = Request("IdAccionMejoramientoBcp")
                lblIdAccionMejoramientoBcp.Text = idAccionMejoramientoBcp
                ' Editing an existing action hides the option to list and relate other actions of
                ' the company.
                btnRelacionarAcciones.Visible = False
                ConsultaAccionMejoramientoPorId(idAccionMejoramientoBcp)
            End If
        End If

        ' On postbacks, this is the only source of the ids used by btnVolver_Click,
        ' btnRelacionarAcciones_Click and btnAgregar_Click. An empty label leaves its field at
        ' zero.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        If lblIdPlanMejoramientoBcp.Text <> "" Then
            idPlanMejoramientoBcp = lblIdPlanMejoramientoBcp.Text
        End If

        If lblIdAccionMejoramientoBcp.Text <> "" Then
            idAccionMejoramientoBcp = lblIdAccionMejoramientoBcp.Text
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicioConfiguracionEmpresa As Negocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Negocio.Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As Negocio.DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Takes the first row of the returned company data set, so the company id must exist.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' The function declares no return type, so it returns Object. It yields 0 when there is no
    ''' current monitoring, and otherwise the label text. For example, a row with idMonitoreoBcp 42
    ''' puts "42" in the label, and the caller converts that to 42. Its main effect is filling
    ''' lblIdMonitoreoBcp, which later calls read.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        Dim dsMonitoreoBcp As Negocio.DsMonitoreoBcp = servicioBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        ' Checks the label rather than the row count, so a value left in the label from an earlier
        ' load would still be returned when no current monitoring row exists.
        If lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If
        Return lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Both drop-downs bind the id column as the value and a descriptive column as the text. Their
    ''' values therefore match the idPrioridad and idAlternativa stored on an action, which the load
    ''' and save code set and read.
    ''' </summary>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)

        Dim servicioConfiguracionElementoSGR As Negocio.Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Negocio.Configuracion.IConfiguracionElementoSGR)
        Dim servicioConfiguracionEmpresa As Negocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Negocio.Configuracion.IConfiguracionEmpresa)

        Dim dsPrioridad As Negocio.DsPrioridadAccionTratamiento
        Dim dsAlternativaTratamiento As Negocio.DsAlternativaTratamiento

        dsPrioridad = servicioConfiguracionElementoSGR.ConsultarPrioridadAccionesTratamiento(idEmpresa)
        drpPrioridad.DataSource = dsPrioridad
        drpPrioridad.DataTextField = dsPrioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpPrioridad.DataValueField = dsPrioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName

        drpPrioridad.DataBind()
        ' Called only after DataBind, so it works on the list already built from the data set.
        WebCambios.adicionaVacioADropDown(drpPrioridad)

        dsAlternativaTratamiento = servicioConfiguracionElementoSGR.ConsultarAlternativaTratamiento(idEmpresa)
        drpAlternativaTratamiento.DataSource = dsAlternativaTratamiento
        drpAlternativaTratamiento.DataTextField = dsAlternativaTratamiento.TblAlternativaTratamiento.AlternativaColumn.ColumnName
        drpAlternativaTratamiento.DataValueField = dsAlternativaTratamiento.TblAlternativaTratamiento.idAlternativaColumn.ColumnName

        drpAlternativaTratamiento.DataBind()
        WebCambios.adicionaVacioADropDown(drpAlternativaTratamiento)

    End Sub

    'Método para consultar el ID del plan de mejoramiento BCP.
    Protected Sub ConsultaAccionMejoramientoPorId(ByVal idAccionMejoramientoBcp As Integer)

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        Dim dsAccionMejoramientoBcp As Negocio.DsAccionMejoramientoBcp = servicioBcp.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)

        ' Row 0 is read without a count check, so an id with no matching action throws here.
        txtDescAccion.Text = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).descripcionAccion
        txtDetalleAccion.Text = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).detalleAccion
        ' SelectedValue must match an item that cargarCombos has already bound, so the drop-downs
        ' have to be filled first.
        drpAlternativaTratamiento.SelectedValue = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idAlternativa
        drpPrioridad.SelectedValue = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idPrioridad

        ' The current state and the owning plan are kept in labels. This lets
        ' GuardarAccionMejoramiento send the unchanged state back and tie the saved row to the
        ' correct plan.
        lblIdEstadoAccion.Text = CType(dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idEstadoAccion, String)
        lblIdPlanMejoramientoBcp.Text = CType(dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp, String)

        ConsultarMotivosIncumplimientoPorActividad(lblIdPlanMejoramientoBcp.Text)
        ConsultarDatosActividadPorIdPlanMejoramientoBcp(lblIdPlanMejoramientoBcp.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the ids restored from the labels in Page_Load, so it returns to the list for the
        ' same company and monitoring.
        Response.Redirect("ListarActividadesQueRequierenPlanMejoramiento1.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)

    End Sub

    Protected Sub btnVolverConsulta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolverConsulta.Click
        ' The target page is whatever string another page stored under "paginaVolver" in the
        ' session.
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    'Método para validar el tamoño de los caracteres permitidos en la descripción de la acción.
    Protected Sub cvDescAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescAccionTratamiento.ServerValidate
        ' The check compares the submitted length with the text box MaxLength. The error text is
        ' rebuilt each time, putting that same maximum into the "lblMaximoCaracter" resource
        ' string.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescAccion.MaxLength)
        Me.cvDescAccionTratamiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDescAccion.MaxLength)
    End Sub

    'Método para validar el tamoño de los caracteres permitidos en el detalle de la acción.
    Protected Sub cvDetalleAccionTratamiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAccionTratamiento.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDetalleAccion.MaxLength)
        Me.cvDetalleAccionTratamiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDetalleAccion.MaxLength)
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click

        ' Stops the save when any validator on the page failed, including the two length checks
        ' above.
        If Not Page.IsValid Then
            Exit Sub
        End If

        GuardarAccionMejoramiento()

    End Sub

    'Método para Guardar o modificar la Accion del Plan de Mejoramiento
    Protected Sub GuardarAccionMejoramiento()

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        Dim servicioConfiguracionElementoSGR As Negocio.Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Negocio.Configuracion.IConfiguracionElementoSGR)

        ' A one-row data set is built from the form and passed to the service, which handles both
        ' insert and update.
        Dim dsAccionMejoramientoBcp As New Negocio.DsAccionMejoramientoBcp
        Dim dsEstadoAccion As Negocio.DsEstadoRecomendacion
        Dim IdPausada As Integer

        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp.AddTblAccionMejoramientoBcpRow(dsAccionMejoramientoBcp.TblAccionMejoramientoBcp.NewTblAccionMejoramientoBcpRow())

        ' The choice between update and insert depends only on lblIdAccionMejoramientoBcp. A
        ' filled label keeps the existing id and the state loaded by
        ' ConsultaAccionMejoramientoPorId. An empty label sends id 0.
        If lblIdAccionMejoramientoBcp.Text <> "" Then
            dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)
            dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idEstadoAccion = CInt(lblIdEstadoAccion.Text)

        Else
            dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp = 0
            ' No se puede eliminar una acción sino que es pausada se obtiene el Estado de Acción PAUSADA y se asigna
            IdPausada = 3 ' Identificador de la estado pausado, ver TblEstadoAccion
            ' The value passed in is resolved by the service into the company's own state
            ' identifier. The first returned row supplies the id given to the new action.
            dsEstadoAccion = servicioConfiguracionElementoSGR.ConsultarIdentificadorEstadoRecomendacion(idEmpresa, IdPausada)
            IdPausada = dsEstadoAccion.TblEstadoRecomendacion(0).idEstadoAccion
            lblIdEstadoAccion.Text = IdPausada

        End If

        ' CInt on an empty label throws, so a plan id must have come from the query string or from
        ' a loaded action.
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp = CInt(lblIdPlanMejoramientoBcp.Text)
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).descripcionAccion = txtDescAccion.Text
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).detalleAccion = txtDetalleAccion.Text
        ' The converted drop-down values rely on the required-field validators, which checked that
        ' an item was chosen before the save ran.
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idAlternativa = CType(drpAlternativaTratamiento.SelectedValue, Integer)
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idPrioridad = CType(drpPrioridad.SelectedValue, Integer)
        dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idEstadoAccion = CInt(lblIdEstadoAccion.Text)

        Try
            ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN. Any other exception
            ' from the service leaves this method unhandled.
            servicioBcp.GuardarAccionMejoramientoBcp(dsAccionMejoramientoBcp)

            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, the form swaps Aceptar and Cancelar for Agregar, which
            ' opens a blank form for another action on the same plan.
            btnAceptar.Visible = False
            btnAgregar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As Negocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAceptar.Visible = True
            btnAgregar.Visible = False

        End Try

    End Sub

    'Método para consultar los motivos de incumplimiento por Actividad
    Protected Sub ConsultarMotivosIncumplimientoPorActividad(ByVal idPlanMejoramientoBcp As Integer)

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        ' The second argument comes from lblIdMonitoreoBcp. CInt throws if that label is still
        ' empty, which is why Page_Load fills it first.
        Dim dsMotivoIncumplimientoBcp As Negocio.DsMotivoIncumplimientoBcp = servicioBcp.ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(idPlanMejoramientoBcp, CInt(lblIdMonitoreoBcp.Text))

        gvMotivosIncumplimiento.DataSource = dsMotivoIncumplimientoBcp
        gvMotivosIncumplimiento.DataBind()
        gvMotivosIncumplimiento.Visible = True

    End Sub

    'Método para consultar los datos de la Actividad por medio del ID del Plan de Mejoramiento BCP
    Protected Sub ConsultarDatosActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer)

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        Dim ds As Negocio.DsActividadCritica = servicioBcp.ConsultarDatosActividadPorIdPlanMejoramientoBcp(idPlanMejoramientoBcp)

        ' Builds text such as "Actividad:17-Descripción" from the first returned row, where the
        ' prefix comes from the "lblActividad" resource. Row 0 must exist.
        lblDatosActividad.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblActividad")) & ":" & ds.TblActividadCritica(0).idActividadCritica & "-" & ds.TblActividadCritica(0).descripcionActividad

    End Sub

    ''' <summary>
    ''' Switches the page from the edit form to a list of the company's actions in the current
    ''' monitoring. It hides every input, label, validator and navigation button, leaving only
    ''' btnVolverConsulta.
    ''' </summary>
    Protected Sub btnRelacionarAcciones_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRelacionarAcciones.Click

        btnRelacionarAcciones.Visible = False
        txtDescAccion.Visible = False
        txtDetalleAccion.Visible = False
        drpAlternativaTratamiento.Visible = False
        drpPrioridad.Visible = False
        btnAceptar.Visible = False
        lblDescAccion.Visible = False
        lblDetalleAccion.Visible = False
        rfvDescAccionTratamiento.Visible = False
        ' Hiding the required-field validators means they no longer block validation while the
        ' form is not shown.
        rfvDetalleAccionTratamiento.Visible = False
        rfvPrioridad.Visible = False
        rfvAlternativa.Visible = False
        lblAlternativaTratamiento.Visible = False
        lblPrioridad.Visible = False
        lblAsterisco.Visible = False
        lblAsterisco0.Visible = False
        lblAsterisco1.Visible = False
        lblAsterisco2.Visible = False
        btnCancelar.Visible = False
        btnVolver.Visible = False
        btnAgregar.Visible = False
        lblNoAcciones.Visible = False
        gvMotivosIncumplimiento.Visible = False
        btnVolverConsulta.Visible = True

        Dim dsAccionMejoramientoBcp As Negocio.DsAccionMejoramientoBcp
        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)

        ' idEmpresa and idMonitoreoBcp here are the values Page_Load restored from the labels on
        ' this postback.
        dsAccionMejoramientoBcp = servicioBcp.ConsultarAccionesDeMejoramientoPorEmpresa(idEmpresa, idMonitoreoBcp)

        ' With no actions, the page shows the "lblNoAccionDefinida" resource text in place of the
        ' grid.
        If dsAccionMejoramientoBcp.TblAccionMejoramientoBcp.Count > 0 Then
            gvListaAccionesMejoramiento.DataSource = dsAccionMejoramientoBcp
            gvListaAccionesMejoramiento.DataBind()
            gvListaAccionesMejoramiento.Visible = True
            btnVolverConsulta.Visible = True
        Else
            lblNoAcciones.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoAccionDefinida"))
            lblNoAcciones.Visible = True
        End If

    End Sub

    Protected Sub gvListaAccionesMejoramiento_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAccionesMejoramiento.RowCommand

        Dim servicioBcp As Negocio.BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), Negocio.BCP.IMonitoreoBcp)
        Dim dsAccionMejoramientoBcp As Negocio.DsAccionMejoramientoBcp


        ' Only the "VER ACCIONES" command, whose argument is the action id, is handled. Any other
        ' command leaves the page unchanged.
        If e.CommandName = "VER ACCIONES" Then

            ' Only the field is set, not lblIdAccionMejoramientoBcp. On the next postback
            ' Page_Load takes the field from the label again, and GuardarAccionMejoramiento
            ' decides between insert and update from that label.
            idAccionMejoramientoBcp = e.CommandArgument
            dsAccionMejoramientoBcp = servicioBcp.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
            txtDescAccion.Text = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).descripcionAccion
            txtDetalleAccion.Text = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).detalleAccion
            drpPrioridad.SelectedValue = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idPrioridad
            drpAlternativaTratamiento.SelectedValue = dsAccionMejoramientoBcp.TblAccionMejoramientoBcp(0).idAlternativa
            ' Reverses the hiding done in btnRelacionarAcciones_Click. The list is hidden and the
            ' edit form, its labels and its validators are shown again.
            gvListaAccionesMejoramiento.Visible = False
            btnAceptar.Visible = True
            btnCancelar.Visible = True
            txtDescAccion.Visible = True
            txtDetalleAccion.Visible = True
            drpAlternativaTratamiento.Visible = True
            drpPrioridad.Visible = True
            btnAceptar.Visible = True
            lblDescAccion.Visible = True
            lblDetalleAccion.Visible = True
            rfvDescAccionTratamiento.Visible = True
            rfvDetalleAccionTratamiento.Visible = True
            rfvPrioridad.Visible = True
            rfvAlternativa.Visible = True
            lblAlternativaTratamiento.Visible = True
            lblPrioridad.Visible = True
            btnVolverConsulta.Visible = False

            txtDescAccion.Focus()

        End If

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        ' Leaves out IdAccionMejoramientoBcp, so the page reloads with an empty action label and a
        ' save creates a new action under the same company and plan.
        Response.Redirect("EditarAccionMejoramiento.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoBcp=" & idPlanMejoramientoBcp)

    End Sub

End Class
