Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class VerPorcentajeCumplControlesPorArea
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        'Se revisa si se trajo el Id de Empresa
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                'Se obtiene el valor
                idEmpresa = Request.Item("IdEmpresa")

                'Se manda a llamar al método para que se obtenga el nombre de la empresa a partir del Id de empresa
                CargarNombreEmpresa(idEmpresa)
                'Se envia el id de la empresa a un label oculto para ser usado en otros eventos
                lblIdEmpresa.Text = idEmpresa

            End If

            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then

                'Se obtiene el valor
                idPlanAuditoria = Request.Item("IdPlanAuditoria")

                'Se envia el id del plan de auditoría a un label oculto para ser usado en otros eventos
                lblIdPlanAuditoria.Text = idPlanAuditoria

                ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)

            End If
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmp.CargarEmpresa(IdEmpresa)

        'Se obtiene el nombre de la empresa 
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer)

        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsEstudioArea As DsEstudioArea

        dsEstudioArea = auditoriaSGR.ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)

        If dsEstudioArea.TblEstudioArea.Count <> 0 Then

            gvAreas.DataSource = dsEstudioArea
            gvAreas.DataBind()
            gvAreas.Visible = True

            generarReporte()

        Else

            gvAreas.Visible = False

        End If

    End Sub

    Protected Sub generarReporte()

        Dim reporteGraficaCumplControlPorArea As ReporteGraficaCumplControlPorArea
        reporteGraficaCumplControlPorArea = rvReporteGraficaCumplControlPorArea.Report

        reporteGraficaCumplControlPorArea.IdEmpresa = idEmpresa
        reporteGraficaCumplControlPorArea.IdPlanAuditoria = idPlanAuditoria

        rvReporteGraficaCumplControlPorArea.Visible = True

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

    Protected Sub gvAreas_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreas.RowCommand

        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try

            If e.CommandName = "VER HALLAZGOS" Then

                lblNoHallazgos.Visible = False

                Dim idArea As Integer
                Dim dsHallazgoCumplControl As DsHallazgoCumplimientoControl

                'Se obtiene el id del estudio de la fila seleccionada por el usuario
                idArea = CInt(e.CommandArgument)
                'Se obtienen los hallazgos de la fila seleccionada
                dsHallazgoCumplControl = auditoriaSGR.ConsultarHallazgosCumplControlesPorArea(idArea, idPlanAuditoria)

                If dsHallazgoCumplControl.TblHallazgoCumplimientoControl.Count <> 0 Then

                    gvHallazgos.DataSource = dsHallazgoCumplControl
                    gvHallazgos.DataBind()

                    gvHallazgos.Visible = True

                Else

                    gvHallazgos.Visible = False
                    lblNoHallazgos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoHallzgosPorArea"))
                    lblNoHallazgos.Visible = True

                End If


                'Se obtiene el botón que desencadeno el evento
                Dim btnSeleccionarRegistro As LinkButton = CType(e.CommandSource, LinkButton)

                'Se obtiene la fila que desencadeno el evento
                Dim gvr As GridViewRow = CType(btnSeleccionarRegistro.NamingContainer, GridViewRow)

                'Se obtienen los datos de la fila que desencadeno el evento
                Dim labelIdArea As Label = CType(gvr.FindControl("lblIdArea"), Label)
                Dim labelNombreArea As Label = CType(gvr.FindControl("lblNombreArea"), Label)

                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblArea") & ": " & labelIdArea.Text & "-" & labelNombreArea.Text
                lblDatos.Visible = True

                'Se recargan las áreas
                ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)

            ElseIf e.CommandName = "VER OFICINAS" Then

                Dim idArea As Integer

                'Se obtiene el id del estudio de la fila seleccionada por el usuario
                idArea = CInt(e.CommandArgument)

                Response.Redirect("VerPorcentajeCumplControlesPorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&IdEstudioArea=" & idArea)

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click

        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplControlesPorAreas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

End Class
