Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.Comunes.ExceptionHandling
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

''' <summary>
''' Lists a study's scenarios and, for the scenario picked, its threats. Query-string ids are copied
''' into labels so that postback handlers can read them again. Selecting a threat sends the user on
''' to the evaluation page.
''' </summary>
Public Class ListarAmenazasPorEscenario
    Inherits BasePage

    ''' <summary>
    ''' Shared fields hold one value for the whole application, not one per request or per user.
    ''' They are written only on a first load, and only when the matching label has text.
    ''' </summary>
    Public Shared idEmpresa As Integer
    Public Shared idEstudio As Integer

    Private idEstudioAmenaza As Integer
    Private idEstudioEscenario As Integer
    ''' <summary>
    ''' Instance fields start fresh on every request. actualizarEstado is first set by
    ''' obtenerNombreEmpresaAndEstudio and then narrowed in CargarEscenarios, so it only means
    ''' something within a single first load.
    ''' </summary>
    Private actualizarEstado As Boolean

#Region "EventosPagina"

    ''' <summary>
    ''' All loading happens on the first request. Postbacks rely on the labels and on the grids'
    ''' view state to keep ids and rows.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of each request so that errors from an earlier postback are not
        ' shown again.
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                lblIdEmpresa.Text = Request.Item("IdEmpresa")
            End If

            If Not IsNothing(Request.Item("IdEstudio")) Then
                lblIdEstudio.Text = Request.Item("IdEstudio")
                ' The order matters: this call sets actualizarEstado, the relation update follows,
                ' and CargarEscenarios then reads the flag when binding the scenarios.
                obtenerNombreEmpresaAndEstudio(lblIdEstudio.Text)

                ActualizarRelacionAmenazaControlEnEscenario(lblIdEstudio.Text)

                'carga los escenarios
                CargarEscenarios(lblIdEstudio.Text)

            End If

            ' An idEstudioEscenario in the query string opens that scenario's threats directly.
            ' This runs after the scenario grid has been bound.
            If Not IsNothing(Request.Item("idEstudioEscenario")) Then
                VerAmenazas(Request.Item("idEstudioEscenario"))
            End If

            If lblIdEmpresa.Text <> "" Then
                ' The label text is converted to Integer implicitly. Empty text is skipped by the
                ' check above.
                idEmpresa = lblIdEmpresa.Text
            End If

            If lblIdEstudio.Text <> "" Then
                idEstudio = lblIdEstudio.Text
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads only the first row of the returned study table, so the service must return at least
    ''' one row. An unfinished study turns actualizarEstado on.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim _servicioSGR As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = _servicioSGR.CargarEstudio(idEstudio)

        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa

        'MIGRACION 11G
        If Not dsEstudio.TblEstudio.Item(0).terminado Then
            ' The flag is only ever turned on here. For a finished study it keeps its default of
            ' False.
            actualizarEstado = True
        End If

    End Sub


#End Region

#Region "Metodos"

    ''' <summary>
    ''' Works out the final actualizarEstado and passes it, with the study id, to the service that
    ''' returns the scenarios to bind.
    ''' </summary>
    Private Sub CargarEscenarios(ByVal idEstudio As Integer)
        Dim _servicioSGR As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)

        'MIGRACION 11G
        Dim usuario As Sesion
        usuario = Session.Item(WebCambios.DATOS_SESION)

        ' Validacion a quien debe cargar el nuevo estado
        If usuario.IdPerfil <> 6 Then

            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If

        'verificacion del estado anterior
        Dim manEstados As New DaoProceso
        Dim menuEstadoActual As Integer = manEstados.ObtenerMenu("EvaluarProteccionOfrecidaPorControles")

        ' Worked example: if the menu for this step is 5, a last finished state of 4 or 5 keeps
        ' the flag, while 6 clears it. A study already past this step therefore is not asked to
        ' update.
        Dim iEstado As Integer = manEstados.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.AprobadoUno, menuEstadoActual)
        If actualizarEstado AndAlso iEstado <= menuEstadoActual Then
            actualizarEstado = True
        Else
            actualizarEstado = False
        End If

        Dim _dsEstudioEscenario As DsEstudioEscenario
        _dsEstudioEscenario = _servicioSGR.ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(idEstudio, actualizarEstado)
        Me.gvListaEscenarios.DataSource = _dsEstudioEscenario
        Me.gvListaEscenarios.DataBind()
    End Sub


    ''' <summary>
    ''' The id is written to a label because instance fields are lost between requests, and
    ''' gvLitaAmenazas_RowCommand reads it back on the next postback.
    ''' </summary>
    Private Sub VerAmenazas(ByVal EscenarioEstudio As Integer)
        idEstudioEscenario = EscenarioEstudio
        Me.lblIdEstudioEscenario.Text = idEstudioEscenario
        Dim _servicioSGR As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim _dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        _dsEstudioAmenazaEscenario = _servicioSGR.ConsultarAmenazasPorEscenarioConSeleccion(idEstudioEscenario)
        ' When there are no rows, the grid is hidden and a localized message is shown instead.
        If _dsEstudioAmenazaEscenario.Tables(0).Rows.Count <= 0 Then
            gvLitaAmenazas.Visible = False
            Me.lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEscenarioSinSeleccionAmenazas"), New Object() {})
            Me.lblNoAmenaza.Visible = True
        Else
            Me.lblNoAmenaza.Visible = False
            Me.gvLitaAmenazas.DataSource = _dsEstudioAmenazaEscenario
            gvLitaAmenazas.Visible = True
            ' Column index 3 gets a localized header with an asterisk on every bind. Reordering
            ' the columns in the markup changes which header this hits.
            Me.gvLitaAmenazas.Columns(3).HeaderText = GetGlobalResourceObject("Idioma", "lblEvaluacion") & GetGlobalResourceObject("Idioma", "lblAsterisco")
            Me.gvLitaAmenazas.DataBind()
        End If

        ' The scenario caption is refreshed in both branches, so it shows even when there are no
        ' threats.
        obtenerNombreEscenario(idEstudioEscenario)
    End Sub

