' Shows the monitoring history of the offices in one organizational area of a study. On first
' load, Page_Load reads IdEstudio and IdArea from the request and loads the study and company
' names, the current monitoring type, the area caption and the office grid. Those ids are written
' into labels. Every request then rebuilds the private fields from that label text, so later event
' handlers and redirects can use them. Checking an office fills gvMonitoreos and points the
' Telerik report viewer at that office, or shows a no-monitoring message instead. The buttons
' redirect with the same ids in the query string.
Imports System.Web.UI.WebControls
Imports Telerik.Reporting
Imports Com.Alvozo.Reportes
Public Class HistoricoMonitoreoOficinas
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdArea As System.Web.UI.WebControls.Label
    Protected WithEvents lblTipoMonitoreo As System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblEstudio As System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEstudio As System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As System.Web.UI.WebControls.Label
    Protected WithEvents lblHistoricoMonitoreoOficinas As System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblAreaOrganizacional As System.Web.UI.WebControls.Label
    Protected WithEvents trOficinas As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents lblOficinas As System.Web.UI.WebControls.Label
    Protected WithEvents gvOficinas As System.Web.UI.WebControls.GridView
    Protected WithEvents lblPeriodoMonitoreo As System.Web.UI.WebControls.Label
    Protected WithEvents lblOficina As System.Web.UI.WebControls.Label
    Protected WithEvents lblNoMonitoreo As System.Web.UI.WebControls.Label
    Protected WithEvents tblOficina As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents gvMonitoreos As System.Web.UI.WebControls.GridView
    Protected WithEvents rvReporteGraficaHistoricosMonitoreosOficina As Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents btnReporte As System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As System.Web.UI.WebControls.Button

    '''****************Variables*************
    Dim idEmpresa As Integer
    ''' <summary>
    ''' These fields start at zero on every request and are filled either by the first-load queries
    ''' or from the label text in Page_Load.
    ''' </summary>
    Dim idEstudio As Integer
    Dim idArea As Integer
    Dim tipoMonitoreo As Integer

    ''' <summary>
    ''' The first-load branch must write lblIdEstudio and lblIdArea after the queries. If IdEstudio
    ''' or IdArea is absent, the matching label gets "0" rather than staying empty.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ConsultarDatosEstudio(idEstudio)
                ConsultarMonitoreoActual(idEstudio)
            End If
            If Not IsNothing(Request("IdArea")) Then
                idArea = CInt(Request("IdArea"))
                ConsultarDatosArea(idArea)
                LlenarDatosOficinas(idArea)
            End If

            lblIdEstudio.Text = idEstudio
            lblIdArea.Text = idArea

        End If

        ' This runs on every request, including the first. It restores the fields from the label
        ' text, so the values survive postbacks only as long as the labels keep their text.
        ' Because Page_Load runs before control events, the handlers below see the restored
        ' values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If

        If lblTipoMonitoreo.Text <> "" Then
            tipoMonitoreo = CInt(lblTipoMonitoreo.Text)
        End If
        Me.habilitarControles()
    End Sub

    ''' <summary>
    ''' Adds gvOficinas to the inherited ControlesExcluidosReadOnly collection only when the session
    ''' profile id is 6, and returns that collection. Page_Load ignores the return value. Missing
    ''' session data leaves datosSesion as Nothing, so the IdPerfil read throws.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion
        datosSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If datosSesion.IdPerfil = 6 Then

            ControlesExcluidosReadOnly.Add(gvOficinas)

        End If
        Return ControlesExcluidosReadOnly
    End Function
    ''' <summary>
    ''' Reads only the first study row, so an empty result throws. It stores idEmpresa in both the
    ''' field and lblIdEmpresa so the back and report redirects can pass it on.
    ''' </summary>
    Private Sub ConsultarDatosEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio
        Dim servicioEtapa1 As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicioEtapa1 = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        dsEstudio = servicioEtapa1.CargarEstudio(idEstudio)
        idEmpresa = dsEstudio.TblEstudio(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
    End Sub

    ''' <summary>
    ''' The monitoring type is taken from the first row of the current monitoring and kept in
    ''' lblTipoMonitoreo. The office history query and the report later filter by it.
    ''' </summary>
    Private Sub ConsultarMonitoreoActual(ByVal idEstudio As Integer)
        Dim dsMonitoreo As Com.Alvozo.LogicaNegocio.DsMonitoreo
        Dim servicioEtapa7 As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete
        servicioEtapa7 = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        dsMonitoreo = servicioEtapa7.CargarMonitoreoActual(idEstudio)

        tipoMonitoreo = dsMonitoreo.TblMonitoreo(0).tipoMonitoreo

        lblTipoMonitoreo.Text = tipoMonitoreo
    End Sub

    ''' <summary>
    ''' The caption joins the id and the name, for example area 12 named Ventas gives "12 - Ventas".
    ''' An empty table throws.
    ''' </summary>
    Private Sub ConsultarDatosArea(ByVal idArea As Integer)
        Dim dsAreaOrganizacional As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional
        Dim servicioConfigEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicioConfigEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        dsAreaOrganizacional = servicioConfigEmpresa.CargarAreaOrganizacional(idArea)
        lblAreaOrganizacional.Text = dsAreaOrganizacional.TblAreaOrganizacional(0).idArea & " - " & dsAreaOrganizacional.TblAreaOrganizacional(0).nombreArea
    End Sub

    ''' <summary>
    ''' Called only on first load, so the office list is queried once per visit to the page.
    ''' </summary>
    Private Sub LlenarDatosOficinas(ByVal idArea As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim datos As Com.Alvozo.LogicaNegocio.DsOficina
        datos = servicio.ConsultarOficinas(idArea)

        gvOficinas.DataSource = datos
        gvOficinas.DataBind()

    End Sub

    ''' <summary>
    ''' The row is found through the checkbox's NamingContainer, and its lblIdOficina supplies the
    ''' office id. Nothing happens when a box is unchecked, so the previous office's results stay on
    ''' screen.
    ''' </summary>
    Protected Sub chkSeleccionarOficina_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkOficina As System.Web.UI.WebControls.CheckBox = CType(sender, System.Web.UI.WebControls.CheckBox)
        Dim filaOficina As System.Web.UI.WebControls.GridViewRow = _
                CType(chkOficina.NamingContainer, System.Web.UI.WebControls.GridViewRow)
        Dim lblIdOficina As System.Web.UI.WebControls.Label = _
                CType(filaOficina.FindControl("lblIdOficina"), System.Web.UI.WebControls.Label)
        If chkOficina.Checked Then
            tblOficina.Visible = True
            lblOficina.Visible = True
            Dim servicioEtapaSiete As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete
            servicioEtapaSiete = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
            Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
            ' tipoMonitoreo here is the value restored from lblTipoMonitoreo in Page_Load, because
            ' this handler runs on a postback.
            dsHistoricoMonitoreo = servicioEtapaSiete.ConsultarHistoricoPorIdOficina(CInt(lblIdOficina.Text), tipoMonitoreo)
            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            ' With at least one history row, the office caption and the report parameters are
            ' filled. Otherwise only the no-monitoring message is shown.
            If dsHistoricoMonitoreo.TblHistoricoMonitoreo.Count <> 0 Then
                Dim servicioConfigEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
                servicioConfigEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
                Dim dsOficina As Com.Alvozo.LogicaNegocio.DsOficina
                dsOficina = servicioConfigEmpresa.CargarOficina(CInt(lblIdOficina.Text))
                lblOficina.Text = dsOficina.TblOficina(0).idOficina & " - " & dsOficina.TblOficina(0).nombreOficina

                ' The viewer's Report object is cast to the office chart report. Setting IdOficina
                ' and TipoMonitoreo makes it chart the same office and monitoring type as the
                ' grid.
                Dim reporte As ReporteGraficaHistoricosMonitoreosOficinas
                reporte = rvReporteGraficaHistoricosMonitoreosOficina.Report
                reporte.IdOficina = CInt(lblIdOficina.Text)
                reporte.TipoMonitoreo = tipoMonitoreo


                lblNoMonitoreo.Visible = False
                lblOficina.Visible = True
                gvMonitoreos.Visible = True
                rvReporteGraficaHistoricosMonitoreosOficina.Visible = True

            Else
                lblNoMonitoreo.Visible = True
                lblOficina.Visible = False
                gvMonitoreos.Visible = False
                rvReporteGraficaHistoricosMonitoreosOficina.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Header and footer rows are skipped. For data rows, the raw date in lblFechaMonitoreo is
    ''' parsed with CDate using the current culture and rewritten without the time into the display
    ''' label. An unparsable text throws.
    ''' </summary>
    Protected Sub gvMonitoreos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvMonitoreos.RowDataBound
        Dim lblFechaMonitoreo As System.Web.UI.WebControls.Label
        Dim lblFechaMonitoreoPresentacion As System.Web.UI.WebControls.Label
        If e.Row.RowType = DataControlRowType.DataRow Then
            lblFechaMonitoreoPresentacion = e.Row.FindControl("lblFechaMonitoreoPresentacion")
            lblFechaMonitoreo = e.Row.FindControl("lblFechaMonitoreo")
            lblFechaMonitoreoPresentacion.Text = WebCambios.ObtenerFechaComoCadenaSinHora(CDate(lblFechaMonitoreo.Text))

        End If

    End Sub

    ''' <summary>
    ''' Returns to the area-level history page, passing the company, study and area ids restored
    ''' from the labels.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("HistoricoMonitoreo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdArea=" & idArea)
    End Sub

    ''' <summary>
    ''' Sends the report page the first checked office in gvOficinas.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        ' Starting from a new Label means that, when no office is checked, IdOficina is sent with
        ' empty text.
        Dim lblOficina As New System.Web.UI.WebControls.Label
        Dim chkOficinas As System.Web.UI.WebControls.CheckBox

        ' The loop stops at the first checked row, so with several offices checked only the
        ' topmost one is reported.
        For Each fila As GridViewRow In gvOficinas.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkOficinas = CType(fila.FindControl("chkOficina"), CheckBox)

                If chkOficinas.Checked Then
                    lblOficina = CType(fila.FindControl("lblIdOficina"), System.Web.UI.WebControls.Label)
                    Exit For
                End If

            End If
        Next

        ' The report page receives the company, study, office and monitoring type through the
        ' query string, using the same field values the other redirect uses.
        Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorOficinas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdOficina=" & lblOficina.Text & "&TipoMonitoreo=" & tipoMonitoreo)
    End Sub
End Class
