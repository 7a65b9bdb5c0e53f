Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class DiseñarAccionesTratamiento
    Inherits BasePage
#Region "Atributos"

    ''' <summary>
    ''' Every field is reset on each request. Page_Load rebuilds the IDs from the hidden labels and
    ''' idMonitoreo from view state. actualizarEstado is set only during the first load or after a
    ''' save.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAccionTratamiento As Integer
    Private idEstudioAmenaza As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private tipoPlan As Integer
    ''' <summary>
    ''' True only when the loaded study is not finished, or right after a save. ConsultarAmenazas
    ''' forces it to False for profile 6 and then passes it to the threat queries.
    ''' </summary>
    Private actualizarEstado As Boolean
    ''' <summary>
    ''' Points to the scenario label of the row clicked with VERACCIONEST, only while that handler
    ''' runs. Its text is carried to later postbacks in ViewState("IdEstudioEscenario").
    ''' </summary>
    Private lblIdEstudioEscenario As Label
    ''' <summary>
    ''' The study's current monitoring id, used by the stage-seven query and reports. It survives
    ''' postbacks through ViewState("IdMonitoreo").
    ''' </summary>
    Private idMonitoreo As Integer
#End Region

#Region "Metodos de la clase"
    'Carga la pagina y los diferentes rotulos segun el plan
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request so only errors raised by this request are shown.
        ucErroresLN.Visible = False
        btnVolver.Visible = True

        If Not IsPostBack Then
            gvListaAmenazas.Columns(5).Visible = False
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = CInt(Request("TipoPlan"))
            End If
            ' Plan type 4 shows the treatment-action captions and report names. Any other value,
            ' including 0 when TipoPlan is absent, shows the improvement-plan captions and also
            ' the relation report button.
            If tipoPlan = 4 Then
                lblDiseñarAcciones.Visible = True
                lblRuta4.Visible = True
                lblPaso4.Visible = True

                ' Only the texts of the first two report options change here. btnReporte_Click
                ' acts on the selected values "2" and "3".
                drpReportes.Items(0).Text = CType(GetLocalResourceObject("drpAccionesTratamientoEstudio"), String)
                drpReportes.Items(1).Text = CType(GetLocalResourceObject("drpAccionesTratamientoPorArea"), String)
            Else
                drpReportes.Items(0).Text = CType(GetLocalResourceObject("drpAccionesMejoramientoEstudio"), String)
                drpReportes.Items(1).Text = CType(GetLocalResourceObject("drpAccionesMejoramientoPorArea"), String)
                lblDiseñarAccionesMejoramiento.Visible = True
                lblRuta7.Visible = True
                lblPaso7.Visible = True
                btnReporteRelacion.Visible = True
            End If

            ' obtenerNombreEmpresaAndEstudio must run before ConsultarAmenazas, because it sets
            ' idMonitoreo and actualizarEstado, which the threat query reads.
            If Not IsNothing(Request.Params("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
                tipoPlan = CInt(Request("TipoPlan"))
                ' The general plan id comes from the plan-type-specific service. It is kept in a
                ' label so postbacks, such as the refresh after a save, can reuse it.
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, tipoPlan)
                idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
                ConsultarAmenazas(idPlanMejoramientoGeneral)

            End If

            ' Stores the IDs in hidden labels. Without this, postbacks would see 0 for company,
            ' study and plan type, since the fields reset on every request.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblTipoPlan.Text = tipoPlan

        End If

        ' Runs on every request, after the first-load block, so the event handlers that fire later
        ' see the stored values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblTipoPlan.Text <> "" Then
            tipoPlan = CInt(lblTipoPlan.Text)
        End If

        If lblIdPlanMejoramientoGeneral.Text <> "" Then
            idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        End If

        ' idMonitoreo is not in a label, so it is restored from the view state written by
        ' obtenerNombreEmpresaAndEstudio.
        If ViewState("IdMonitoreo") IsNot Nothing Then
            idMonitoreo = CInt(ViewState("IdMonitoreo"))
        End If

    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        ' Reads only the first study row, so an unknown study throws on the index. It sets
        ' actualizarEstado to True for an unfinished study but never back to False; the field's
        ' per-request default handles that.
        Dim data As DsEstudio
        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        data = sgrEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = data.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = data.TblEstudio(0).nombreEmpresa
        idMonitoreo = data.TblEstudio(0).idMonitoreoActual
        ViewState("IdMonitoreo") = idMonitoreo
        If data.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    'Consulta el identificador Plan Mejoramiento General dependiendo del:
    ' identificador del Estudio
    ' Tipo del Plan de Mejoramiento
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)

        ' Plan type 4 asks the stage-four service. Other types ask the stage-seven monitoring
        ' variant. Both services are resolved on every call. The first returned plan id is written
        ' to the label and returned as text, and the caller converts it with CInt.
        Dim dataSet As DsPlanMejoramientoGeneral
        Dim sgrEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)

        If tipoPlan = 4 Then
            dataSet = sgrEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        Else
            dataSet = sgrEtapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan)
        End If

        lblIdPlanMejoramientoGeneral.Text = dataSet.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral

        Return lblIdPlanMejoramientoGeneral.Text
    End Function

    Private Sub ConsultarAmenazas(ByVal idPlanMejoramientoGeneral As Integer)

        Dim sgrEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim dataSet As DsEstudioAmenaza
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 always gets False. For other profiles, the If/Else only keeps the current
        ' value of actualizarEstado.
        If datosSesion.IdPerfil <> 6 Then
            If actualizarEstado = True Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        Try
            ' The stage-four query needs only the plan. The stage-seven query also takes company,
            ' study and monitoring, so those fields must already be set.
            If tipoPlan = 4 Then
                dataSet = sgrEtapaCuatro.ConsultarAmenazasQueRequierenManejoRiesgo(idPlanMejoramientoGeneral, actualizarEstado)
            Else
                dataSet = sgrEtapaSiete.ConsultarAmenazasQueRequierenMitigacionDelRiesgo(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, actualizarEstado)
            End If

            ' Columns 3 and 6 get localized headers with an asterisk. Column 6 changes only for
            ' plan 4 or PlanMitigacionRiesgos; any other plan keeps the markup header.
            If dataSet.TblEstudioAmenaza.Count > 0 Then
                gvListaAmenazas.DataSource = dataSet
                With gvListaAmenazas
                    Dim manejabilidad As String = CType(GetGlobalResourceObject("Idioma", "lblManejabilidad") & GetGlobalResourceObject("Idioma", "lblAsterisco"), String)
                    .Columns(3).HeaderText = manejabilidad
                    If tipoPlan = 4 Then
                        Dim accionesTratamiento As String = CType(GetGlobalResourceObject("Idioma", "lblAccionesAsociadas") & GetGlobalResourceObject("Idioma", "lblAsterisco"), String)
                        .Columns(6).HeaderText = accionesTratamiento
                    ElseIf tipoPlan = Enumerados.TipoPlan.PlanMitigacionRiesgos Then
                        Dim accionesTratamiento As String = CType(GetGlobalResourceObject("Idioma", "lblAccionesMejoramiento") & GetGlobalResourceObject("Idioma", "lblAsterisco"), String)
                        .Columns(6).HeaderText = accionesTratamiento

                    End If
                End With
                gvListaAmenazas.DataBind()
            Else
                ' When no threats come back, a message is shown and the save, add and report
                ' buttons are hidden, so no action can run against an empty list.
                lblDatosAmenaza.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblAmenazasConPEapropiada"), String))
                lblDatosAmenaza.Visible = True
                btnAdicionarAT.Visible = False
                btnGuardar.Visible = False
                btnReporteEstudio.Visible = False
                btnReporteRelacion.Visible = False
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The manageability service is resolved on every row event, including header and footer rows,
    ''' although only data rows use it.
    ''' </summary>
    Protected Sub gvListaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        Dim configuracionElementosSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)

            ' Colours cell 2 from the row's colour label. Green gets white text and the others
            ' black; an unknown value leaves the cell's default colours.
            Select Case lblColor.Text

                Case "rojo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Red
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black

                Case "amarillo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black

                Case "naranja"
                    e.Row.Cells(2).BackColor = Drawing.Color.Orange
                    e.Row.Cells(2).ForeColor = Drawing.Color.Black

                Case "verde"
                    e.Row.Cells(2).BackColor = Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = Drawing.Color.White
            End Select

            Dim lblIdManejabilidad As Label = CType(e.Row.FindControl("lblIdManejabilidad"), Label)
            Dim gvr As GridViewRow = CType(e.Row.Cells(3).NamingContainer, GridViewRow)
            Dim drpManejabilidadRiesgo As DropDownList = CType(gvr.FindControl("drpManejabilidadRiesgo"), DropDownList)

            ' The options are queried once per data row, using idEmpresa. That field is already
            ' set by the time either call to ConsultarAmenazas binds the grid.
            Dim manejabilidadRiesgoResidual As DsManejabilidadRiesgoResidual = configuracionElementosSGR.ConsultarManejabilidadRiesgoResidual(idEmpresa)
            drpManejabilidadRiesgo.DataSource = manejabilidadRiesgoResidual
            drpManejabilidadRiesgo.DataValueField = manejabilidadRiesgoResidual.TblManejabilidadRiesgoResidual.idManejabilidadColumn.ColumnName
            drpManejabilidadRiesgo.DataTextField = manejabilidadRiesgoResidual.TblManejabilidadRiesgoResidual.ManejabilidadColumn.ColumnName
            drpManejabilidadRiesgo.DataBind()
            ' Called after DataBind, so the binding does not discard the entry it adds.
            WebCambios.adicionaVacioADropDown(drpManejabilidadRiesgo)

            ' Selects the stored manageability id. The empty Catch swallows the error raised when
            ' that id is not among the options, leaving the dropdown on its default.
            If lblIdManejabilidad.Text <> "" Then
                Try
                    drpManejabilidadRiesgo.SelectedValue = lblIdManejabilidad.Text
                Catch ex As Exception

                End Try
            End If

            Dim si As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim terminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            ' The label holds a Boolean as text. Only "True" shows the localized yes; anything
            ' else, including empty, shows no.
            If si.Text = Boolean.TrueString Then
                terminado.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblSi"), String))
            Else
                terminado.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNo"), String))
            End If

        End If

    End Sub

    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim dataSet As DsEstudioAmenaza
        Dim sgrEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim sgrEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        lblExito.Visible = False

        Try
            ' Plan 4 lists only the scenarios with a protection different from the appropriate
            ' one. Other plans list every scenario of the threat. Either way, the actions grid and
            ' the add button are hidden.
            If e.CommandName = "VERESCENARIOS" Then
                Dim idEstudioAmenaza As Integer = CInt(e.CommandArgument)
                Dim dataSetEscenario As DsEstudioAmenazaEscenario
                dataSetEscenario = Nothing
                If tipoPlan = 4 Then
                    dataSetEscenario = sgrEtapaCuatro.ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(idEstudioAmenaza)
                Else
                    dataSetEscenario = sgrEtapaCuatro.ConsultarEscenariosAsociadosAmenaza(idEstudioAmenaza)
                End If

                gvListaEscenarios.DataSource = dataSetEscenario
                gvListaEscenarios.DataBind()
                gvListaEscenarios.Visible = True
                gvListaAccionesTratamiento.Visible = False
                btnAdicionarAT.Visible = False
                lblNoAccionTratamiento.Visible = False

                dataSet = sgrEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
                lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & CStr(dataSet.TblEstudioAmenaza.Item(0).idAmenaza) & "-" & dataSet.TblEstudioAmenaza.Item(0).descripcionAmenaza
                lblDatosAmenaza.Visible = True


            ElseIf e.CommandName = "VERACCIONEST" Then
                ' The command argument is the plan-threat id, not the study-threat id. It is
                ' stored in a label so btnAdicionarAT_Click can use it on a later postback.
                lblNoAccionTratamiento.Visible = False

                Dim idPlanMejoramientoAmenaza As Integer = CInt(e.CommandArgument)
                lblIdPlanMejoramientoAmenaza.Text = CStr(idPlanMejoramientoAmenaza)
                Dim dataSetAccionesTratamiento As DsAccionTratamiento = sgrEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)

                ' The study-threat id is read from the clicked row through the link's naming
                ' container, because the command argument already carries the plan-threat id.
                Dim lbl As LinkButton = CType(e.CommandSource, LinkButton)
                Dim gvr As GridViewRow = CType(lbl.NamingContainer, GridViewRow)

                Dim lblEstudioAmenazaFila As Label = CType(gvr.FindControl("lblIdEstudioAmenaza"), Label)
                idEstudioAmenaza = CInt(lblEstudioAmenazaFila.Text)
                lblIdEstudioEscenario = CType(gvr.FindControl("lblIdEstudioEscenario"), Label)
                ' If the row has no scenario label, the view state keeps whatever scenario id a
                ' previous click stored.
                If lblIdEstudioEscenario IsNot Nothing Then
                    ViewState("IdEstudioEscenario") = lblIdEstudioEscenario.Text
                End If

                ' With no actions, the message is chosen by plan type. The add button is still
                ' shown, so the first action can be created.
                If dataSetAccionesTratamiento.Tables(0).Rows.Count <= 0 Then

                    gvListaAccionesTratamiento.Visible = False
                    If tipoPlan = 4 Then
                        lblNoAccionTratamiento.Text = String.Format(CStr(GetLocalResourceObject("lblNoExisteAccionesTratamiento")))
                    Else
                        lblNoAccionTratamiento.Text = String.Format(CStr(GetLocalResourceObject("lblNoExisteAccionesMejoramiento")))
                    End If

                    lblNoAccionTratamiento.Visible = True
                    btnAdicionarAT.Visible = True
                Else

                    ' Header texts for columns 1 and 6 are chosen by plan type before binding, so
                    ' the bound grid uses them.
                    gvListaAccionesTratamiento.DataSource = dataSetAccionesTratamiento
                    With gvListaAccionesTratamiento
                        Dim actratamiento, accionesAsociadas As String
                        If tipoPlan = 4 Then
                            actratamiento = CType(GetGlobalResourceObject("Idioma", "lblDescripcionAccionT"), String)
                            accionesAsociadas = CType(GetGlobalResourceObject("Idioma", "lblAccionesAsociadas"), String)

                            .Columns(1).HeaderText = actratamiento
                            .Columns(6).HeaderText = accionesAsociadas
                        Else
                            actratamiento = CType(GetGlobalResourceObject("Idioma", "lblDescripcionAccionM"), String)
                            accionesAsociadas = CType(GetGlobalResourceObject("Idioma", "lblAccionesMejoramiento"), String)

                            .Columns(1).HeaderText = actratamiento
                            .Columns(6).HeaderText = accionesAsociadas
                        End If
                    End With

                    gvListaAccionesTratamiento.DataBind()
                    gvListaAccionesTratamiento.Visible = True
                    gvListaEscenarios.Visible = False
                    btnAdicionarAT.Visible = True
                End If
                ' The threat caption is refreshed in both branches, from the study-threat id read
                ' from the row.
                dataSet = sgrEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
                lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & CStr(dataSet.TblEstudioAmenaza.Item(0).idAmenaza) & "-" & dataSet.TblEstudioAmenaza.Item(0).descripcionAmenaza
                lblDatosAmenaza.Visible = True
                gvListaEscenarios.Visible = False
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaAccionesTratamiento_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAccionesTratamiento.RowCommand
        Dim sgrEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Try

            ' The edit link passes the action, its study threat, the plan type and the scenario
            ' id. The scenario id is empty text if no VERACCIONEST click ever stored one.
            If e.CommandName = "VERACCIONTRATAMIENTO" Then
                Dim idAccionTratamiento As Integer = CInt(e.CommandArgument)
                Dim lbl As LinkButton = CType(e.CommandSource, LinkButton)
                Dim gvr As GridViewRow = CType(lbl.NamingContainer, GridViewRow)
                Dim lblEstudioAmenazaFila As Label = CType(gvr.FindControl("lblIdEstudioAmenaza"), Label)
                idEstudioAmenaza = CInt(lblEstudioAmenazaFila.Text)
                Response.Redirect("EditarAccionTratamiento.aspx?IdAccionTratamiento=" & CStr(idAccionTratamiento) & "&IdEstudioAmenaza=" & CStr(idEstudioAmenaza) & "&TipoPlan=" & CStr(tipoPlan) & "&idEstudioEscenario=" & CStr(ViewState("IdEstudioEscenario")))

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        ' Builds one row per data row of the threat grid. count is always the index of the row
        ' just added, because both branches increment it.
        Dim dataSet As New DsPlanMejoramientoAmenaza
        Dim count As Integer = 0
        Dim manejabilidad As Integer
        For Each item As GridViewRow In gvListaAmenazas.Rows
            If item.RowType = DataControlRowType.DataRow Then
                Dim lblIdPlanMejoramientoAmenaza As Label = CType(item.FindControl("lblIdPlanMejoramientoAmenaza"), Label)

                Dim lblIdManejabilidad As Label = CType(item.FindControl("lblIdManejabilidad"), Label)
                Dim drpManejabilidadRiesgo As DropDownList = CType(item.FindControl("drpManejabilidadRiesgo"), DropDownList)

                dataSet.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dataSet.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)

                ' For example, three rows with the second dropdown left blank give rows 0–2. Row 1
                ' keeps its plan-threat id, and its manageability is set to Nothing, the default
                ' of the column's type.
                If drpManejabilidadRiesgo.SelectedValue <> "" Then
                    manejabilidad = CInt(drpManejabilidadRiesgo.SelectedValue)
                    dataSet.TblPlanMejoramientoAmenaza.Item(count).idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
                    dataSet.TblPlanMejoramientoAmenaza.Item(count).idManejabilidad = manejabilidad
                    count += 1
                Else
                    dataSet.TblPlanMejoramientoAmenaza.Item(count).idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
                    dataSet.TblPlanMejoramientoAmenaza.Item(count).idManejabilidad = Nothing
                    count += 1
                End If
            End If
        Next
        Dim sgrEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Try
            ' The save always goes through the stage-four service, whatever the plan type.
            sgrEtapaCuatro.GuardarManejabilidadRiesgoDeAmenaza(dataSet)
            actualizarEstado = True
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnVolver.Visible = False
            Exit Sub
        End Try
        ' Reloads the list from the saved data. actualizarEstado is True here, unless the profile
        ' check in ConsultarAmenazas turns it off.
        ConsultarAmenazas(idPlanMejoramientoGeneral)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Plan 4 returns to the residual-risk management plan page; other types return to the
        ' mitigation plan page. Company, study and plan type come from the restored fields.
        If tipoPlan = 4 Then
            Response.Redirect("PlanManejoRiesgoResidual.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&TipoPlan=" & CStr(tipoPlan))
        Else
            Response.Redirect("PlanMitigacionRiesgos.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&TipoPlan=" & CStr(tipoPlan))
        End If
    End Sub

    Protected Sub btnAdicionarAT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarAT.Click
        ' Reads the plan-threat id that the VERACCIONEST command stored. That branch is what shows
        ' this button, and an empty label would make CInt throw.
        idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        Response.Redirect("EditarAccionTratamiento.aspx?IdPlanMejoramientoAmenaza=" & CStr(idPlanMejoramientoAmenaza) & "&IdEstudio=" & CStr(idEstudio) & "&TipoPlan=" & CStr(tipoPlan))
    End Sub


    Protected Sub btnReporteRelacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporteRelacion.Click
        ' Runs only for plans other than 4. Only those plans show the button, and this report also
        ' needs the monitoring id.
        If tipoPlan <> 4 Then
            idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
            Response.Redirect("../Reportes/Etapa7/ReporteAmenazasQueRequierenAccionesDeMejoramiento.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&IdplanMejoramientoGeneral=" & CStr(idPlanMejoramientoGeneral) & "&IdMonitoreo=" & CStr(idMonitoreo))
        End If
    End Sub


    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Value "2" opens the per-study actions report and "3" the report grouped by area. The
        ' stage-seven versions also get idMonitoreo. Any other value does nothing.
        Dim reporte As String = drpReportes.SelectedValue
        If reporte = CStr(2) Then
            If tipoPlan = 4 Then
                Response.Redirect("../Reportes/Etapa4/ReporteAccionesTratamiento.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&IdplanMejoramientoGeneral=" & CStr(idPlanMejoramientoGeneral))

            Else
                Response.Redirect("../Reportes/Etapa7/ReporteAccionesTratamientoEtapa7.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&IdplanMejoramientoGeneral=" & CStr(idPlanMejoramientoGeneral) & "&idMonitoreo=" & CStr(idMonitoreo))

            End If
        ElseIf reporte = CStr(3) Then
            If tipoPlan = 4 Then
                Response.Redirect("../Reportes/Etapa4/ReporteAccionesTratamientoAgrupadasPorArea.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&IdPlanMejoramientoGeneral=" & CStr(idPlanMejoramientoGeneral))
            Else
                Response.Redirect("../Reportes/Etapa7/ReporteAccionesMejoraAgrupadasPorArea.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio) & "&IdPlanMejoramientoGeneral=" & CStr(idPlanMejoramientoGeneral) & "&idMonitoreo=" & CStr(idMonitoreo))

            End If
        End If

    End Sub

    Private Sub gvListaAmenazas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvListaAmenazas.SelectedIndexChanged
        ' Highlights the selected threat row. The colour applies only to the current render.
        gvListaAmenazas.SelectedRow.BackColor = System.Drawing.Color.Navy
        gvListaAmenazas.SelectedRow.ForeColor = System.Drawing.Color.White

    End Sub
#End Region

End Class
