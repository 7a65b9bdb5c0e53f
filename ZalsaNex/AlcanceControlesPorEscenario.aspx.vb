' Code-behind for a page that shows, for one study, which controls cover each scenario, with
' drill-downs into the threats and control objectives behind each control. On first load the
' company and study ids come from the query string and are stored in hidden labels. Every later
' postback reads them back from those labels, because page fields do not survive between requests.
' Picking a scenario fills the controls grid. A row command then fills one of two detail grids,
' and the report and back buttons redirect with both ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class AlcanceControlesPorEscenario
    Inherits BasePage

#Region "Variables"

    ''' <summary>
    ''' Company and study ids hold values only for the current request; Page_Load refills them from
    ''' lblIdEmpresa and lblIdEstudio on every request.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    Dim idEstudioEscenario As Integer
    ''' <summary>
    ''' Set by obtenerNombreEmpresaAndEstudio when the study is not finished, and read later in the
    ''' same request by LlenarDatosEscenarios.
    ''' </summary>
    Dim actualizarEstado As Boolean

#End Region

#Region "Propiedades"

#End Region

#Region "Page Events"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request; only the catch block in
        ' gvListaControles_RowCommand shows it again.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            'Se recaptura el idEmpresa
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                'Se recaptura el idEstudio
                lblIdEstudio.Text = idEstudio
                ' This must run before LlenarDatosEscenarios, because it sets actualizarEstado;
                ' with the order swapped, the state update in LlenarDatosEscenarios would never
                ' run.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarDatosEscenarios(idEstudio)
            End If
        End If

        ' These lines run on postbacks too, and Load fires before the click and grid events, so
        ' btnReporte_Click and btnVolver_Click get the restored ids for their redirect URLs.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        habilitarControles()

    End Sub

    ''' <summary>
    ''' Called on every load; for profile 6 it adds both dropdowns to ControlesExcluidosReadOnly,
    ''' and the list is returned in every case.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
        'Perfil AuditorInterno
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpEscenarios)
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If
        Return ControlesExcluidosReadOnly

    End Function

#End Region

