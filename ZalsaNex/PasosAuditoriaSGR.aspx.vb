Imports Comunes
Imports LogicaNegocio
Partial Public Class PasosAuditoriaSGR
    Inherits BasePage

#Region "Propiedades"
    ''' <summary>
    ''' Holds the company id for this request only; Page_Load fills it from the query string on the
    ''' first request and from lblIdEmpresa on postbacks, since page fields do not survive between
    ''' requests.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Audit type chosen by the caller: 1, 2 or 3 select a plan type and title, and any other value
    ''' gets the third title but loads no plan. It is restored from lblOpcion on every postback.
    ''' </summary>
    Private opcion As Integer
    Private idPlanAuditoria As Integer
#End Region

#Region "Eventos Pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Runs before ConsultarExistenciaAuditoria, so when no plan exists the links that
            ' method disables stay disabled even for the profiles this call enables.
            ValidarPermiso()
            If Not IsNothing(Request("Opcion")) Then
                ' opcion must be set before ConsultarExistenciaAuditoria below, because that
                ' lookup branches on it.
                opcion = CInt(Request("Opcion"))
                lblOpcion.Text = opcion
            End If
            If Not IsNothing(Request("IdEmpresa")) Then

                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ConsultarExistenciaAuditoria(idEmpresa)
                lblIdEmpresa.Text = idEmpresa

            End If
        End If

        ' Hidden labels carry the ids across postbacks; each event handler relies on these two
        ' restores happening first.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblOpcion.Text <> "" Then
            opcion = CInt(lblOpcion.Text)
        End If

        ' All three branches set the same navigation URLs; only the title resource differs (1 uses
        ' lblAuditoriaSGR, 2 uses lblAuditoriaRERO, anything else uses lblAuditoriaBCP).
        If opcion = 1 Then
            imgPlaneacion.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa
            imgVerificarCumplimiento.PostBackUrl = "ImportarRERO.aspx?Tabla=EventoOperativo&IdEmpresa=" & idEmpresa
            imgNormas.PostBackUrl = "ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa
            lblTitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaSGR"))

        ElseIf opcion = 2 Then
            imgPlaneacion.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa
            imgVerificarCumplimiento.PostBackUrl = "ImportarRERO.aspx?Tabla=EventoOperativo&IdEmpresa=" & idEmpresa
            imgNormas.PostBackUrl = "ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa
            lblTitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaRERO"))

        Else
            imgPlaneacion.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa
            imgVerificarCumplimiento.PostBackUrl = "ImportarRERO.aspx?Tabla=EventoOperativo&IdEmpresa=" & idEmpresa
            imgNormas.PostBackUrl = "ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa
            lblTitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaBCP"))

        End If

    End Sub

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Profiles 1, 6, 11 and 12 get the planning, execution and follow-up links enabled. Other
    ''' profiles keep whatever the markup sets, and lnkComunicResult is not touched here.
    ''' </summary>
    Private Sub ValidarPermiso()
        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Select Case sesionActual.IdPerfil
            Case 1, 6, 11, 12
                lnkPlaneacion.Enabled = True
                lnkEjecucion.Enabled = True
                lnkSeguimiento.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the company dataset returned for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim configEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmpresa = configEmpresa.CargarEmpresa(idEmpresaConsulta)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Loads the current plan of the audit type in opcion and sets the page to match. Estado 1
    ''' shows the audit date. Estado 2 also shows the opening form. With no row, only the form shows
    ''' and all four stage links are disabled.
    ''' </summary>
    Private Sub ConsultarExistenciaAuditoria(ByVal idEmpresa As Integer)
        Dim planAudit As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlaneacionAuditoria), Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria)
        Dim dsPlanAudit As Com.Alvozo.LogicaNegocio.DsPlanAuditoria = Nothing

        If opcion = 1 Then
            dsPlanAudit = planAudit.CargarAuditoriaActual(idEmpresa, 1)

        Else
            If opcion = 2 Then
                dsPlanAudit = planAudit.CargarAuditoriaActual(idEmpresa, 2)

            Else
                If opcion = 3 Then
                    dsPlanAudit = planAudit.CargarAuditoriaActual(idEmpresa, 3)

                End If
            End If
        End If

        If dsPlanAudit.TblPlanAuditoria.Count <> 0 Then
            ' Stores the plan id in a label so the stage links can pass it on after postbacks.
            lblIdPlanAuditoria.Text = dsPlanAudit.TblPlanAuditoria(0).idPlanAuditoria
            If dsPlanAudit.TblPlanAuditoria(0).estado = 1 Then
                tdAuditoriaActual.Visible = True
                lblFechaAuditoria.Text = WebCambios.ObtenerFechaComoCadenaSinHora(dsPlanAudit.TblPlanAuditoria(0).fechaAuditoria)

            End If
            If dsPlanAudit.TblPlanAuditoria(0).estado = 2 Then
                tdAuditoriaActual.Visible = True
                tblAbrirAuditoria.Visible = True
                lblFechaAperturaAuditoria.Text = WebCambios.ObtenerFechaComoCadenaSinHora(dsPlanAudit.TblPlanAuditoria(0).fechaAuditoria)
                LlenarListaFecha()
            End If

        Else
            tblAbrirAuditoria.Visible = True
            LlenarListaFecha()
            lnkPlaneacion.Enabled = False
            lnkEjecucion.Enabled = False
            lnkComunicResult.Enabled = False
            lnkSeguimiento.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the date choices as the helper's entry followed by the calendar's current date.
    ''' Text and value are both that date converted to a string. Insert at index 1 relies on the
    ''' helper leaving at least one item in the list.
    ''' </summary>
    Private Sub LlenarListaFecha()
        WebCambios.adicionaVacioADropDown(Me.drpFechaAuditoria)
        Dim item As New System.Web.UI.WebControls.ListItem(cdFechaAperAuditoria.TodaysDate, cdFechaAperAuditoria.TodaysDate)
        drpFechaAuditoria.Items.Insert(1, item)
    End Sub
