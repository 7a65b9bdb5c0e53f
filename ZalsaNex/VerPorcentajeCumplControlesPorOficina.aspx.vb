' Shows, for one audit plan and study area, the control-compliance percentage per office in a grid
' and a chart report, and lists an office's findings when a row command asks for them. On the
' first request, Page_Load reads the company, plan and area ids from the query string, loads the
' company name and the office grid, and copies the ids into labels. On each later request, the
' labels restore the ids into the fields, so the row-command and button handlers see the same ids.
' Binding the grid also hands the ids to the chart report, so the report is only set up when
' offices exist.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls
Imports System.Web.UI

Public Class VerPorcentajeCumplControlesPorOficina
    Inherits BasePage
    ''' <summary>
    ''' These fields start at 0 on every request; Page_Load refills them from the hidden labels
    ''' before any event handler runs.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idPlanAuditoria As Int32
    Dim idEstudioArea As Int32

    ''' <summary>
    ''' On the first load the query string is read in order: company, plan, then area. The area
    ''' query runs last, so generarReporte already sees the company and plan ids. If IdPlanAuditoria
    ''' is absent, 0 is passed as the plan id.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If

            If Not IsNothing(Request.Item("IdEstudioArea")) Then
                idEstudioArea = Request("IdEstudioArea")
                ConsultarPorcentajeCumplimientoControlesPorOficinas(idPlanAuditoria, idEstudioArea)
                lblIdEstudioArea.Text = idEstudioArea
            End If
        End If
        ' Runs on every request, including the first. An empty label means the parameter was never
        ' supplied, so the field keeps 0.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If Not lblIdEstudioArea.Text = "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If
    End Sub
    ''' <summary>
    ''' Takes the name from the first row of the returned company table, so the service must return
    ''' at least one row for this id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Int32)
        Dim config As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = config.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Binds and shows the grid and sets up the chart only when at least one office row comes back.
    ''' With zero rows the grid is hidden and the report viewer is left as it was.
    ''' </summary>
    Protected Sub ConsultarPorcentajeCumplimientoControlesPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idEstudioArea As Integer)
        Dim dsOficinas As DsEstudioOficina
        Dim servicio As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        dsOficinas = servicio.ConsultarPorcentajeCumplimientoControlesPorOficinas(idPlanAuditoria, idEstudioArea)

        If (dsOficinas.TblEstudioOficina.Count <> 0) Then
            gvOficinas.DataSource = dsOficinas
            gvOficinas.DataBind()
            gvOficinas.Visible = True
            generarReporte()
        Else
            gvOficinas.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Passes the current field values to the report object held by the viewer, so the fields must
    ''' be filled before this is called.
    ''' </summary>
    Protected Sub generarReporte()
        Dim reporte As ReporteGraficaCumplControlPorOficina = CType(Me.rvReporteGraficaCumplControlPorOficina.Report, ReporteGraficaCumplControlPorOficina)
        reporte.IdEmpresa = idEmpresa
        reporte.IdPlanAuditoria = idPlanAuditoria
        reporte.IdEstudioArea = idEstudioArea
        Me.rvReporteGraficaCumplControlPorOficina.Visible = True
    End Sub
    ''' <summary>
    ''' Only the "VER HALLAZGOS" command is handled; any other command name does nothing.
    ''' </summary>
    Protected Sub gvOficinas_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvOficinas.RowCommand
        Dim dsHallazgosCumplControl As DsHallazgoCumplimientoControl
        Dim servicio As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Try
            If (e.CommandName = "VER HALLAZGOS") Then
                lblNoHallazgos.Visible = False
                'Obtengo el parámetro de commandArgument
                Dim idEstudioOficina As Integer = e.CommandArgument
                'Llamo al servicio de LogicaNegocio
                dsHallazgosCumplControl = servicio.ConsultarHallazgosCumplControlesPorOficina(idEstudioOficina)

                If (dsHallazgosCumplControl.TblHallazgoCumplimientoControl.Count <> 0) Then
                    gvHallazgos.DataSource = dsHallazgosCumplControl
                    gvHallazgos.DataBind()
                    gvHallazgos.Visible = True
                Else
                    gvHallazgos.Visible = False
                    lblNoHallazgos.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblNoHallzgosPorOficina")))
                    lblNoHallazgos.Visible = True
                End If

                Dim lblIdOficina As Label
                Dim lblNombreOficina As Label

                ' Finds the clicked row through the LinkButton's naming container, then reads the
                ' office id and name labels inside that row for the heading.
                Dim lb As LinkButton = CType(e.CommandSource, LinkButton)
                Dim row = CType(lb.NamingContainer, GridViewRow)
                lblIdOficina = CType(row.FindControl("lblIdOficina"), Label)
                lblNombreOficina = CType(row.FindControl("lblNombreOficina"), Label)

                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblOficina") & ": " & lblIdOficina.Text & "-" & lblNombreOficina.Text

                lblDatos.Visible = True
                'volver a cargar los items de la grilla de las oficinas
                ConsultarPorcentajeCumplimientoControlesPorOficinas(idPlanAuditoria, idEstudioArea)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are caught and shown in the error control; other
            ' exceptions propagate.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Goes back to the per-area page with the company and plan ids, which Page_Load restored from
    ''' the labels before this handler ran.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("VerPorcentajeCumplControlesPorArea.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria))
    End Sub
    ''' <summary>
    ''' Opens the standalone report page with all three ids; any id never supplied is sent as 0.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplControlesPorOficina.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria) + "&IdEstudioArea=" + CStr(idEstudioArea))
    End Sub
End Class
