Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Lists a company's control records in a grid, with search by code or description, paging, edit,
''' delete, add, report and back navigation. On first load only, the query-string ids are copied
''' into labels, whose text survives postbacks through view state, and the company id may be
''' replaced by one looked up from the study record. On every request, Page_Load then turns the
''' label text back into the integer fields, before any click or grid handler runs. Each handler
''' picks its redirect by context, in a fixed order: a threat-study id first, then PasoCuatroUno,
''' otherwise a plain company link. Business services are fetched from LocalizadorServicios each
''' time they are needed.
''' </summary>
Public Class ListarControles
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on each request and hold values only after Page_Load copies them
    ''' back from the labels, so handlers must not run before Load.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idEstudioAmenaza As Integer
    Dim idEstudioEscenario As Integer
    Dim pasoCuatroUno As Integer
    Dim idEstudio As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' IdEmpresa is optional here, because the threat branch below replaces it with the
            ' company stored on the study record.
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            lblIdEstudio.Text = Request("IdEstudio")
            ' Threat-study context: the query values are converted to Integer implicitly, so a
            ' non-numeric value raises an exception.
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                Me.idEstudioAmenaza = Request("IdEstudioAmenaza")
                Me.idEstudioEscenario = Request("IdEstudioEscenario")
                lblIdEstudioAmenaza.Text = Me.idEstudioAmenaza

                ' The lookup already writes lblIdEmpresa and lblIdEstudio itself; its return value
                ' is the same company id as text.
                lblIdEmpresa.Text = ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(Me.idEstudioAmenaza)

                lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")
                lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
            End If

            ' Step-four context: the lookup is called for its side effect of rewriting
            ' lblIdEmpresa and lblIdEstudio, so idEstudio is read from the label after that
            ' rewrite.
            If Not IsNothing(Request.Params("PasoCuatroUno")) Then

                Me.pasoCuatroUno = Request.Params("PasoCuatroUno")
                ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(Me.pasoCuatroUno)
                Me.idEstudio = lblIdEstudio.Text
                lblPasoCuatroUno.Text = Request.Params("PasoCuatroUno")
                btnReporte.Visible = False 'Se oculta debido a que el estudio no se ha completado completamente
                btnCargarDatos.Visible = False 'Se oculta debido a que el estudio no se ha completado completamente
            End If

            ' By this point lblIdEmpresa must hold a number, because converting an empty text to
            ' Int32 throws. Permisos runs last, so for some profiles it also hides btnCargarDatos,
            ' on top of the step-four hiding above.
            LlenarDatosControles(lblIdEmpresa.Text)
            CargarNombreEmpresa(lblIdEmpresa.Text)
            Permisos()
        End If


        ' This runs on postbacks too, before event handlers, and it restores the ids the handlers
        ' use to build redirect links. With an empty label the field keeps its default of zero.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            Me.idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
        If lblIdEstudioEscenario.Text <> "" Then
            Me.idEstudioEscenario = lblIdEstudioEscenario.Text
        End If
        If lblPasoCuatroUno.Text <> "" Then
            Me.pasoCuatroUno = lblPasoCuatroUno.Text
        End If
    End Sub

    ''' <summary>
    ''' Only profiles 6 and 3 are changed here. Profile 3 may add controls only when a study id is
    ''' present, and every other profile keeps the button states set in markup. The session must
    ''' already hold a Sesion object.
    ''' </summary>
    Private Sub Permisos()
        Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case sesion.IdPerfil
            Case 6
                btnAgregarControl.Enabled = False
                btnCargarDatos.Visible = False
            Case 3
                btnAgregarControl.Enabled = Not lblIdEstudio.Text = ""
                btnCargarDatos.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Reads the first row of the company table, so a company that returns no rows raises an
    ''' exception.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim nombreEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = (nombreEmpresa.tblEmpresa(0).nombreEmpresa)
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object holding the company id text. Besides
    ''' returning it, it overwrites lblIdEmpresa and lblIdEstudio from the first study row.
    ''' </summary>
    Public Function ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(ByVal IdEstudioAmenaza As Integer)
        Dim servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Dim amenaza = servicio.ConsultarEstudioAmenazaPoridEstudioAmenaza(IdEstudioAmenaza)

        lblIdEmpresa.Text = amenaza.TblEstudioAmenaza(0).idEmpresa
        lblIdEstudio.Text = amenaza.TblEstudioAmenaza(0).idEstudio

        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' An empty result hides the grid and shows the localized "lblNoExiste" text from the Idioma
    ''' global resources instead.
    ''' </summary>
    Private Sub LlenarDatosControles(ByVal idEmpresa As Int32)
        Dim servicio As IConfiguracionElementoSGR
        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim elementos As DsControl = servicio.ConsultarControlesPorEmpresa(idEmpresa)

        If elementos.Tables(0).Rows.Count > 0 Then
            gvListaControles.DataSource = elementos
            gvListaControles.DataBind()
            gvListaControles.Visible = True
            lblNoControl.Visible = False
        Else
            gvListaControles.Visible = False
            lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoControl.Visible = True
        End If
    End Sub

    'evento que se producira al hacer clic en el grid en algun icono
    Protected Sub gvListaControles_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaControles.RowCommand
        ' CommandArgument carries the key of the clicked row's control. Response.Redirect ends the
        ' request by throwing ThreadAbortException, which the business-exception Catch does not
        ' trap. Because of this, each later redirect runs only when no earlier branch matched.
        Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim Control, idUsuario As Integer
        idUsuario = sesion.IdUsuario
        Dim servicio As IConfiguracionElementoSGR
        Try
            If e.CommandName = "EDITAR" Then
                'se recoje el valor clave del elemento en que hemos hecho clic
                Control = CType(e.CommandArgument, Integer)
                ' A threat-study link passes the threat and scenario ids on to the editor, so the
                ' editor can send the user back into that study flow.
                If lblIdEstudioAmenaza.Text <> "" Then
                    Me.idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
                    Response.Redirect("EditarControl.aspx?IdControl=" + CStr(Control) +
                                      "&IdEstudioAmenaza=" + CStr(Me.idEstudioAmenaza) +
                                      "&IdEstudioEscenario=" + CStr(Me.idEstudioEscenario) +
                                      "&IdEstudio=" + lblIdEstudio.Text)

                ElseIf lblPasoCuatroUno.Text <> "" Then
                    Response.Redirect("EditarControl.aspx?IdControl=" + CStr(Control) +
                                    "&IdEmpresa=" + CStr(Me.idEmpresa) +
                                    "&PasoCuatroUno=" + lblPasoCuatroUno.Text +
                                    "&IdEstudio=" + lblIdEstudio.Text)
                End If

                Response.Redirect("EditarControl.aspx?IdControl=" + CStr(Control) +
                                  "&IdEmpresa=" + CStr(Me.idEmpresa) +
                                  "&IdEstudio=" + lblIdEstudio.Text)

            ElseIf e.CommandName = "ELIMINAR" Then
                ' After deleting, the page reloads itself with the same context query, so the grid
                ' is rebuilt by a fresh first load.
                Control = CType(e.CommandArgument, Integer)
                servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                servicio.EliminarControl(Control, idUsuario)

                If lblIdEstudioAmenaza.Text <> "" Then
                    Response.Redirect("ListarControles.aspx?IdEstudioAmenaza=" + CStr(Me.idEstudioAmenaza) +
                                      "&IdEstudioEscenario=" + CStr(Me.idEstudioEscenario) +
                                      "&IdEstudio=" + lblIdEstudio.Text)

                ElseIf lblPasoCuatroUno.Text <> "" Then
                    Response.Redirect("ListarControles.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                                      "&PasoCuatroUno=" + lblPasoCuatroUno.Text +
                                            "&IdEstudio=" + lblIdEstudio.Text)
                End If
                Response.Redirect("ListarControles.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                                  "&IdEstudio=" + lblIdEstudio.Text)

            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown, in the error user control. Any other
            ' exception propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try
    End Sub

    'evento que se produce al cambiar de pagina
    Protected Sub gvControles_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging
        ' While a search is active, paging reruns the search, so the new index applies to the
        ' filtered rows. For example, with "descripcion" and "bomba" selected, clicking page 2
        ' sets PageIndex to 1 and rebinds the matching controls only. Otherwise the full company
        ' list is reloaded.
        If rblCriterio.SelectedValue <> "" AndAlso txtCriterio.Text <> "" Then
            gvListaControles.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Return
        End If
        Dim servicio As IConfiguracionElementoSGR
        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim control As DsControl = servicio.ConsultarControlesPorEmpresa(idEmpresa)

        gvListaControles.PageIndex = e.NewPageIndex
        gvListaControles.DataSource = control
        gvListaControles.DataBind()
    End Sub

    ''' <summary>
    ''' Uses the same precedence as the grid edit command: threat study first, then step four, then
    ''' the plain company link.
    ''' </summary>
    Protected Sub btnAgregarControl_Click(sender As Object, e As EventArgs) Handles btnAgregarControl.Click
        If lblIdEstudioAmenaza.Text <> "" Then
            Me.idEstudioAmenaza = lblIdEstudioAmenaza.Text
            Response.Redirect("EditarControl.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                              "&IdEstudioAmenaza=" + CStr(Me.idEstudioAmenaza) +
                              "&IdEstudioEscenario=" + CStr(Me.idEstudioEscenario) +
                              "&IdEstudio=" + lblIdEstudio.Text)
        ElseIf lblPasoCuatroUno.Text <> "" Then
            Response.Redirect("EditarControl.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                              "&PasoCuatroUno=" + lblPasoCuatroUno.Text +
                              "&IdEstudio=" + lblIdEstudio.Text)
        End If
        Response.Redirect("EditarControl.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                          "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' The back target depends on context: the protection-evaluation page for a threat study, the
    ''' necessary-controls page for step four, otherwise the SGR elements page.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        If lblIdEstudioAmenaza.Text <> "" Then
            Response.Redirect("..\SistemaGestionRiesgos\EvaluarProteccionOfrecida.aspx?" +
                        "&IdEstudioAmenaza=" + CStr(Me.idEstudioAmenaza) +
                              "&IdEstudioEscenario=" + CStr(Me.idEstudioEscenario) +
                              "&IdEstudio=" + lblIdEstudio.Text)
        ElseIf lblPasoCuatroUno.Text <> "" Then
            Response.Redirect("..\SistemaGestionRiesgos\IdentificarControlesNecesarios.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                              "&IdEstudio=" + lblIdEstudio.Text)
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" + CStr(Me.idEmpresa) +
                          "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    'Evento que se generara al hacer click sobre el boton Buscar
    Protected Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        ' The grid is rebound only when a criterion is selected. With no selection, nothing is
        ' changed.
        Dim servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim elementos As DsControl

        If rblCriterio.SelectedValue = "codigo" Then
            Dim Identificador As Integer
            ' TryParse keeps text such as "12a" away from the service: that case shows the
            ' invalid-code message and hides the grid. "12" goes on to search by identifier within
            ' the current company.
            If Integer.TryParse(txtCriterio.Text, Identificador) Then

                Identificador = CType(txtCriterio.Text, Integer)
                elementos = servicio.BuscarControlPorIdentificador(Identificador, idEmpresa)
                If elementos.Tables(0).Rows.Count > 0 Then
                    gvListaControles.DataSource = elementos
                    gvListaControles.DataBind()
                    gvListaControles.Visible = True
                    lblNoControl.Visible = False
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaControles.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoControl.Visible = True
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaControles.Visible = False

            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' The description text is passed as typed, including an empty string.
            Dim criterio As String = txtCriterio.Text

            elementos = servicio.BuscarControlPorDescripcion(idEmpresa, criterio)
            If elementos.Tables(0).Rows.Count > 0 Then
                gvListaControles.DataSource = elementos
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                lblNoControl.Visible = False
                lblCodigoNoValido.Visible = False
            Else
                gvListaControles.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoControl.Visible = True
            End If
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' The report receives the company id restored in Page_Load and the study id held in the
        ' label.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteControles.aspx?IdEmpresa=" + CStr(Me.idEmpresa) + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    Protected Sub btnCargarDatos_Click(sender As Object, e As EventArgs) Handles btnCargarDatos.Click
        ' Sends the user to the generic upload page with the table name fixed to Control.
        Response.Redirect("CargarDatos.aspx?Tabla=Control")
    End Sub

    ''' <summary>
    ''' For profiles 3 and 6, each data row's delete link is disabled and its client-side click
    ''' script is removed. The template must contain a LinkButton with the ID lnkEliminar, or the
    ''' cast yields Nothing.
    ''' </summary>
    Private Sub gvListaControles_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = DirectCast(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Select Case sesion.IdPerfil
                Case 3, 6
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
            End Select
        End If
    End Sub
End Class
