Imports System.Data
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio

Partial Public Class PlanearSeguimientoAccionTratamiento
    Inherits BasePage

    ''' <summary>
    ''' The page object is rebuilt on every request, so these fields start at zero each time.
    ''' Page_Load refills idEmpresa, idEstudio and tipoPlan from hidden labels, which carry the
    ''' values across postbacks. The other fields are only set during the first load's chain of
    ''' calls, or not at all.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idAccionTratamiento As Integer
    Dim tipoPlan As Integer
    Dim idEstudioAmenaza As Integer
    Dim idPlanMejoramientoGeneral As Integer
    Dim idPlanMejoramientoAmenaza As Integer
    ''' <summary>
    ''' Stays False unless obtenerNombreEmpresaAndEstudio finds the study not finished. The two
    ''' amenaza queries then read it and may clear it for profile 6, before passing it to the
    ''' service as the update flag.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Error panel and "no info" label are reset on every request, so messages from an earlier
        ' postback do not linger.
        ucErroresLN.Visible = False
        btnVolver.Visible = True

        lblNoInfo.Visible = False

        If Not IsPostBack Then

            ' On first load the query string is the only source of ids; the values are copied into
            ' labels at the end of this block for later postbacks.
            lblIdEstudio.Text = Request("IdEstudio")
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
            End If

            ' tipoPlan 4 shows the Etapa4 route and step labels, and any other value shows the
            ' Etapa7 ones. lblRutaEtapa7's visibility is later used by
            ' gvListaAmenazas_RowDataBound to tell the two modes apart.
            If tipoPlan = 4 Then
                lblPlanearSeguimiento.Visible = True
                lblRutaEtapa4.Visible = True
                lblPasoEtapa4.Visible = True
            Else
                lblPlaneacionMejoramiento.Visible = True
                lblRutaEtapa7.Visible = True
                lblPasoEtapa7.Visible = True
            End If

            If Not lblIdEstudio.Text = "" Then

                ' The study must be loaded first. It sets actualizarEstado and lblIdMonitoreo,
                ' which both amenaza queries below depend on.
                idEstudio = lblIdEstudio.Text
                obtenerNombreEmpresaAndEstudio(idEstudio)

                tipoPlan = Request("TipoPlan")
                ' The function writes the label itself and also returns its text; the returned
                ' text is then parsed into the field used for the amenaza query.
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, tipoPlan)
                idPlanMejoramientoGeneral = lblIdPlanMejoramientoGeneral.Text
                ' Value 4 goes through the EtapaCuatro service, and any other value through the
                ' EtapaSiete query, which also needs the company, study and monitoring ids.
                If tipoPlan = 4 Then
                    'consultar las amenazas que se escogieron
                    ConsultarAmenazas(idPlanMejoramientoGeneral)

                Else
                    ConsultarAmenazasPlanMejoramiento(idPlanMejoramientoGeneral)
                End If

            End If

            lblIdEmpresa.Text = idEmpresa
            lblTipoPlan.Text = tipoPlan
        End If

        ' Runs on every request, including postbacks, so that event handlers see ids restored from
        ' the labels rather than zero. An empty label leaves the field at zero.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = lblIdEstudio.Text
        End If

        If Not lblTipoPlan.Text = "" Then
            tipoPlan = lblTipoPlan.Text
        End If

    End Sub

    ''' <summary>
    ''' Reads only the first row of the returned study table, so the study id must exist or the
    ''' index fails. Fills the name labels and lblIdMonitoreo. It can only raise actualizarEstado to
    ''' True and never lowers it.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(idEstudio As Integer)
        Dim sge As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim ListaEstudios As Com.Alvozo.LogicaNegocio.DsEstudio = sge.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = ListaEstudios.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ListaEstudios.TblEstudio(0).nombreEmpresa
        lblIdMonitoreo.Text = ListaEstudios.TblEstudio(0).idMonitoreoActual

        If ListaEstudios.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses the stage service by tipoPlan and returns the first row's plan id as label text. It
    ''' has no declared return type, so the caller converts the Object result; an empty result table
    ''' fails at index 0.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)
        Dim DtPlanMejoramiento As Com.Alvozo.LogicaNegocio.DsPlanMejoramientoGeneral
        Dim sgeEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim sgeEtapaSiete As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)

        If (tipoPlan = 4) Then
            DtPlanMejoramiento = sgeEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        Else
            DtPlanMejoramiento = sgeEtapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan)
        End If

        lblIdPlanMejoramientoGeneral.Text = DtPlanMejoramiento.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
        Return lblIdPlanMejoramientoGeneral.Text
    End Function

#Region "Consultar amenazas y sus datos geenrales"

    ''' <summary>
    ''' Loads the threats for the tipoPlan 4 path into gvListaAmenazas. The inner If/Else leaves
    ''' actualizarEstado unchanged, so the flag passed to the service is whatever the study load
    ''' set, except that profile 6 forces False.
    ''' </summary>
    Private Sub ConsultarAmenazas(idPlanMejoramientoGeneral As Integer)
        Dim DtEstudioAmenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        Dim sgeEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim sessionUsuario As Sesion = Session.Item(WebCambios.DATOS_SESION)

        If sessionUsuario.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If

        Else
            actualizarEstado = False
        End If

        Try
            ' Any exception from the query or the binding is caught and ignored, leaving the grid
            ' hidden without an error message.
            DtEstudioAmenaza = sgeEtapaCuatro.ConsultarAmenazasQueRequierenManejoRiesgoPlanearSeguimiento(idPlanMejoramientoGeneral, actualizarEstado)
            gvListaAmenazas.DataSource = DtEstudioAmenaza
            gvListaAmenazas.DataBind()
            gvListaAmenazas.Visible = True
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Same profile rule for actualizarEstado as ConsultarAmenazas. It also relies on idEmpresa,
    ''' idEstudio and lblIdMonitoreo having been set earlier in Page_Load's first-load branch.
    ''' </summary>
    Private Sub ConsultarAmenazasPlanMejoramiento(idPlanMejoramientoGeneral As Integer)
        Dim DtEstudioAmenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        Dim sgeEtapaSiete As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim sessionUsuario As Sesion = Session.Item(WebCambios.DATOS_SESION)

        If sessionUsuario.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If

        Else
            actualizarEstado = False
        End If

        Try
            DtEstudioAmenaza = sgeEtapaSiete.ConsultarAmenazasQueRequierenPlanMejoramientoPlanearSeguimiento(idEmpresa, idEstudio, lblIdMonitoreo.Text, idPlanMejoramientoGeneral, actualizarEstado)
            ' An empty result shows a localized message in place of the grid and hides the report
            ' button, since there is nothing to report.
            If DtEstudioAmenaza.TblEstudioAmenaza.Count > 0 Then
                gvListaAmenazas.DataSource = DtEstudioAmenaza
                gvListaAmenazas.DataBind()
                gvListaAmenazas.Visible = True
            Else
                lblDatosAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenazasConPEapropiada"))
                lblDatosAmenaza.Visible = True
                btnReporte.Visible = False
            End If

        Catch

        End Try
    End Sub

    Protected Sub gvListaAmenazas_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound

        ' Header, footer and pager rows are skipped; only data rows carry the templated labels
        ' looked up here.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            ' The hidden lblColor text picks the colour of the fourth cell. Green gets white text
            ' for contrast, and any other text leaves the cell's default styling.
            Select Case lblColor.Text
                Case "rojo"
                    e.Row.Cells(3).BackColor = Drawing.Color.Red
                    e.Row.Cells(3).ForeColor = Drawing.Color.Black
                Case "amarillo"
                    e.Row.Cells(3).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(3).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = Drawing.Color.Orange
                    e.Row.Cells(3).ForeColor = Drawing.Color.Black
                Case "verde"
                    e.Row.Cells(3).BackColor = Drawing.Color.Green
                    e.Row.Cells(3).ForeColor = Drawing.Color.White
            End Select

            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            ' lblSi holds the bound Boolean as text, so it is compared with Boolean.TrueString
            ' ("True"). The visible lblTerminado then receives the localized yes or no text.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If

            ' Only in the Etapa7 mode is the session profile checked. Profile 3 gets the row's
            ' link disabled, so it cannot open that row's actions; other profiles are left as
            ' bound.
            If lblRutaEtapa7.Visible() = True Then
                Dim sessionUsuario As Sesion = Session.Item(WebCambios.DATOS_SESION)
                Dim idPerfil As Integer = sessionUsuario.IdPerfil
                Select Case idPerfil
                    Case 3
                        Dim lnkVerPlanSeguimiento As LinkButton = CType(e.Row.FindControl("lnkVerPlanSeguimiento"), LinkButton)
                        lnkVerPlanSeguimiento.Enabled = False
                End Select

            End If

        End If


    End Sub

    ''' <summary>
    ''' Handles the row link whose CommandArgument is the threat's plan id. It loads that plan's
    ''' treatment actions into the second grid, with headers matching tipoPlan, and shows the
    ''' threat's id and description above it.
    ''' </summary>
    Protected Sub gvListaAmenazas_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim sgeEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Try
            If e.CommandName = "VERPLANSEGUIMIENTO" Then
                Dim idPlanMejoramientoAmenaza As Integer = e.CommandArgument
                lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
                Dim ListaAccionTratamiento As Com.Alvozo.LogicaNegocio.DsAccionTratamiento = sgeEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                If ListaAccionTratamiento.TblAccionTratamiento.Count > 0 Then
                    ' idEstudioAmenaza is taken from the first action only when at least one
                    ' exists; with none, the label keeps its previous value and the grid binds
                    ' empty.
                    lblIdEstudioAmenaza.Text = ListaAccionTratamiento.TblAccionTratamiento(0).idEstudioAmenaza
                End If
                gvAccionesTratamiento.DataSource = ListaAccionTratamiento
                ' Header texts are set on the column definitions before DataBind, so the rendered
                ' header row picks them up. Columns 1, 2 and 5 are addressed by position and must
                ' match the markup's column order.
                With gvAccionesTratamiento
                    Dim headerPlanSeguimiento As String = GetLocalResourceObject("lblPlanSeguimiento") & GetGlobalResourceObject("Idioma", "lblAsterisco")
                    Dim headerDescripcionAccionM As String = GetGlobalResourceObject("Idioma", "lblDescripcionAccionM")
                    Dim headerDescripcionAccionT As String = GetGlobalResourceObject("Idioma", "lblDescripcionAccionT")
                    Dim headerDescripcionDetalladaM As String = GetLocalResourceObject("lblDescripcionDetalladaAccionM")
                    Dim headerDescripcionDetalladaT As String = GetLocalResourceObject("lblDescripcionDetalladaAccionT")
                    If tipoPlan = 4 Then
                        .Columns(1).HeaderText = headerDescripcionAccionT
                        .Columns(2).HeaderText = headerDescripcionDetalladaT
                    Else
                        .Columns(1).HeaderText = headerDescripcionAccionM
                        .Columns(2).HeaderText = headerDescripcionDetalladaM
                    End If
                    .Columns(5).HeaderText = headerPlanSeguimiento
                End With
                gvAccionesTratamiento.DataBind()

                If tipoPlan = 4 Then
                    lblInfoGeneral.Text = GetGlobalResourceObject("Idioma", "lblInformacionGeneralAT")
                Else
                    lblInfoGeneral.Text = GetGlobalResourceObject("Idioma", "lblInformacionGeneralAM")
                End If

                lblInfoGeneral.Visible = True
                gvAccionesTratamiento.Visible = True


                ' The clicked LinkButton's NamingContainer is its GridViewRow, which gives access
                ' to that row's id and description labels.
                Dim LnkSeleccionar As LinkButton = e.CommandSource
                Dim filaGrilla As GridViewRow = LnkSeleccionar.NamingContainer
                Dim lblIdAmenaza As Label = filaGrilla.FindControl("lblIdAmenaza")
                Dim lblDescripcionAmenaza As Label = filaGrilla.FindControl("lblDescripcionAmenaza")
                lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & lblIdAmenaza.Text & "-" & lblDescripcionAmenaza.Text
                lblDatosAmenaza.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

#End Region


#Region "Configurar funcionarios de acciones de tratamiento"
    ''' <summary>
    ''' The local idAccionTratamiento shadows the field of the same name, so the field stays zero.
    ''' The id reaches the next page only through the query string built here.
    ''' </summary>
    Protected Sub gvAccionesTratamiento_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvAccionesTratamiento.RowCommand
        Dim sgeEtapaCuatro As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            If e.CommandName = "EDITARPLANSEGUIMIENTO" Then
                Dim idAccionTratamiento As Integer = e.CommandArgument
                lblIdAccionTratamiento.Text = idAccionTratamiento
                ' Response.Redirect with its default overload ends the current response. The query
                ' string uses the ids restored in Page_Load and lblIdEstudio, so they must be
                ' present on the postback.
                Response.Redirect("ConfiguracionFuncionariosAT.aspx?IdEmpresa=" & idEmpresa & "&IdAccionTratamiento=" & idAccionTratamiento & "&TipoPlan=" & tipoPlan & "&idEstudio=" & lblIdEstudio.Text)
                lblInfoGeneral.Visible = True
                gvAccionesTratamiento.Visible = True

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Goes back to the page this one was reached from, chosen by tipoPlan: 4 leads to the
    ''' residual-risk plan page and anything else to the monitoring plan page.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        If tipoPlan = 4 Then
            Response.Redirect("PlanManejoRiesgoResidual.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
        Else
            Response.Redirect("PlanearMonitoreoYControlRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the report only if at least one threat row's lblTerminado text equals "Si"; the scan
    ''' stops at the first match. Otherwise it shows lblNoInfo.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Dim labelTerminado As Boolean = False

        For Each fila As GridViewRow In gvListaAmenazas.Rows
            Dim lblTerminado As Label = CType(fila.FindControl("lblTerminado"), Label)

            If lblTerminado.Text = "Si" Then
                labelTerminado = True
                Exit For
            End If

        Next fila

        lblNoInfo.Visible = False

        If labelTerminado Then
            ' The plan id is re-read from its label because the field is zero on a postback;
            ' Page_Load does not restore it.
            idPlanMejoramientoGeneral = lblIdPlanMejoramientoGeneral.Text

            ' The Etapa4 report is used for tipoPlan 4, and the Etapa7 report only when tipoPlan
            ' equals the PlanMitigacionRiesgos enum value, which also passes the monitoring id.
            ' Any other value redirects nowhere and shows nothing.
            If tipoPlan = 4 Then
                Response.Redirect("../Reportes/Etapa4/ReportePlaneacionDelSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral)
            ElseIf tipoPlan = Enumerados.TipoPlan.PlanMitigacionRiesgos Then
                Response.Redirect("../Reportes/Etapa7/ReportePlaneacionDelSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdPlanMejoramientoGeneral=" & idPlanMejoramientoGeneral & "&IdMonitoreo=" & lblIdMonitoreo.Text)
            End If

        Else
            lblNoInfo.Visible = True
        End If

    End Sub

End Class