#End Region

#Region "Eventos Componentes"
    Protected Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        ' The selected date is rejected only when it is earlier than the calendar's today, so
        ' today itself is accepted.
        Dim fechaActual As Date = cdFechaAperAuditoria.TodaysDate
        Dim fechaSeleccionada As Date = drpFechaAuditoria.SelectedValue

        If fechaSeleccionada < fechaActual Then
            lblFechaNoValida.Visible = True
            Exit Sub
        End If

        Dim planAudit As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlaneacionAuditoria), Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria)
        Dim dsPlanAudit As New Com.Alvozo.LogicaNegocio.DsPlanAuditoria
        ' Builds a single new plan row with id 0, which is passed to AbrirNuevaAuditoria. The
        ' service returns the new id.
        dsPlanAudit.TblPlanAuditoria.AddTblPlanAuditoriaRow(dsPlanAudit.TblPlanAuditoria.NewTblPlanAuditoriaRow())
        dsPlanAudit.TblPlanAuditoria(0).idPlanAuditoria = 0
        dsPlanAudit.TblPlanAuditoria(0).idEmpresa = idEmpresa
        dsPlanAudit.TblPlanAuditoria(0).fechaAuditoria = fechaSeleccionada
        dsPlanAudit.TblPlanAuditoria(0).estado = 1
        dsPlanAudit.TblPlanAuditoria(0).auditoriaActual = True
        ' tipoAuditoria mirrors opcion for 1 to 3. Any other opcion leaves it unset.
        If opcion = 1 Then
            dsPlanAudit.TblPlanAuditoria(0).tipoAuditoria = 1
        Else
            If opcion = 2 Then
                dsPlanAudit.TblPlanAuditoria(0).tipoAuditoria = 2
            Else
                If opcion = 3 Then
                    dsPlanAudit.TblPlanAuditoria(0).tipoAuditoria = 3
                End If
            End If
        End If

        Try
            ' The returned id replaces the label value, so later link clicks point at the newly
            ' opened plan.
            Me.idPlanAuditoria = planAudit.AbrirNuevaAuditoria(dsPlanAudit)
            lblIdPlanAuditoria.Text = idPlanAuditoria
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblProcesoCierreFinalizado"))
            lblExito.Visible = True
            tblAbrirAuditoria.Visible = False
            tdAuditoriaActual.Visible = True
            lblFechaAperturaAuditoria.Text = fechaSeleccionada


        Catch exLogicaNeg As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(exLogicaNeg)
            Exit Sub
        End Try
        ' Re-queries so the page reflects the saved plan (estado 1 shows its date). lnkPlaneacion
        ' is then enabled for every profile, undoing the disabling done when no plan existed.
        ConsultarExistenciaAuditoria(idEmpresa)
        lnkPlaneacion.Enabled = True

    End Sub

    ''' <summary>
    ''' Restores the list to its blank entry plus today's date and hides the save and cancel buttons
    ''' until a new calendar pick.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        drpFechaAuditoria.Items.Clear()
        LlenarListaFecha()
        drpFechaAuditoria.Visible = True
        btnGuardar.Visible = False
        btnCancelar.Visible = False
    End Sub

    ''' <summary>
    ''' Choosing in the list only opens the calendar; the real date comes from
    ''' cdFechaAperAuditoria_SelectionChanged.
    ''' </summary>
    Protected Sub drpFechaAuditoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drpFechaAuditoria.SelectedIndexChanged
        cdFechaAperAuditoria.Visible = True
    End Sub

    ''' <summary>
    ''' Replaces the list with the blank entry and the picked date, then selects it so btnGuardar
    ''' reads it. It also clears any earlier invalid-date warning.
    ''' </summary>
    Protected Sub cdFechaAperAuditoria_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaAperAuditoria.SelectionChanged
        drpFechaAuditoria.Items.Clear()
        WebCambios.adicionaVacioADropDown(Me.drpFechaAuditoria)

        Dim item As New System.Web.UI.WebControls.ListItem(cdFechaAperAuditoria.SelectedDate, cdFechaAperAuditoria.SelectedDate)
        drpFechaAuditoria.Items.Insert(1, item)

        drpFechaAuditoria.SelectedValue = cdFechaAperAuditoria.SelectedDate
        cdFechaAperAuditoria.Visible = False
        drpFechaAuditoria.Visible = True
        btnGuardar.Visible = True
        btnCancelar.Visible = True
        lblFechaNoValida.Visible = False
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaPrincipalAuditoria.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkPlaneacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPlaneacion.Click
        ' If no plan was loaded, lblIdPlanAuditoria is empty and IdPlanAuditoria goes out blank.
        Response.Redirect("PlaneacionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & opcion)


    End Sub

    Protected Sub lnkEjecucion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEjecucion.Click
        ' Only audit type 1 navigates. For other opcion values the click posts back without
        ' redirecting. The three stage links share one target page and pass Opcion 1, 2 or 3 to
        ' pick the stage, independent of this page's opcion.
        If opcion = 1 Then
            Response.Redirect("../AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 1)
        End If

    End Sub

    ''' <summary>
    ''' Same target as lnkEjecucion_Click, with Opcion 2 in the query string.
    ''' </summary>
    Protected Sub lnkComunicResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkComunicResult.Click
        If opcion = 1 Then
            Response.Redirect("../AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 2)
        End If

    End Sub

    ''' <summary>
    ''' Same target again, with Opcion 3 in the query string.
    ''' </summary>
    Protected Sub lnkSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSeguimiento.Click
        If opcion = 1 Then
            Response.Redirect("../AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 3)
        End If

    End Sub
#End Region

End Class