#End Region

#Region "MetodosGridView"

    ''' <summary>
    ''' CommandArgument must convert to an Integer scenario id. Only ExceptionLogicaNegocio is
    ''' caught and shown; any other exception propagates.
    ''' </summary>
    Protected Sub gvListaEscenarios_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEscenarios.RowCommand
        Try
            If e.CommandName = "VER" Then
                VerAmenazas(CInt(e.CommandArgument))
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the caption as "Scenario: id-description" from the first row returned, so that row
    ''' must exist.
    ''' </summary>
    Protected Sub obtenerNombreEscenario(ByVal idEstudioEscenario As Integer)
        Dim dsEstudioEscenario As DsEstudioEscenario
        Dim _servioSGR As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dsEstudioEscenario = _servioSGR.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)

        Me.lblDatosEscenario.Text = GetGlobalResourceObject("Idioma", "lblEscenario") & ":  " & dsEstudioEscenario.TblEstudioEscenario.Item(0).idEscenario & "-" & dsEstudioEscenario.TblEstudioEscenario.Item(0).descripcionEscenario
        Me.lblDatosEscenario.Visible = True
    End Sub

    ''' <summary>
    ''' A row reads "Yes" only when lblEstado's text equals Boolean.TrueString ("True"). Any other
    ''' text, including empty, reads "No".
    ''' </summary>
    Protected Sub gvListaEscenarios_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaEscenarios.RowDataBound

        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then
            Dim lblEstado As System.Web.UI.WebControls.Label = CType(e.Row.FindControl("lblEstado"), System.Web.UI.WebControls.Label)
            Dim lblTerminado As System.Web.UI.WebControls.Label = CType(e.Row.FindControl("lblTerminado"), System.Web.UI.WebControls.Label)
            If lblEstado.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"), New Object() {})
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"), New Object() {})
            End If
        End If
    End Sub

    ''' <summary>
    ''' The threat id comes from CommandArgument, and the scenario id from the label that
    ''' VerAmenazas filled.
    ''' </summary>
    Protected Sub gvLitaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvLitaAmenazas.RowCommand
        Try
            If (e.CommandName = "VER") Then
                Dim idEstudioAmenaza As Integer = CInt(e.CommandArgument)
                idEstudioEscenario = CInt(Me.lblIdEstudioEscenario.Text)
                ' With its default arguments, Response.Redirect ends the response by raising
                ' ThreadAbortException. That exception is not the caught type, so it is not shown
                ' as a business error.
                Response.Redirect("EvaluarProteccionOfrecida.aspx" + "?" + "IdEstudioAmenaza" + "=" + idEstudioAmenaza.ToString() + "&" + "IdEstudioEscenario" + "=" + idEstudioEscenario.ToString())
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same Yes/No mapping as the scenario grid, but it reads lblEstadoAmenaza.
    ''' </summary>
    Protected Sub gvLitaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvLitaAmenazas.RowDataBound

        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then
            Dim lblEstadoAmenaza As Label = CType(e.Row.FindControl("lblEstadoAmenaza"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            If lblEstadoAmenaza.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"), New Object() {})

            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"), New Object() {})
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the previous step, passing back the ids kept in the labels.
        Response.Redirect("SeleccionControlesNecesarios.aspx" + "?" + "IdEmpresa" + "=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Asks the stage-four service to recompute the study's threat-control relations before the
    ''' scenarios are listed.
    ''' </summary>
    Protected Sub ActualizarRelacionAmenazaControlEnEscenario(ByVal idEstudio As Integer)
        Dim _servioSGR As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        _servioSGR.ActualizarRelacionAmenazaControlEnEscenario(idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Dim valor As String = Me.drpReporte.SelectedValue
        ' The report dropdown values "1" and "2" pick the report page. Any other value does
        ' nothing.
        If valor = CStr(1) Then
            Response.Redirect("~/Reportes/Etapa4/ReporteProteccionExistentePorEscenarioAmenaza.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)
        ElseIf valor = CStr(2) Then
            Response.Redirect("~/Reportes/Etapa4/AmenazasSinControles.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)
        End If
    End Sub

#End Region

End Class
