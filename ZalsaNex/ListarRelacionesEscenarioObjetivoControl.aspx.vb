Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class ListarRelacionesEscenarioObjetivoControl
    Inherits BasePage

    ''' <summary>
    ''' Label text is kept in view state across postbacks, so the hidden id labels (escenario type,
    ''' empresa, estudio) carry the query-string values into later requests, where the integer
    ''' fields below are rebuilt from them.
    ''' </summary>
    Protected WithEvents lblIdEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblMensajeBorrado As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelEscAplicacionObjCtrl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelEscTIObjCtrl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelEscITObjCtrl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelEscObjCtrl As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDescripcionEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoRelacion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaRelEscenarioObjetivo As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnEstablecerRelacion As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields start at 0 on every request; Page_Load refills them from the id labels so the
    ''' button and grid handlers can use them on postbacks.
    ''' </summary>
    Dim idTipoEscenario As Integer
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden again on every request, so an error shown by RowCommand only
        ' stays visible for the response that raised it.
        Me.ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEscenario")) Then
                Me.LlenarDatosEscenarioObjetivo(CInt(Request.Item("IdEscenario")))
                ' The scenario's own type is stored first; if an IdEstudio is present,
                ' ObtenerTipoEscenarioPorIdEstudio below overwrites it with the study's type, so
                ' the study takes precedence.
                Me.lblIdTipoEscenario.Text = Me.ObtenerDatosEscenario(CInt(Request.Item("IdEscenario")))
            End If

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' When IdEmpresa is absent, idEmpresa stays 0 and lblIdEmpresa becomes "0", which
                ' later parses back to 0.
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If
            lblIdEmpresa.Text = idEmpresa

            lblIdEstudio.Text = Request.Item("IdEstudio")

            If Not lblIdEstudio.Text = "" Then
                ' CInt throws if IdEstudio is present but not numeric.
                ObtenerTipoEscenarioPorIdEstudio(CInt(Me.lblIdEstudio.Text))
            End If

            Permisos()

        End If

        ' Runs on postbacks too, reading the type saved in the label on the first load.
        If Not lblIdTipoEscenario.Text = "" Then
            idTipoEscenario = CInt(Me.lblIdTipoEscenario.Text)
        End If

        ' Type 1, 2 or 3 each shows its own heading and breadcrumb label; any other value,
        ' including 0 when no type was found, shows only the generic heading.
        If idTipoEscenario = 1 Then

            lblRelEscAplicacionObjCtrl.Visible = True
            lblRuta1.Visible = True

        ElseIf idTipoEscenario = 2 Then

            lblRelEscTIObjCtrl.Visible = True
            lblRuta2.Visible = True

        ElseIf idTipoEscenario = 3 Then

            lblRelEscITObjCtrl.Visible = True
            lblRuta3.Visible = True

        Else

            Me.lblRelEscObjCtrl.Visible = True

        End If

        If Not Me.lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Not Me.lblIdEstudio.Text = "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

    End Sub

    ''' <summary>
    ''' The Administrador case deliberately leaves the button as it is. Profiles not listed also
    ''' keep the button's default state.
    ''' </summary>
    Private Sub Permisos()

        ' Assumes the session entry exists; a missing entry makes datosSesion Nothing and the
        ' Select fails.
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case datosSesion.IdPerfil
            Case PerfilUsuario.Administrador

            Case PerfilUsuario.AdministradorCliente

                Me.btnEstablecerRelacion.Enabled = False

            Case PerfilUsuario.UsuarioRegistrador

                ' A registrador may only create relations inside a study. For example, IdEstudio
                ' "5" enables the button, while a missing IdEstudio disables it.
                Me.btnEstablecerRelacion.Enabled = Not Me.lblIdEstudio.Text = ""

        End Select

    End Sub

    Private Sub LlenarDatosEscenarioObjetivo(ByVal idEscenario As Integer)

        Dim escenariosObjService As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim tblEscenarioObjetivo As DsEscenarioObjetivo
        tblEscenarioObjetivo = escenariosObjService.ConsultarRelacionEscenarioObjetivo(idEscenario)

        ' An empty result hides the grid and shows the localized "does not exist" message instead.
        If tblEscenarioObjetivo.Tables(0).Rows.Count <= 0 Then
            Me.gvListaRelEscenarioObjetivo.Visible = False
            Me.lblNoRelacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoRelacion.Visible = True
        Else
            Me.gvListaRelEscenarioObjetivo.DataSource = tblEscenarioObjetivo
            Me.gvListaRelEscenarioObjetivo.DataBind()
            gvListaRelEscenarioObjetivo.Visible = True
            Me.lblNoRelacion.Visible = False
        End If

        ' The returned type is discarded here; the call is made only so the scenario description
        ' label is filled.
        ObtenerDatosEscenario(idEscenario)

    End Sub

    Private Function ObtenerDatosEscenario(ByVal IdEscenario As Integer) As Integer

        Dim servicio As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim ds As DsEscenario
        ds = servicio.CargarEscenario(IdEscenario)

        ' Only the first row is read, so the scenario must exist; an empty table throws.
        lblDescripcionEscenario.Text = ":  " + ds.TblEscenario(0).descripcionEscenario
        Return ds.TblEscenario(0).idTipoEscenario

    End Function

    Protected Sub gvListaRelEscenarioObjetivo_RowCommand(ByVal sender As Object, _
                                              ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) _
                                              Handles gvListaRelEscenarioObjetivo.RowCommand

        ' The query string is read again because idEscenario is not kept in a field.
        Dim idEscenario As Integer = CInt(Request.Item("IdEscenario"))

        Try
            If e.CommandName = "ELIMINAR" Then
                ' The row's CommandArgument is expected to hold the relation id.
                Dim idRelacion = CInt(e.CommandArgument)

                Dim configuracionObjService As IConfiguracionElementoSGR = _
                    LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

                configuracionObjService.EliminarRelacionEscenarioObjetivo(idRelacion)

                If Not Me.lblIdEstudio.Text = "" AndAlso Not Me.lblIdEstudio.Text = "0" Then
                    ' Response.Redirect(url) ends the response, so the redirect after this block
                    ' runs only when the study label is empty or "0". For example, lblIdEstudio
                    ' "0" builds "...&IdEstudio=0" from the label text.
                    Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?IdEmpresa=" & idEmpresa & "&IdEscenario=" & idEscenario & "&IdEstudio=" & idEstudio)
                End If

                ' The redirect reloads the page as a first load, so the grid is queried again
                ' without the deleted row.
                Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?IdEscenario=" & idEscenario & "&IdEmpresa=" & Request.Item("IdEmpresa") & "&IdEstudio=" & Me.lblIdEstudio.Text)

            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaRelEscenarioObjetivo_PageIndexChanging(ByVal sender As Object, _
                                     ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) _
                                     Handles gvListaRelEscenarioObjetivo.PageIndexChanging

        ' The grid has no stored data source on postback, so changing pages queries the relations
        ' again and rebinds at the new index.
        Dim idEscenario As Integer = CInt(Request.Item("IdEscenario"))

        Dim servicio As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim tblEscObj As DsEscenarioObjetivo
        tblEscObj = servicio.ConsultarRelacionEscenarioObjetivo(idEscenario)

        gvListaRelEscenarioObjetivo.PageIndex = e.NewPageIndex
        gvListaRelEscenarioObjetivo.DataSource = tblEscObj
        gvListaRelEscenarioObjetivo.DataBind()

    End Sub

    Protected Sub btnEstablecerRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstablecerRelacion.Click
        Dim idEscenario As Integer = CInt(Request.Item("IdEscenario"))
        ' Same two-branch redirect as after a delete: a real study id uses the parsed fields,
        ' otherwise the raw label and query values are passed on.
        If Not Me.lblIdEstudio.Text = "" AndAlso Not Me.lblIdEstudio.Text = "0" Then
            Response.Redirect("EstablecerRelEscenarioObjetivo.aspx?IdEmpresa=" & idEmpresa & "&IdEscenario=" & idEscenario & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("EstablecerRelEscenarioObjetivo.aspx?IdEscenario=" & idEscenario & "&IdEmpresa=" & Request.Item("IdEmpresa") & "&IdEstudio=" & Me.lblIdEstudio.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        If Not Me.lblIdEstudio.Text = "" AndAlso Not Me.lblIdEstudio.Text = "0" Then
            ' idTipoEscenario comes from the label, so when a study was given it is the study's
            ' type rather than the scenario's.
            Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario & "&IdEstudio=" & idEstudio)
        End If

        Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario & "&IdEstudio=" & Me.lblIdEstudio.Text)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicio.CargarEmpresa(idEmpresa)
        ' Reads the first row only; an empresa id with no row throws.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub ObtenerTipoEscenarioPorIdEstudio(ByVal idEstudio As Integer)

        Dim servicioSGR As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioSGR.CargarEstudio(idEstudio)

        ' The study's idTipoEstudio is used directly as the scenario type id, so both must share
        ' the same 1, 2 and 3 codes that Page_Load checks.
        Me.lblIdTipoEscenario.Text = CStr(dsEstudio.TblEstudio(0).idTipoEstudio)

    End Sub

    Private Sub gvListaRelEscenarioObjetivo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaRelEscenarioObjetivo.RowDataBound

        ' Header, footer and pager rows are skipped because only data rows contain the delete
        ' link.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = CType(e.Row.FindControl("lnkEliminarRelacion"), LinkButton)

            Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
            Select Case datosSesion.IdPerfil
                ' These two profiles see the delete link but cannot use it. Clearing OnClientClick
                ' also removes the link's client-side script, so nothing runs when it is clicked.
                Case PerfilUsuario.UsuarioRegistrador, PerfilUsuario.AdministradorCliente

                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""

            End Select
        End If

    End Sub

End Class
