' Shows the second part of the compliance audit report as a chart report for one company and audit
' plan. On first load it reads IdEmpresa and IdPlanAuditoria from the request, shows the company
' name and passes both ids to the report in the viewer. The ids are copied into labels and
' restored into the fields on each postback. This lets the back and previous buttons redirect with
' the same ids.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Public Class InformeAuditoriaCumplNormasParteB
    Inherits BasePage

#Region "Propiedades"

    ''' <summary>
    ''' Filled from the query string on first load and from the labels on postbacks.
    ''' </summary>
    Private idEmpresa, idPlanAuditoria As Integer

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Unlike part A, no plan data is loaded here: on first load the plan id is stored and the chart report is generated.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If (Not IsNothing(Request.Item("IdEmpresa"))) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If (Not IsNothing(Request.Item("IdPlanAuditoria"))) Then
                idPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
                Me.lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                ' Runs after the company block, so the report gets the company id if one was
                ' supplied; otherwise it gets 0.
                generarReporte()
            End If
        End If


        ' Restores the ids on every request so the redirect handlers still have them after a
        ' postback.
        If (Me.lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If (Me.lblIdPlanAuditoria.Text <> "") Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If

    End Sub

#End Region

#Region "Métodos"

    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim empresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresa = servicio.CargarEmpresa(empresaId)
        Me.lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub generarReporte()
        Dim reporte As ReporteGraficaInformeAudCumplNormas
        ' Sets the report's IdEmpresa and IdPlanAuditoria from the fields so the chart is limited
        ' to this company and plan.
        reporte = Me.rvReporteGraficaInformeAudCumplNormas.Report
        reporte.IdEmpresa = idEmpresa
        reporte.IdPlanAuditoria = idPlanAuditoria

        ' The viewer is made visible only after the report has its parameters.
        Me.rvReporteGraficaInformeAudCumplNormas.Visible = True
    End Sub

#End Region

#Region "Botones"

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("VerResultadosAuditoriaNormas.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria))
    End Sub

    Protected Sub lnkAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkAnterior.Click
        ' Part A reloads all of its data on its own first load from these two ids.
        Response.Redirect("InformeAuditoriaCumplNormasParteA.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria))
    End Sub

#End Region

End Class