#Region "Private Function"

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio

        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        dsEstudio = servicio.CargarEstudio(idEstudio)
        ' Only the first row of the loaded study is read for the names and the finished flag.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        If dsEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)
        Dim dsEstudioEscenario As Com.Alvozo.LogicaNegocio.DsEstudioEscenario

        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        Dim servicio5 As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco)

        ' The scenario dropdown shows each scenario's description and carries its
        ' idEstudioEscenario as the value that cargarControles and the grid handlers convert to an
        ' integer.
        dsEstudioEscenario = servicio.ConsultarEscenariosPorIdEstudio(idEstudio)

        drpEscenarios.DataSource = dsEstudioEscenario
        drpEscenarios.DataTextField = dsEstudioEscenario.TblEstudioEscenario.descripcionEscenarioColumn.ColumnName
        drpEscenarios.DataValueField = dsEstudioEscenario.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpEscenarios.DataBind()

        Dim datosSesion As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
        ' The stage state is updated only when the user is not profile 6 and the study is not yet
        ' finished, as found by obtenerNombreEmpresaAndEstudio.
        If (datosSesion.IdPerfil <> 6 And actualizarEstado = True) Then
            servicio5.ActualizarEstadoParaAlcanceControlesPorEscenario(idEstudio)
        End If
        cargarControles()
    End Sub

    Protected Sub cargarControles()
        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco)
        Dim dsAlcanceControles As Com.Alvozo.LogicaNegocio.DsAlcanceControles
        ' SelectedValue is a string converted implicitly. With no scenarios in the list it is
        ' empty, so the grid is hidden and nothing is queried.
        If drpEscenarios.SelectedValue = "" Then
            gvListaControles.Visible = False
            Exit Sub
        End If
        ' The string value is converted implicitly, for example "15" becomes 15.
        Dim idEscenario As Integer = drpEscenarios.SelectedValue

        dsAlcanceControles = servicio.ConsultarAlcanceControlesPorEscenario(idEscenario)
        ' When the scenario has no control rows, the grid is hidden and the no-control label is
        ' shown; drpEscenarios_SelectedIndexChanged hides that label again before reloading.
        If dsAlcanceControles.TblControlAmenazaObjetivo.Count > 0 Then
            gvListaControles.DataSource = dsAlcanceControles
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Else
            gvListaControles.Visible = False
            lblEscenarioAmenazaSinControl.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The scenario id comes from the dropdown's current value, and CommandArgument is expected to
    ''' hold the control id.
    ''' </summary>
    Protected Sub gvListaControles_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaControles.RowCommand
        Dim idEscenario As Integer = drpEscenarios.SelectedValue
        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco)
        Dim servicioControl As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim dsAlcanceControles As Com.Alvozo.LogicaNegocio.DsAlcanceControles
        Dim idControl As Integer
        Dim dsControl As Com.Alvozo.LogicaNegocio.DsControl

        Try
            ' The two commands are mutually exclusive views: each binds its own grid and hides the
            ' other. Any other command name changes nothing.
            If e.CommandName = "VERAMENAZAS" Then
                idControl = CInt(e.CommandArgument)
                dsAlcanceControles = servicio.ConsultarDatosAmenazaPorControlAndEscenario(idEscenario, idControl)
                gvListaAmenazas.DataSource = dsAlcanceControles
                gvListaAmenazas.DataBind()
                gvListaAmenazas.Visible = True
                gvListaObjetivos.Visible = False
                dsControl = servicioControl.ConsultarControles(idControl)
                ' For example, control 12 with description "Backup" gives the "lblAmenazaControl"
                ' text from the Idioma resources, followed by ": 12-Backup".
                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblAmenazaControl") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl
                lblDatos.Visible = True

            ElseIf e.CommandName = "VEROBJETIVOS" Then
                idControl = CInt(e.CommandArgument)
                dsAlcanceControles = servicio.ConsultarDatosObjetivoControlPorControlAndEscenario(idEscenario, idControl)
                gvListaObjetivos.DataSource = dsAlcanceControles
                gvListaObjetivos.DataBind()
                gvListaObjetivos.Visible = True
                gvListaAmenazas.Visible = False
                dsControl = servicioControl.ConsultarControles(idControl)
                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblControlObjetivos") & ": " & dsControl.TblControl(0).idControl & "-" & dsControl.TblControl(0).descripcionControl
                lblDatos.Visible = True


            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control; any other exception
            ' propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click

        Dim idReporte As String
        idReporte = drpReportes.SelectedValue


        ' Report values "2", "3" and "4" each redirect to a different stage 5 report for the same
        ' company and study; any other value leaves the user on the page.
        If idReporte = CStr(2) Then
            Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesEscenarioRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf idReporte = CStr(3) Then
            Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorEscenarioYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf idReporte = CStr(4) Then
            Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorEscenarioYObjetivosControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("AlcanceControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The grid keeps no data between requests, so the scenario's controls are queried again.
    ''' PageIndex is set before DataBind so the new page is rendered.
    ''' </summary>
    Protected Sub gvListaControles_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging
        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco = CType(LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaCinco), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco)
        Dim dsAlcanceControles As Com.Alvozo.LogicaNegocio.DsAlcanceControles
        Dim idEscenario As Integer = drpEscenarios.SelectedValue

        dsAlcanceControles = servicio.ConsultarAlcanceControlesPorEscenario(idEscenario)
        gvListaControles.PageIndex = e.NewPageIndex
        gvListaControles.DataSource = dsAlcanceControles
        gvListaControles.DataBind()
        ' The detail grids and label refer to a row from the previous page, so they are hidden.
        gvListaAmenazas.Visible = False
        gvListaObjetivos.Visible = False
        lblDatos.Visible = False
    End Sub

    ''' <summary>
    ''' Clears all detail output from the previous scenario before cargarControles rebinds the
    ''' controls grid for the new selection.
    ''' </summary>
    Protected Sub drpEscenarios_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged
        lblEscenarioAmenazaSinControl.Visible = False
        gvListaAmenazas.Visible = False
        gvListaObjetivos.Visible = False
        lblDatos.Visible = False
        cargarControles()
    End Sub
#End Region

End Class
