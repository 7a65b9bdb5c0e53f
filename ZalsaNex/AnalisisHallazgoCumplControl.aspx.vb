Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
''' <summary>
''' Web page for editing the analysis of one compliance-control finding. On the first load it reads
''' ids from the query string, shows the company name, binds two priority lists, and fills the
''' finding grid, its text fields and its causes grid. The ids are kept in labels so that postbacks
''' can rebuild the fields. Saving sends a new one-row dataset to the audit service.
''' </summary>
Public Class AnalisisHallazgoCumplControl
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request, and Page_Load refills them from the labels, so
    ''' the event handlers that run after Load can read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idEstudioAmenazaAuditoria As Integer
    Dim idEstudioOficinaAuditoria As Integer
    Dim idHallazgoCumplimientoControl As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hides the error panel on every request so an error from an earlier postback does not
        ' stay on screen; only the catch blocks make it visible again.
        ucErroresLN.Visible = False
        If Not IsPostBack Then


            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the query value is not numeric, and nothing here guards against
                ' that.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = Request("IdEmpresa")

                ' Must run before CargarAnalisisHallazgo, because ConsultarDatosHallazgo sets
                ' SelectedValue on the dropdowns this call binds.
                cargarPrioridad(idEmpresa)

            End If

            If Not IsNothing(Request("IdEstudioAmenazaAuditoria")) Then
                idEstudioAmenazaAuditoria = CInt(Request("IdEstudioAmenazaAuditoria"))
                Me.lblIdEstudioAmenazaAuditoria.Text = Request("IdEstudioAmenazaAuditoria")
            End If

            ' Runs after the threat-study block because ConsultarCausasHallazsgo parses
            ' lblIdEstudioAmenazaAuditoria. If IdEstudioAmenazaAuditoria is missing from the
            ' query, CInt of the empty label fails.
            If Not IsNothing(Request("IdHallazgoCumplimientoControl")) Then
                idHallazgoCumplimientoControl = CInt(Request("IdHallazgoCumplimientoControl"))
                CargarAnalisisHallazgo(idHallazgoCumplimientoControl)
                Me.lblIdHallazgoCumplimientoControl.Text = CStr(idHallazgoCumplimientoControl)
            End If
        End If
        ' Runs on postbacks too, and restores the ids from the label text that view state keeps.
        ' For example, IdEmpresa=7 in the URL sets the label to "7", so idEmpresa is 7 again when
        ' btnVolver_Click builds its URL.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdHallazgoCumplimientoControl.Text <> "" Then
            idHallazgoCumplimientoControl = CInt(Me.lblIdHallazgoCumplimientoControl.Text)
        End If

        If Me.lblIdEstudioAmenazaAuditoria.Text <> "" Then
            idEstudioAmenazaAuditoria = CInt(Me.lblIdEstudioAmenazaAuditoria.Text)
        End If


    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the company dataset; an id with no matching company
    ''' makes index 0 fail.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresas As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = empresas.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Binds both dropdowns to the same priority table, so impact and priority offer the same
    ''' options: PrioridadRecomendacion as text and idPrioridad as value.
    ''' </summary>
    Protected Sub cargarPrioridad(ByVal idEmpresa As Integer)
        Dim iConfiguracionElemntoSgr As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim prioridad As DsPrioridadAccionTratamiento = iConfiguracionElemntoSgr.ConsultarPrioridadAccionesTratamiento(idEmpresa)

        drpPrioridad.DataSource = prioridad
        drpPrioridad.DataTextField = prioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpPrioridad.DataValueField = prioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpPrioridad.DataBind()

        ' Called after DataBind, because DataBind rebuilds the item list and would discard
        ' anything added before it.
        WebCambios.adicionaVacioADropDown(drpPrioridad)


        drpImpacto.DataSource = prioridad
        drpImpacto.DataTextField = prioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpImpacto.DataValueField = prioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpImpacto.DataBind()

        WebCambios.adicionaVacioADropDown(drpImpacto)

    End Sub

    ''' <summary>
    ''' The finding data is loaded before its causes; each query builds its own service reference.
    ''' </summary>
    Protected Sub CargarAnalisisHallazgo(ByVal idHallazgoCumplimientoControl As Integer)
        ConsultarDatosHallazgo(idHallazgoCumplimientoControl)
        ConsultarCausasHallazsgo(idHallazgoCumplimientoControl)

    End Sub

    ''' <summary>
    ''' Binds the grid to the whole dataset, then copies the nullable fields of the first row into
    ''' the editors, turning database nulls into empty text or an empty selection. An id that
    ''' returns no rows makes index 0 throw.
    ''' </summary>
    Protected Sub ConsultarDatosHallazgo(ByVal idHallazgoCumplimientoControl As Integer)
        Dim iAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim hallazgos As DsHallazgoCumplimientoControl = iAuditoriaSGR.ConsultarHallazgoAuditoriaCumplimientoControlPorId(idHallazgoCumplimientoControl)

        gvHallazgos.DataSource = hallazgos
        gvHallazgos.DataBind()
        gvHallazgos.Visible = True

        If Not hallazgos.TblHallazgoCumplimientoControl(0).IsimpactoNull() Then
            txtImpacto.Text = hallazgos.TblHallazgoCumplimientoControl(0).impacto
        Else
            txtImpacto.Text = ""
        End If

        If Not hallazgos.TblHallazgoCumplimientoControl(0).IsrecomendacionNull() Then
            txtRecomendacion.Text = hallazgos.TblHallazgoCumplimientoControl(0).recomendacion
        Else
            txtRecomendacion.Text = ""
        End If


        If Not hallazgos.TblHallazgoCumplimientoControl(0).IsidPrioridadNull() Then
            ' The value must match an item bound by cargarPrioridad, otherwise ASP.NET raises
            ' ArgumentOutOfRangeException.
            drpPrioridad.SelectedValue = CStr(hallazgos.TblHallazgoCumplimientoControl(0).idPrioridad)
        Else
            drpPrioridad.SelectedValue = ""
        End If

        If Not hallazgos.TblHallazgoCumplimientoControl(0).IsidPrioridadImpactoNull() Then
            drpImpacto.SelectedValue = CStr(hallazgos.TblHallazgoCumplimientoControl(0).idPrioridadImpacto)
        Else
            drpImpacto.SelectedValue = ""
        End If

    End Sub

    ''' <summary>
    ''' Looks up the threat through the id held in the label and shows "resource label: id -
    ''' description". It then stores idEstudioAmenaza in lblIdEstudioOficinaAuditoria and parses
    ''' that label back as the second key of the causes query. For example, a threat with id 12
    ''' leads to the causes being queried with (finding id, 12).
    ''' </summary>
    Protected Sub ConsultarCausasHallazsgo(ByVal idHallazgoCumplimientoControl As Integer)

        Dim iAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        'Carga informacion de la amenaza redireccionada
        Dim amenaza As DsEstudioAmenazaOficina = iAuditoriaSGR.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(CInt(Me.lblIdEstudioAmenazaAuditoria.Text))
        Me.lblDatos.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblAmenaza"), String)) & ": " & CStr(amenaza.TblEstudioAmenazaOficina(0).idEstudioAmenaza) & " - " & amenaza.TblEstudioAmenazaOficina(0).descripcionAmenaza
        lblDatos.Visible = True
        Me.lblIdEstudioOficinaAuditoria.Text = CStr(amenaza.TblEstudioAmenazaOficina(0).idEstudioAmenaza)

        'Carga las causas del hallazgo seleccionado 
        Dim causas As DsMotivoIncumplimientoSgr = iAuditoriaSGR.ConsultarCausasDeHallazgoPorAmenazaAndOficina(idHallazgoCumplimientoControl, CInt(Me.lblIdEstudioOficinaAuditoria.Text))
        gvCausasHallazgo.DataSource = causas
        gvCausasHallazgo.DataBind()
        gvCausasHallazgo.Visible = True


    End Sub

    Protected Sub cvImpacto_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvImpacto.ServerValidate

        ' Checks the impact text length against the textbox MaxLength on the server, since the
        ' client may not enforce it. The message is formatted with MaxLength as its argument.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtImpacto.MaxLength)
        cvImpacto.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtImpacto.MaxLength)
    End Sub

    Protected Sub cvRecomendcion_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRecomendcion.ServerValidate
        ' Performs the same length check for the recommendation text, using its own MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRecomendacion.MaxLength)
        cvRecomendcion.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtRecomendacion.MaxLength)

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Saves only when every validator passes, including the two length checks above.
        If Page.IsValid Then
            GuardarAnalisisHallazgo()
        End If
    End Sub
    ''' <summary>
    ''' Builds a new, detached one-row dataset holding only the id and the editable fields. An empty
    ''' selection is sent as 0, not as null: an empty priority gives idPrioridad 0, and "3" gives 3.
    ''' </summary>
    Private Sub GuardarAnalisisHallazgo()

        Dim cumplimientoControl As New Com.Alvozo.LogicaNegocio.DsHallazgoCumplimientoControl()
        cumplimientoControl.TblHallazgoCumplimientoControl.AddTblHallazgoCumplimientoControlRow(cumplimientoControl.TblHallazgoCumplimientoControl.NewTblHallazgoCumplimientoControlRow())
        cumplimientoControl.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl = CInt(Me.lblIdHallazgoCumplimientoControl.Text)
        cumplimientoControl.TblHallazgoCumplimientoControl(0).impacto = txtImpacto.Text
        cumplimientoControl.TblHallazgoCumplimientoControl(0).recomendacion = txtRecomendacion.Text
        If drpPrioridad.SelectedValue <> "" Then
            cumplimientoControl.TblHallazgoCumplimientoControl(0).idPrioridad = CInt(drpPrioridad.SelectedValue)
        Else
            cumplimientoControl.TblHallazgoCumplimientoControl(0).idPrioridad = 0
        End If

        If drpImpacto.SelectedValue <> "" Then
            cumplimientoControl.TblHallazgoCumplimientoControl(0).idPrioridadImpacto = CInt(drpImpacto.SelectedValue)
        Else
            cumplimientoControl.TblHallazgoCumplimientoControl(0).idPrioridadImpacto = 0
        End If
        Dim iAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ' Only ExceptionLogicaNegocio is caught, so other exceptions propagate. On success Guardar
        ' is hidden and Volver shown, so the form cannot be submitted again from this view.
        Try
            iAuditoriaSGR.GuardarAnalisisHallazgoAuditoriaCumplimientoControles(cumplimientoControl)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Rows with the "VER CONTROLES" command carry the cause id in CommandArgument. The redirect
    ''' also passes the finding and threat-study ids that Page_Load restored. The
    ''' ThreadAbortException raised by Response.Redirect is not an ExceptionLogicaNegocio, so this
    ''' catch does not intercept it.
    ''' </summary>
    Protected Sub gvCausasHallazgo_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvCausasHallazgo.RowCommand
        Try

            If e.CommandName = "VER CONTROLES" Then
                Dim id As Integer = CInt(e.CommandArgument)
                Response.Redirect("ListarControlesPorMotivoIncumplimiento.aspx?IdHallazgoCumplimientoControl=" & CStr(idHallazgoCumplimientoControl) & "&idMotivoIncumplimientoSgr=" & CStr(id) & "&IdEstudioAmenazaAuditoria=" & CStr(idEstudioAmenazaAuditoria))

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns to the findings list for the same threat study and company, using the ids that
    ''' Page_Load restored from the labels.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarHallazgosSGR.aspx?IdEstudioAmenazaAuditoria=" & CStr(idEstudioAmenazaAuditoria) & "&IdEmpresa=" & CStr(idEmpresa))
    End Sub

End Class
