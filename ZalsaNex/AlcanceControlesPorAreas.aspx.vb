' Shows the controls in scope for each organizational area of one risk study, and lets the user
' drill into the threats or control objectives linked to a control. On the first request the
' company and study ids come from the query string and are copied into labels. Every later
' postback reads them back into fields, so event handlers that run after Page_Load can see them.
' The first load fills the area drop-down, which then loads the control grid for the selected
' area. Grid commands, paging and area changes query the stage-five service again using the
' selected area id, and the report and back buttons redirect with both ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes.Constantes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.SistemaGestionRiesgosImpl
Imports Com.Alvozo.LogicaNegocioImpl.ConfiguracionImpl
Imports Telerik.Reporting
Imports Com.Alvozo.Comunes
Imports Telerik.ReportViewer.WebForms

Public Class AlcanceControlesPorAreas
    Inherits BasePage

    ''' <summary>
    ''' lblIdEmpresa and lblIdEstudio carry the ids between requests: Page_Load writes them on the
    ''' first request and reads them back on every request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAlcanceControlesArea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents drpAreaOrganizacional As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblAmenazaSinControles As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaControles As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblDatos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaAmenazas As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents gvListaObjetivos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents drpReportes As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields are filled from the labels in each Page_Load, so they hold real values only
    ''' after that handler has run; the click handlers below depend on this when they build redirect
    ''' URLs.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioArea As Integer
    ''' <summary>
    ''' Only obtenerNombreEmpresaAndEstudio sets this, and only when the study is not finished. As a
    ''' page field it starts False on each request, and only LlenarAreasOrganizacionales reads it
    ''' during the first load.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request so errors shown by an earlier RowCommand do not carry over; the
        ' catch block in that handler makes it visible again.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
            End If

            ' When IdEstudio is absent on the first request, the names, the areas and the control
            ' grid are not loaded at all.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                lblIdEstudio.Text = idEstudio
                ' This must run before LlenarAreasOrganizacionales, which reads the
                ' actualizarEstado flag that this call sets.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarAreasOrganizacionales(idEstudio)
            End If
        End If

        ' This also runs on postbacks, where the labels still hold the ids written on the first
        ' request; an empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        habilitarControles()

    End Sub
    ''' <summary>
    ''' For profile id 6, adds both drop-downs to the base page's ControlesExcluidosReadOnly list,
    ''' then returns that list. Page_Load calls this on every request and ignores the result.
    ''' </summary>
    Public Function habilitarControles()

        Dim sesion As Sesion = Session(DATOS_SESION)

        If sesion.IdPerfil = 6 Then

            ControlesExcluidosReadOnly.Add(drpAreaOrganizacional)
            ControlesExcluidosReadOnly.Add(drpReportes)

        End If
        Return ControlesExcluidosReadOnly

    End Function

    ''' <summary>
    ''' Both names are read from the first row of the study table, so the study id is expected to
    ''' return at least one row.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno
        sgrEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sgrEtapaUno.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        If dsEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Busca las areas existentes y las asocia a drop.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Private Sub LlenarAreasOrganizacionales(ByVal idEstudio As Integer)

        Dim sgrEtapaDos As ISistemaGestionRiesgosEtapaDos
        Dim sgrEtapaCinco As ISistemaGestionRiesgosEtapaCinco
        Dim estudioArea As DsEstudioArea
        Dim sesion As Sesion

        sgrEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        sgrEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        ' Each item shows the area name as its text and holds idEstudioArea as its value;
        ' cargarControles and the grid handlers read that value back through SelectedValue.
        estudioArea = sgrEtapaDos.ConsultarAreasPorIdEstudio(idEstudio)
        drpAreaOrganizacional.DataSource = estudioArea
        drpAreaOrganizacional.DataTextField = estudioArea.TblEstudioArea.nombreAreaColumn.ColumnName
        drpAreaOrganizacional.DataValueField = estudioArea.TblEstudioArea.idEstudioAreaColumn.ColumnName
        drpAreaOrganizacional.DataBind()

        sesion = Session(DATOS_SESION)
        ' Profile 6 never triggers the status update. Other profiles trigger it only when the
        ' study is unfinished.
        If sesion.IdPerfil <> 6 And actualizarEstado Then
            sgrEtapaCinco.ActualizarEstadoParaAlcanceControlesPorArea(idEstudio)
        End If

        ' After DataBind the first area is selected, so the grid first shows the controls for that
        ' area.
        cargarControles()

    End Sub

    ''' <summary>
    ''' Binds the selected area's controls to gvListaControles, or hides the grid and shows
    ''' lblAmenazaSinControles when the query returns no rows. This method never hides that label,
    ''' so drpAreaOrganizacional_SelectedIndexChanged clears it before calling here.
    ''' </summary>
    Protected Sub cargarControles()

        Dim sgrEtapaCinco As ISistemaGestionRiesgosEtapaCinco
        Dim dsAlcanceControles As DsAlcanceControles
        ' This local variable shadows the page field of the same name.
        Dim idEstudioArea As Integer

        sgrEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        idEstudioArea = drpAreaOrganizacional.SelectedValue

        dsAlcanceControles = sgrEtapaCinco.ConsultarAlcanceControlesPorArea(idEstudioArea)
        If dsAlcanceControles.TblControlAmenazaObjetivo.Count > 0 Then
            gvListaControles.DataSource = dsAlcanceControles
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Else
            gvListaControles.Visible = False
            lblAmenazaSinControles.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' CommandArgument carries the control id. Each command shows its own detail grid and hides the
    ''' other one, so only one detail list is visible at a time.
    ''' </summary>
    Protected Sub gvListaControles_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaControles.RowCommand

        Dim idEstudioArea As Integer
        Dim idControl As Integer
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        Dim sgrEtapaCinco As ISistemaGestionRiesgosEtapaCinco

        idEstudioArea = drpAreaOrganizacional.SelectedValue
        sgrEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        configuracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        ' Only ExceptionLogicaNegocio is caught here, and it is shown through ucErroresLN; the
        ' service lookups above are outside the Try.
        Try

            If e.CommandName = "VERAMENAZAS" Then

                idControl = e.CommandArgument
                Dim dsAlcanceControles As DsAlcanceControles = sgrEtapaCinco.ConsultarDatosAmenazaPorControlAndArea(idEstudioArea, idControl)
                gvListaAmenazas.DataSource = dsAlcanceControles
                gvListaAmenazas.DataBind()
                gvListaAmenazas.Visible = True
                gvListaObjetivos.Visible = False

                Dim dsControl As DsControl = configuracionElementoSGR.ConsultarControles(idControl)
                ' For control 12 with description Backup, the label reads the localized
                ' lblAmenazaControl text followed by ": 12-Backup".
                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblAmenazaControl") & ": " & dsControl.TblControl.Item(0).idControl & "-" & dsControl.TblControl.Item(0).descripcionControl
                lblDatos.Visible = True

            ElseIf e.CommandName = "VEROBJETIVOS" Then

                idControl = e.CommandArgument
                Dim dsAlcanceControles As DsAlcanceControles = sgrEtapaCinco.ConsultarDatosObjetivoControlPorControlAndArea(idEstudioArea, idControl)
                gvListaObjetivos.DataSource = dsAlcanceControles
                gvListaObjetivos.DataBind()
                gvListaObjetivos.Visible = True
                gvListaAmenazas.Visible = False

                Dim dsControl As DsControl = configuracionElementoSGR.ConsultarControles(idControl)
                ' This uses the same id-description format as the threat branch, with the
                ' lblControlObjetivos resource as the prefix.
                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblControlObjetivos") & ": " & dsControl.TblControl.Item(0).idControl & "-" & dsControl.TblControl.Item(0).descripcionControl
                lblDatos.Visible = True

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        ' The values "2", "3" and "4" each open one of three stage-five reports; any other value
        ' leaves the page unchanged. Both ids come from the fields that Page_Load restored earlier
        ' in the same request.
        Dim idReporte As String = drpReportes.SelectedValue

        If idReporte = CStr(2) Then
            Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesPorAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf idReporte = CStr(3) Then
            Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf idReporte = CStr(4) Then
            Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the previous step, passing on the same company and study ids that Page_Load
        ' restored.
        Response.Redirect("AlcanceControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The area's data is queried again because a GridView does not keep its DataSource between
    ''' requests. The detail grids and lblDatos are hidden because they described a row from the
    ''' previous page.
    ''' </summary>
    Protected Sub gvListaControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging

        Dim sgrEtapaCinco As ISistemaGestionRiesgosEtapaCinco
        Dim dsAlcanceControles As DsAlcanceControles
        Dim idEstudioArea As Integer

        sgrEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        idEstudioArea = drpAreaOrganizacional.SelectedValue
        dsAlcanceControles = sgrEtapaCinco.ConsultarAlcanceControlesPorArea(idEstudioArea)
        gvListaControles.PageIndex = e.NewPageIndex
        gvListaControles.DataSource = dsAlcanceControles
        gvListaControles.DataBind()
        gvListaAmenazas.Visible = False
        gvListaObjetivos.Visible = False
        lblDatos.Visible = False

    End Sub

    ''' <summary>
    ''' Resets every detail element before reloading so nothing from the previous area stays on
    ''' screen; this is the only place that hides lblAmenazaSinControles.
    ''' </summary>
    Protected Sub drpAreaOrganizacional_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreaOrganizacional.SelectedIndexChanged

        lblAmenazaSinControles.Visible = False
        gvListaAmenazas.Visible = False
        gvListaObjetivos.Visible = False
        lblDatos.Visible = False
        cargarControles()

    End Sub

End Class
