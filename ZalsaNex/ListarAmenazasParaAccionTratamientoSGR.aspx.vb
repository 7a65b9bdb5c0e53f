Imports System.Drawing
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Seguridad

Partial Public Class ListarAmenazasParaAccionTratamientoSGR
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer

    Private idAccionTratamiento As Integer
    Private idEstudioAmenaza As Integer

    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer

    Private idPlanAuditoria As Integer

    ''' <summary>
    ''' Runs only on the first request, because the grid, the drop-downs and the hidden labels keep
    ''' their state across postbacks. Page fields start at zero on every request, so later handlers
    ''' read ids back from the labels rather than from the fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ucErroresLN.Visible = False
            btnVolver.Visible = True

            If Not IsPostBack Then
                ' CType throws if IdEmpresa is present but not an integer. The id is copied into
                ' lblIdEmpresa so the row binding, the redirects and the back button can use it on
                ' postbacks.
                If Not IsNothing(Request("IdEmpresa")) Then
                    idEmpresa = CType(Request("IdEmpresa"), Integer)
                    CargarNombreEmpresa(idEmpresa)
                    lblIdEmpresa.Text = idEmpresa
                End If

                ' Chain of lookups: the audit plan id gives the audited study, the study gives the
                ' general improvement plan of type 1, and that plan gives the threats to list.
                ' Each step runs only if the step before it produced a value.
                If Not IsNothing(Request.Params("IdPlanAuditoria")) Then
                    idPlanAuditoria = CType(Request("IdPlanAuditoria"), Integer)

                    ' consultarEstudioAuditado writes lblIdEstudio as a side effect and returns
                    ' its text. An empty result means no study row was found, and then no plan or
                    ' threat lookup is attempted.
                    If CStr(consultarEstudioAuditado(idPlanAuditoria)) <> "" Then
                        idEstudio = CType(lblIdEstudio.Text, Integer)

                        lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, 1)
                        If lblIdPlanMejoramientoGeneral.Text <> "" Then
                            idPlanMejoramientoGeneral = CType(lblIdPlanMejoramientoGeneral.Text, Integer)
                            ConsultarAmenazas(idPlanMejoramientoGeneral)
                        End If
                    End If

                    ' Kept so btnVolver_Click can send the audit plan id back to the steps page.
                    lblIdPlanAuditoria.Text = idPlanAuditoria

                End If
            End If

            ' Copies the label values back into the fields. At this point only the labels filled
            ' above contain text.
            If lblIdEmpresa.Text <> "" Then
                idEmpresa = CType(lblIdEmpresa.Text, Integer)

            End If
            If lblIdEstudio.Text <> "" Then
                idEstudio = CType(lblIdEstudio.Text, Integer)
            End If

            If lblIdPlanMejoramientoGeneral.Text <> "" Then
                idPlanMejoramientoGeneral = CType(lblIdPlanMejoramientoGeneral.Text, Integer)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the company name from the first row of the company data set. It throws if the service
    ''' returns no row for the id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Llama al servicio de LN te traiga la razon social de la Empresa que se paso con el idEmpresa
        Dim ds As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        'Asigna el resultado de razon social al lblNombreEmpresa
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns Object, which is why the caller wraps it in CStr. If no row
    ''' is found, the label is left unchanged and its current text is returned.
    ''' </summary>
    Protected Function consultarEstudioAuditado(ByVal idPlanAuditoria As Integer)
        'Consultar datos del estudio de riesgos con el fin de obtener el estudio SGR
        Dim servicio As IAuditoriaSGR
        Dim ds As DsEstudioAuditoria
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        'He consultado los parámetros ingresados mediante la pantalla
        ds = servicio.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        ''Si los parámetros de consulta corresponden a los de un registro en la base de datos consulta la información de la tabla estudio general
        If ds.TblEstudioAuditoria.Count > 0 Then
            lblIdEstudio.Text = CType(ds.TblEstudioAuditoria(0).idEstudio, Integer)
        End If
        Return lblIdEstudio.Text
    End Function

    ''' <summary>
    ''' Same pattern as consultarEstudioAuditado: the first matching plan id is written to
    ''' lblIdPlanMejoramientoGeneral and the label text is returned. The text is empty when the
    ''' label was empty and the service found nothing.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaCuatro
        Dim ds As DsPlanMejoramientoGeneral
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ds = servicio.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        If ds.TblPlanMejoramientoGeneral.Count > 0 Then
            lblIdPlanMejoramientoGeneral.Text = CType(ds.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral, Integer)
        End If
        Return lblIdPlanMejoramientoGeneral.Text
    End Function

    'Esta funcion se activa cuando previamente se ha consultado el plan de mejoramiento
    Private Sub ConsultarAmenazas(ByVal idPlanMejoramientoGeneral As Integer)
        Dim AuditoriaSGR As IAuditoriaSGR
        Dim ds As DsEstudioAmenaza

        ''Consulto la totalidad de amenazas calificadas del estudio que requieren un plan
        ''de tratamiento
        AuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN. Any other exception
        ' propagates to the page.
        Try
            ds = AuditoriaSGR.ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(idPlanMejoramientoGeneral)

            ' Header texts are set before DataBind, and columns 3 and 5 must exist in the markup.
            ' Both headers get the asterisk resource appended, marking the two columns the user
            ' edits: the manageability list and the treatment actions link.
            If ds.TblEstudioAmenaza.Count > 0 Then
                gvListaAmenazas.DataSource = ds
                'nombre de la manejabilidad
                gvListaAmenazas.Columns(3).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblManejabilidad") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
                'nombre de las acciones de tratamiento
                gvListaAmenazas.Columns(5).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblAccionesMejoramiento") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
                gvListaAmenazas.DataBind()
            Else
                ' When there are no threats, lblDatosAmenaza shows the resource message. The same
                ' label later shows the selected threat in gvListaAmenazas_RowCommand.
                lblDatosAmenaza.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblAmenazasConPEapropiada"))
                lblDatosAmenaza.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Called for every row, including the header and footer. Only data rows are styled and get
    ''' their manageability list filled.
    ''' </summary>
    Protected Sub gvListaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        Dim servicioConfSGR As IConfiguracionElementoSGR

        ' The service is looked up on every call, even for rows that are not data rows.
        servicioConfSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            ' The colour name bound into the hidden lblColor paints cell 2. Green also switches
            ' the text to white so it stays readable. Any other value leaves the default colours.
            Select Case lblColor.Text
                Case "rojo"
                    e.Row.Cells(2).BackColor = Color.Red
                Case "amarillo"
                    e.Row.Cells(2).BackColor = Color.Yellow
                Case "naranja"
                    e.Row.Cells(2).BackColor = Color.Orange
                Case "verde"
                    e.Row.Cells(2).BackColor = Color.Green
                    e.Row.Cells(2).ForeColor = Color.White
            End Select

            Dim lblIdManejabilidad As Label = CType(e.Row.FindControl("lblIdManejabilidad"), Label)
            Dim gvr As GridViewRow = CType(e.Row.Cells(3).NamingContainer, GridViewRow)
            Dim dropListaManejabilidad As DropDownList = CType(gvr.FindControl("drpManejabilidadRiesgo"), DropDownList)
            ' The company id is read from the label because this handler also runs when
            ' btnGuardar_Click rebinds the grid on a postback, and by then the field is zero. The
            ' manageability list is queried once per data row, so ten threats mean ten service
            ' calls.
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
            Dim dsManejabilidadRiesgoResidual As DsManejabilidadRiesgoResidual = servicioConfSGR.ConsultarManejabilidadRiesgoResidual(idEmpresa)
            dropListaManejabilidad.DataSource = dsManejabilidadRiesgoResidual
            'selecciona el id
            dropListaManejabilidad.DataValueField = dsManejabilidadRiesgoResidual.TblManejabilidadRiesgoResidual.idManejabilidadColumn.ColumnName
            'y muestra el nombre
            dropListaManejabilidad.DataTextField = dsManejabilidadRiesgoResidual.TblManejabilidadRiesgoResidual.ManejabilidadColumn.ColumnName
            dropListaManejabilidad.DataBind()
            ' Runs after DataBind so it acts on the list already built from the data set.
            ' btnGuardar_Click treats an empty selected value as "no manageability".
            WebCambios.adicionaVacioADropDown(dropListaManejabilidad)
            If lblIdManejabilidad.Text <> "" Then
                Try
                    ' Setting SelectedValue to an id that is not in the list throws. The exception
                    ' is swallowed, so the row keeps the list's default selection instead of
                    ' failing the whole bind.
                    dropListaManejabilidad.SelectedValue = lblIdManejabilidad.Text
                Catch ex As Exception
                    ''No se hace nada si se presenta un error
                End Try
            End If
            Dim lblSiVieneBase As Label = CType(e.Row.FindControl("lblSi"), Label)
            'Colocar la lectura de si termino el estudio
            Dim lblSiTermino As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            ' The bound flag arrives as text. Only the exact Boolean.TrueString value, "True",
            ' shows the localized yes; anything else, including empty text, shows no.
            If lblSiVieneBase.Text = Boolean.TrueString Then
                lblSiTermino.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblSiTermino.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim servicioPlanM As ISistemaGestionRiesgosEtapaCuatro
        Dim servicio As IAuditoriaSGR
        Dim ds As DsEstudioAmenaza
        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos
        servicioPlanM = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        servicioEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            ' CommandArgument carries the threat's improvement plan id. It is stored in
            ' lblIdPlanMejoramientoAmenaza because btnAdicionarAT_Click runs on a later postback
            ' and reads it from there.
            If (e.CommandName = "VERACCIONEST") Then
                lblExito.Visible = False
                lblNoAccionTratamiento.Visible = False

                'se guarda en el label el id plan mejoramiento amenaza
                Dim idPlanMejoramientoAmenaza As Integer = CInt(e.CommandArgument)
                lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
                'Se consultan las acciones de tratamiento
                Dim dsAccionTratamiento As DsAccionTratamiento = servicio.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(idPlanMejoramientoAmenaza)

                Dim lnkBtn As LinkButton = CType(e.CommandSource, LinkButton)
                'Cargar el grid view row con la informacion de los datos leidos
                Dim gvr As GridViewRow = CType(lnkBtn.NamingContainer, GridViewRow)
                Dim lblIdEstudioAmenaza As Label = CType(gvr.FindControl("lblIdEstudioAmenaza"), Label)
                idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)

                ' Only the first table of the data set is checked. Whether actions exist or not,
                ' the add button is shown so a new action can be created for this threat.
                If dsAccionTratamiento.Tables(0).Rows.Count <= 0 Then
                    lblNoAccionTratamiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExisteAccionesMejoramiento"))
                    lblNoAccionTratamiento.Visible = True
                    btnAdicionarAT.Visible = True
                Else
                    'carga la tabla
                    gvListaAccionesTratamiento.DataSource = dsAccionTratamiento
                    gvListaAccionesTratamiento.DataBind()
                    gvListaAccionesTratamiento.Visible = True
                    btnAdicionarAT.Visible = True
                End If
                'se consultan los detalles de amenaza
                ds = servicioEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)

                ' Assumes the threat lookup returns at least one row. Index 0 throws otherwise,
                ' and that exception is not the one caught below.
                lblDatosAmenaza.Text = Me.GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & ds.TblEstudioAmenaza(0).idAmenaza & "-" & ds.TblEstudioAmenaza(0).descripcionAmenaza
                lblDatosAmenaza.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Collects the manageability chosen on every data row and saves them all in one call. It does
    ''' not save only the changed rows.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim ds As New DsPlanMejoramientoAmenaza
        Dim indice As Integer = 0
        Dim servicioAuditoria As ISistemaGestionRiesgosEtapaCuatro
        Dim lblIdPlanMejoramientoAmenaza As Label
        Dim lblIdManejabilidad As Label
        Dim idManejabilidad As Integer
        Dim dropListaManejabilidad As DropDownList

        For Each gvr As GridViewRow In gvListaAmenazas.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                lblIdPlanMejoramientoAmenaza = CType(gvr.FindControl("lblIdPlanMejoramientoAmenaza"), Label)
                lblIdManejabilidad = CType(gvr.FindControl("lblIdManejabilidad"), Label)
                dropListaManejabilidad = CType(gvr.FindControl("drpManejabilidadRiesgo"), DropDownList)
                ' A new row is appended for every data row, so indice always points at the row
                ' just added. Both branches below increment it.
                ds.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(ds.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)
                If dropListaManejabilidad.SelectedValue <> "" Then
                    idManejabilidad = CType(dropListaManejabilidad.SelectedValue, Integer)
                    ds.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoAmenaza = CType(lblIdPlanMejoramientoAmenaza.Text, Integer)
                    ds.TblPlanMejoramientoAmenaza(indice).idManejabilidad = idManejabilidad
                    indice = indice + 1
                Else
                    ' An empty selection is saved as 0. For example, with three threats where only
                    ' the second has no choice, the rows sent are (plan1, m1), (plan2, 0), (plan3,
                    ' m3).
                    ds.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoAmenaza = CType(lblIdPlanMejoramientoAmenaza.Text, Integer)
                    ds.TblPlanMejoramientoAmenaza(indice).idManejabilidad = 0
                    indice = indice + 1
                End If

            End If
        Next

        servicioAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            servicioAuditoria.GuardarManejabilidadRiesgoDeAmenaza(ds)
            'Muestra mensaje de exito
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save the save button is hidden, so a second save needs a new page
            ' load.
            btnGuardar.Visible = False
            btnVolver.Visible = True
            lblNoAccionTratamiento.Visible = False
            lblDatosAmenaza.Visible = False
        Catch ex As ExceptionLogicaNegocio
            'Muestra mensaje de error
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnVolver.Visible = False
            ' Return skips the rebinding below, so the grid keeps the user's unsaved choices.
            ' Volver is hidden while the error is shown.
            Return
        End Try
        ' The grid is reloaded through the plan id kept in the label since the first load. This
        ' fires RowDataBound again and shows the stored manageability values.
        ConsultarAmenazas(CType(lblIdPlanMejoramientoGeneral.Text, Integer))
    End Sub

    'Esta función se activa para poder editar una acción de tratamiento que ya existe...
    'significa que se está tratando de modificar la acción de tratamiento sobre una amenaza
    Protected Sub gvListaAccionesTratamiento_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAccionesTratamiento.RowCommand
        Dim servicio As ISistemaGestionRiesgosEtapaCuatro

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Try
            ' CommandArgument is the treatment action id. The threat id comes from the hidden
            ' label in the same row of the actions grid.
            If (e.CommandName = "VERACCIONTRATAMIENTO") Then
                Dim idAccionTratamiento As Integer = CInt(e.CommandArgument)
                Dim lnkBtn As LinkButton = CType(e.CommandSource, LinkButton)
                'Cargar el grid view row con la informacion de los datos leidos
                Dim gvr As GridViewRow = CType(lnkBtn.NamingContainer, GridViewRow)
                Dim lblIdEstudioAmenaza As Label = CType(gvr.FindControl("lblIdEstudioAmenaza"), Label)
                idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
                ' Response.Redirect with its default arguments ends the request by throwing
                ' ThreadAbortException. The ExceptionLogicaNegocio handler below does not catch
                ' it.
                Response.Redirect("EditarAccionTratamientoCumplControles.aspx" + "?IdAccionTratamiento=" + CStr(idAccionTratamiento) + "&IdEstudioAmenaza=" + CStr(idEstudioAmenaza) + "&IdEmpresa=" + lblIdEmpresa.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    'Adiciona acciones de tratamiento
    Protected Sub btnAdicionarAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarAT.Click
        ' CInt throws if the label is empty. The label is filled by the VERACCIONEST command,
        ' which is also where this button is made visible.
        idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        Response.Redirect("EditarAccionTratamientoCumplControles.aspx" + "?IdPlanMejoramientoAmenaza=" + CStr(idPlanMejoramientoAmenaza) + "&IdEmpresa=" + lblIdEmpresa.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids come from the labels, so they are empty in the query string if the first load
        ' did not receive them.
        Response.Redirect("PasosPlanTratamientoSGR.aspx" + "?IdEmpresa=" + lblIdEmpresa.Text + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub
End Class
