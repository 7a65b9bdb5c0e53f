' Shows the second part of the audit report. On the first request it reads IdEmpresa and
' IdPlanAuditoria from the query string, shows the company name and passes both ids to the chart
' report hosted in the report viewer. As in part A, the ids are kept in labels and restored into
' the fields on every load, so the back and previous-part buttons can rebuild their query strings
' on postback.
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Public Class InformeAuditoriaParteB
    Inherits BasePage

    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria
                ' Called only after the idEmpresa field has been set above, since generarReporte
                ' copies both fields into the report.
                generarReporte()
            End If
        End If

        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim blConf As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = blConf.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub generarReporte()
        ' Takes the report instance already attached to the viewer and sets its parameters; the
        ' viewer is made visible only after they are set.
        Dim oRptCumplCtrlAud As ReporteGraficaInformeAudCumplControles = Me.rvReporteGraficaInformeAudCumplControles.Report
        oRptCumplCtrlAud.IdEmpresa = idEmpresa
        oRptCumplCtrlAud.IdPlanAuditoria = idPlanAuditoria
        Me.rvReporteGraficaInformeAudCumplControles.Visible = True
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" & idPlanAuditoria.ToString)
    End Sub

    Protected Sub lnkAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAnterior.Click
        Response.Redirect("InformeAuditoriaParteA.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" & idPlanAuditoria.ToString)
    End Sub
End Class
