Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls
''' <summary>
''' Shows one improvement-plan threat at a time with its effectiveness and risk state, lists its
''' treatment actions, and saves the two selections. The ids only survive between postbacks as the
''' text of hidden labels.
''' </summary>
Public Class EjecutarPlanSeguimientoCumplControles
    Inherits BasePage
    ''' <summary>
    ''' These id fields start at zero on every request. On first load they are set from the query
    ''' string and service lookups, and Page_Load then copies them back from the labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' On first load the order matters. idEmpresa must be set before ConsultarEfectividades and
        ' ConsultarEstadosRiesgo use it. Both dropdowns must be bound before CargarAmenaza sets
        ' their SelectedValue.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))

                CargarNombreEmpresa(idEmpresa)
                ConsultarEfectividades()
                ConsultarEstadosRiesgo()
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                ' consultarEstudioAuditado writes lblIdEstudio and returns that label's text. When
                ' no study row comes back, the label keeps whatever text it already had.
                idEstudio = CInt(consultarEstudioAuditado(idPlanAuditoria))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If
            ' CargarAmenaza runs before ConsultarAmenazas because it sets
            ' idPlanMejoramientoGeneral from the threat row. ConsultarAmenazas then lists the
            ' threats of that general plan. ConsultarAmenazas calls CargarAmenaza and
            ' ConsultarAccionesTratamiento again itself.
            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = CInt(Request("IdPlanMejoramientoAmenaza"))

                CargarAmenaza(idPlanMejoramientoAmenaza)

                'begin VSTS 20905
                ConsultarAccionesTratamiento(idPlanMejoramientoAmenaza)

                'end VSTS 20905

                'begin VSTS 21090
                ConsultarAmenazas()
                ' CargarAmenaza has already put this id in lblIdPlanMejoramientoAmenaza, and
                ' ConsultarAmenazas selects it from there when it is non-zero. So this line sets
                ' the same value again.
                drpAmenazas.SelectedValue = CStr(idPlanMejoramientoAmenaza)
                'end VSTS 21090
            Else
                ' Without a threat id, the general plan is looked up from idEstudio, so
                ' IdPlanAuditoria must have been supplied. The function sets the field itself, so
                ' its return value is not needed. ConsultarAmenazas then shows the dropdown's
                ' default item unless the threat label already holds a non-zero id.
                ConsultarIdPlanMejoramientoGeneral()

                'begin VSTS 20905:
                ConsultarAmenazas()
                'end VSTS 20905
            End If

            'cargar variables de session desde la pagina
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
            lblIdPlanMejoramientoGeneral.Text = CStr(idPlanMejoramientoGeneral)
            lblIdPlanMejoramientoAmenaza.Text = CStr(idPlanMejoramientoAmenaza)
        End If
        'Siempre cargar variables de session desde la pagina
        If lblIdEmpresa.Text <> "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        ' Along with the IdEmpresa line above, these lines restore the fields on every request,
        ' postbacks included. A label left empty leaves its field at zero.
        If lblIdEstudio.Text <> "" Then idEstudio = CInt(lblIdEstudio.Text)
        If lblIdPlanMejoramientoGeneral.Text <> "" Then idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        ' lblIdPlanAuditoria only has text when IdPlanAuditoria was in the first request, so
        ' otherwise the redirects pass 0.
        If lblIdPlanAuditoria.Text <> "" Then idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the first row, so the company must exist.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub
    ''' <summary>
    ''' Returns the label text as Object, and the caller converts it with CInt. The side effect on
    ''' lblIdEstudio is what keeps the study id across postbacks.
    ''' </summary>
    Protected Function consultarEstudioAuditado(ByVal idPlanAuditoria As Integer) As Object
        Dim auditoriaSGR As IAuditoriaSGR
        Dim dsEstudioAuditoria As DsEstudioAuditoria

        auditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        dsEstudioAuditoria = auditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)

        If dsEstudioAuditoria.TblEstudioAuditoria.Count > 0 Then
            lblIdEstudio.Text = CStr(dsEstudioAuditoria.TblEstudioAuditoria(0).idEstudio)
        End If
        Return lblIdEstudio.Text
    End Function
    ''' <summary>
    ''' Binds the effectiveness options for the company and then adds an empty entry. When a threat
    ''' has no saved effectiveness, CargarAmenaza selects the value "", which relies on that entry.
    ''' </summary>
    Private Sub ConsultarEfectividades()
        Dim dsEfectividadTratamiento As DsEfectividadTratamiento

        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        dsEfectividadTratamiento = configuracionElementoSGR.ConsultarEfectividadAccionesTratamiento(idEmpresa)

        drpEfectividades.DataSource = dsEfectividadTratamiento
        drpEfectividades.DataTextField = dsEfectividadTratamiento.TblEfectividadTratamiento.EfectividadColumn.ColumnName
        drpEfectividades.DataValueField = dsEfectividadTratamiento.TblEfectividadTratamiento.idEfectividadColumn.ColumnName
        drpEfectividades.DataBind()
        WebCambios.adicionaVacioADropDown(drpEfectividades)
    End Sub
    ''' <summary>
    ''' Same pattern as ConsultarEfectividades, for risk states. The empty entry is what
    ''' CargarAmenaza selects when no state is saved.
    ''' </summary>
    Private Sub ConsultarEstadosRiesgo()
        Dim dsEstadoRiesgo As DsEstadoRiesgo

        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        dsEstadoRiesgo = configuracionElementoSGR.ConsultarEstadoRiesgo(idEmpresa)

        drpEstadosRiesgo.DataSource = dsEstadoRiesgo
        drpEstadosRiesgo.DataTextField = dsEstadoRiesgo.TblEstadoRiesgo.EstadoRiesgoColumn.ColumnName
        drpEstadosRiesgo.DataValueField = dsEstadoRiesgo.TblEstadoRiesgo.idEstadoRiesgoColumn.ColumnName
        drpEstadosRiesgo.DataBind()
        WebCambios.adicionaVacioADropDown(drpEstadosRiesgo)
    End Sub
    ''' <summary>
    ''' Reads row 0 of the lookup for idEstudio with the fixed second argument 1. It updates both
    ''' the label and the field, so the ConsultarAmenazas call that follows uses this plan.
    ''' </summary>
    Private Function ConsultarIdPlanMejoramientoGeneral() As Integer
        Dim dsPlanMejoramientoGeneral As DsPlanMejoramientoGeneral

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        sistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)

        dsPlanMejoramientoGeneral = sistemaGestionRiesgosEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, 1)
        lblIdPlanMejoramientoGeneral.Text = CStr(dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral)
        idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        Return CInt(lblIdPlanMejoramientoGeneral.Text)
    End Function
    Private Sub ConsultarAmenazas()


        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ' Syncs the label with the field before querying, so the general plan id survives even if
        ' no threat is loaded afterwards.
        lblIdPlanMejoramientoGeneral.Text = CStr(idPlanMejoramientoGeneral)

        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        dsPlanMejoramientoAmenaza = auditoriaSGR.ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles(idPlanMejoramientoGeneral)

        drpAmenazas.DataSource = dsPlanMejoramientoAmenaza
        drpAmenazas.DataTextField = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.estado_descripcionAmenazaColumn.ColumnName
        drpAmenazas.DataValueField = dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.idPlanMejoramientoAmenazaColumn.ColumnName
        drpAmenazas.DataBind()
        If lblIdPlanMejoramientoAmenaza.Text <> "" AndAlso lblIdPlanMejoramientoAmenaza.Text <> "0" Then
            drpAmenazas.SelectedValue = lblIdPlanMejoramientoAmenaza.Text
        End If

        ' Whatever ends up selected drives the details and the actions grid. With no preselection,
        ' that is the dropdown's default item.
        idPlanMejoramientoAmenaza = CInt(drpAmenazas.SelectedValue)

        CargarAmenaza(idPlanMejoramientoAmenaza)
        ConsultarAccionesTratamiento(idPlanMejoramientoAmenaza)

    End Sub
    ''' <summary>
    ''' Loads row 0 of the threat and selects its saved effectiveness and risk state, using the
    ''' empty entry when a value is 0. It takes the general plan id from the row. It then puts the
    ''' page into edit mode: Guardar is shown, while Modificar and the success message are hidden.
    ''' </summary>
    Private Sub CargarAmenaza(ByVal idPlanMejoramientoAmenaza As Integer)
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        sistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        lblIdPlanMejoramientoAmenaza.Text = CStr(idPlanMejoramientoAmenaza)
        dsPlanMejoramientoAmenaza = sistemaGestionRiesgosEtapaCuatro.ConsultarAmenazaEnEjecutarSeguimiento(idPlanMejoramientoAmenaza)


        ' An id of 0 means no effectiveness has been recorded yet. For example, idEfectividad = 3
        ' selects "3", and 0 selects "".
        If dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad <> 0 Then
            drpEfectividades.SelectedValue = CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad)
        Else
            drpEfectividades.SelectedValue = ""
        End If

        If dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo <> 0 Then
            drpEstadosRiesgo.SelectedValue = CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo)
        Else
            drpEstadosRiesgo.SelectedValue = ""
        End If

        ' Because the general plan comes from the threat row, a threat id in the query string is
        ' enough to fix the plan that ConsultarAmenazas lists.
        lblIdPlanMejoramientoGeneral.Text = CStr(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idPlanMejoramientoGeneral)
        idPlanMejoramientoGeneral = CInt(lblIdPlanMejoramientoGeneral.Text)
        lblEfectividad.Visible = True
        drpEfectividades.Visible = True
        lblEstadoRiesgo.Visible = True
        drpEstadosRiesgo.Visible = True
        btnGuardar.Visible = True
        btnModificar.Visible = False
        lblExito.Visible = False

    End Sub
    ''' <summary>
    ''' Rebinds the actions grid on every call, so it always reflects the currently loaded threat.
    ''' It also records the threat id in its label.
    ''' </summary>
    Private Sub ConsultarAccionesTratamiento(ByVal idPlanMejoramientoAmenaza As Integer)
        Dim dsAccionTratamiento As DsAccionTratamiento

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        sistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        lblIdPlanMejoramientoAmenaza.Text = CStr(idPlanMejoramientoAmenaza)

        dsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)

        gvListaAcciones.DataSource = dsAccionTratamiento
        gvListaAcciones.DataBind()

        gvListaAcciones.Visible = True

    End Sub


    ''' <summary>
    ''' Load runs before this event, so idEmpresa and idPlanAuditoria have already been restored
    ''' from the labels. The command argument is passed on as IdAccionTratamiento.
    ''' </summary>
    Protected Sub gvListaAcciones_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        Dim indice As Integer
        Try
            If e.CommandName = "SELECCIONAR_ESTADO" Then
                indice = CInt(e.CommandArgument)
                Response.Redirect("SeleccionarEstadoAccionMejCumplControles.aspx?" _
                & "IdAccionTratamiento=" & CStr(indice) _
                & "&IdEmpresa=" & idEmpresa _
                & "&IdPlanAuditoria=" & idPlanAuditoria)

            End If
        Catch exLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads this page for the current threat through the IdPlanMejoramientoAmenaza branch of
    ''' Page_Load. That brings the Guardar button back for another edit.
    ''' </summary>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        Response.Redirect("EjecutarPlanSeguimientoCumplControles.aspx?" _
                & "IdPlanMejoramientoAmenaza=" & CStr(idPlanMejoramientoAmenaza) _
                & "&IdEmpresa=" & idEmpresa _
                & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    ''' <summary>
    ''' Builds a new one-row dataset holding the threat id and the two selections. An empty
    ''' selection is saved as 0, matching how CargarAmenaza reads 0 as unset. A dropdown with no
    ''' selected index leaves its column untouched.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        sistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)

        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        dsPlanMejoramientoAmenaza = New DsPlanMejoramientoAmenaza
        dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)

        ' The threat id comes from the label, not the field, so it is the one shown when the page
        ' was last rendered.
        dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)

        If drpEfectividades.SelectedIndex > -1 Then
            If drpEfectividades.SelectedValue.Trim <> "" Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad = CInt(drpEfectividades.SelectedValue)
            Else
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEfectividad = 0
            End If
        End If
        If drpEstadosRiesgo.SelectedIndex > -1 Then
            If drpEstadosRiesgo.SelectedValue.Trim <> "" Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo = CInt(drpEstadosRiesgo.SelectedValue)
            Else
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(0).idEstadoriesgo = 0
            End If
        End If

        Try
            ' After a successful save, ConsultarAmenazas rebinds the threat list so the state text
            ' in each item is refreshed. It then reloads the same threat through the label.
            sistemaGestionRiesgosEtapaCuatro.GuardarEfectividadYEstadoRiesgo(dsPlanMejoramientoAmenaza)

            'begin VSTS 20905:
            ConsultarAmenazas()
            'end VSTS 20905
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            ' These lines must come after ConsultarAmenazas, because its CargarAmenaza call shows
            ' Guardar and hides lblExito. Moving them earlier would undo the success state.
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True

        Catch exln As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exln)
            ' On a business-logic error nothing is rebound, so the user's selections stay on
            ' screen for another attempt.
            btnGuardar.Visible = True

        End Try
    End Sub

    ''' <summary>
    ''' Reloads details and actions for the newly chosen threat. CargarAmenaza updates the labels,
    ''' so later postbacks use this threat.
    ''' </summary>
    Protected Sub drpAmenazas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAmenazas.SelectedIndexChanged
        idPlanMejoramientoAmenaza = CInt(drpAmenazas.SelectedValue)
        CargarAmenaza(idPlanMejoramientoAmenaza)
        ConsultarAccionesTratamiento(idPlanMejoramientoAmenaza)
    End Sub

    ''' <summary>
    ''' Returns to the steps page with the company and audit plan restored in Page_Load. A missing
    ''' audit plan is sent as 0.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PasosPlanTratamientoSGR.aspx?" _
                & "IdEmpresa=" & idEmpresa _
                & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub


End Class
