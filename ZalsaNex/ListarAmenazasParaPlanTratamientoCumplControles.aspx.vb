Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Recursos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

''' <summary>
''' Lists the threats of a compliance-control audit plan's follow-up and lets the user drill into
''' their treatment actions. On first load it reads IdEmpresa and IdPlanAuditoria from the request
''' and resolves the audited study from the audit plan. It then resolves the general improvement
''' plan of type 1 for that study and binds that plan's threats to gvListaAmenazas. Hidden labels
''' carry the identifiers across postbacks, because the Integer fields start at zero on every
''' request. Choosing a threat fills gvAccionesTratamiento with its actions, and choosing an action
''' redirects to the edit page with the company, action and audit plan identifiers.
''' </summary>
Public Class ListarAmenazasParaPlanTratamientoCumplControles
    Inherits BasePage

#Region "CAMPOS"

    ''' <summary>
    ''' These fields hold values for a single request only, since each request gets a new page
    ''' instance, so Page_Load refills idEmpresa and idPlanAuditoria from their labels.
    ''' </summary>
    Dim idEmpresa, idEstudio, idAccionTratamiento, idEstudioAmenaza, idPlanMejoramientoGeneral As Integer
    Dim idPlanMejoramientoAmenaza, idPlanAuditoria As Integer

#End Region


#Region "METODOS DE PAGINA"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of every request so that errors from an earlier
        ' postback do not linger; only the catch blocks in the row command handlers show it again.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Me.idEmpresa)
            End If
            If Not IsNothing(Request.Params("IdPlanAuditoria")) Then
                Me.idPlanAuditoria = Request("IdPlanAuditoria")
                Dim estudioAuditado As String = consultarEstudioAuditado(Me.idPlanAuditoria)
                ' consultarEstudioAuditado returns the text of lblIdEstudio, which stays empty
                ' when no study row is found, so an empty string stops the chain before any grid
                ' is bound.
                If estudioAuditado <> "" Then
                    Me.idEstudio = estudioAuditado
                    ' The 1 passed as tipoPlan selects the plan type; the function also writes the
                    ' label itself, so this assignment stores the same value again.
                    Me.lblIdPlanMejoramientoGeneral.Text = Me.ConsultarIdentificadorPlanMejoramientoGeneral(Me.idEstudio, 1)
                    If Me.lblIdPlanMejoramientoGeneral.Text <> "" Then
                        Me.ConsultarAmenazasParaPlaneacionSeguimiento(Me.lblIdPlanMejoramientoGeneral.Text)
                    End If
                End If
            End If
            Me.lblIdEmpresa.Text = Me.idEmpresa
            Me.lblIdPlanAuditoria.Text = Me.idPlanAuditoria
        End If
        ' On postbacks the fields are zero again, and restoring them from the labels lets
        ' btnVolver and the action grid build URLs with the original company and audit plan; a
        ' parameter absent on first load was stored as "0" and comes back as 0.
        If Not (Me.lblIdEmpresa.Text = "") Then
            Me.idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Not (Me.lblIdPlanAuditoria.Text = "") Then
            Me.idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If
    End Sub


    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaBd As DsEmpresa
        empresaBd = servConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read for the displayed name.
        lblNombreEmpresa.Text = empresaBd.tblEmpresa(0).nombreEmpresa
    End Sub
    Protected Function consultarEstudioAuditado(ByVal idPlanAuditoria As Integer)
        Dim servAuditoriaSGR As IAuditoriaSGR
        servAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim EstudioAuditoria As DsEstudioAuditoria
        EstudioAuditoria = servAuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)

        ' Only the first study row is used; with no rows the label keeps whatever text it already
        ' had.
        If (EstudioAuditoria.TblEstudioAuditoria.Count > 0) Then
            Me.lblIdEstudio.Text = EstudioAuditoria.TblEstudioAuditoria(0).idEstudio
        End If
        Return lblIdEstudio.Text
    End Function


#End Region

#Region "FUNCIONES"

    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, tipoPlan As Integer)
        Dim planGeneral As DsPlanMejoramientoGeneral
        Dim servEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        planGeneral = servEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        ' As with the study lookup, only the first plan row counts, and with none the label keeps
        ' its previous text.
        If (planGeneral.TblPlanMejoramientoGeneral.Count > 0) Then
            Me.lblIdPlanMejoramientoGeneral.Text = planGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
        End If
        Return Me.lblIdPlanMejoramientoGeneral.Text
    End Function

#End Region

#Region "PROCEDIMIENTOS"

    ' Descripcion: Este método muestra los datos de las amenazas
    '              cuando estas son seleccionadas para el plan de tratamiento.
    '
    Private Sub ConsultarAmenazasParaPlaneacionSeguimiento(ByVal idPlanMejoramientoGeneral As Integer)
        Dim amenazasBD As DsEstudioAmenaza
        Dim servAuditoriaSGR As IAuditoriaSGR
        servAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            ' The returned dataset is bound directly; an exception skips binding and visibility,
            ' leaving the grid as it was.
            amenazasBD = servAuditoriaSGR.ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(idPlanMejoramientoGeneral)
            gvListaAmenazas.DataSource = amenazasBD
            gvListaAmenazas.DataBind()
            gvListaAmenazas.Visible = True
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "EVENTOS DEL GRIDVIEW"

    Protected Sub gvListaAmenazas_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim lblSi, lblTerminado As Label
            ' The text of the row's lblColor picks the background of the third cell (index 2);
            ' values other than the four listed leave the default colours, and green also switches
            ' the text to white for contrast.
            Dim estado = lblColor.Text
            Select Case estado
                Case "rojo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Yellow
                Case "naranja"
                    e.Row.Cells(2).BackColor = Drawing.Color.Orange
                Case "verde"
                    e.Row.Cells(2).BackColor = Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = Drawing.Color.White
            End Select
            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)
            ' lblSi holds a Boolean rendered as text, so only "True" shows the localized lblSi
            ' resource and anything else, including an empty value, shows lblNo.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim servEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            If e.CommandName = "VERPLANSEGUIMIENTO" Then
                ' CommandArgument is converted implicitly to Integer; for this command it is the
                ' threat's improvement plan id, kept in a label for later postbacks.
                Dim idPlanMejoramientoAmenaza As Integer = e.CommandArgument
                Me.lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
                Dim dsAccionesBD As DsAccionTratamiento = servEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                ' idEstudioAmenaza comes from the first action; with no actions the label keeps
                ' its previous value while the grid binds empty.
                If (dsAccionesBD.TblAccionTratamiento.Count > 0) Then
                    Me.lblIdEstudioAmenaza.Text = dsAccionesBD.TblAccionTratamiento(0).idEstudioAmenaza
                End If
                gvAccionesTratamiento.DataSource = dsAccionesBD
                gvAccionesTratamiento.DataBind()
                lblInfoGeneral.Text = GetGlobalResourceObject("Idioma", "lblInformacionGeneralAM")
                lblInfoGeneral.Visible = True
                gvAccionesTratamiento.Visible = True
                Dim lblDescripcion As Label
                Dim lblAmenaza As Label
                Dim btnActual As LinkButton
                Dim rowActual As GridViewRow
                ' The clicked LinkButton's NamingContainer is its GridViewRow, so FindControl
                ' reads the id and description labels of that same row; id 12 with description X
                ' yields the resource text, a colon, then "12-X".
                btnActual = CType(e.CommandSource, LinkButton)
                rowActual = btnActual.NamingContainer
                lblAmenaza = CType(rowActual.FindControl("lblIdAmenaza"), Label)
                lblDescripcion = CType(rowActual.FindControl("lblDescripcionAmenaza"), Label)
                Me.lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & lblAmenaza.Text & "-" & lblDescripcion.Text
                lblDatosAmenaza.Visible = True
            End If
        Catch errores As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(errores)
        End Try
    End Sub

#End Region

    Protected Sub gvAccionesTratamiento_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAccionesTratamiento.RowCommand
        Dim servEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            If e.CommandName = "EDITARPLANSEGUIMIENTO" Then
                Dim idPlanMejoramientoAccionTratamiento As Integer = e.CommandArgument
                Me.lblIdAccionTratamiento.Text = idPlanMejoramientoAccionTratamiento
                ' idEmpresa here is the field restored from lblIdEmpresa in Page_Load, while the
                ' audit plan is read straight from its label.
                Response.Redirect("EditarPlanSeguimientoAmenazaCumplControles.aspx?IdEmpresa=" & idEmpresa & "&IdAccionTratamiento=" & idPlanMejoramientoAccionTratamiento & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
                lblInfoGeneral.Visible = True
                gvAccionesTratamiento.Visible = True
            End If
        Catch errores As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(errores)
        End Try
    End Sub


    ' Descripcion: Este método se ejecuta cuando el usuario presiona
    '              el boton "Volver"
    '
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both values come from the fields restored in Page_Load, so a first request without
        ' IdPlanAuditoria sends "0" back.
        Response.Redirect("PasosPlanTratamientoSGR.aspx?IdEmpresa=" + CStr(Me.idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
    End Sub

End Class
