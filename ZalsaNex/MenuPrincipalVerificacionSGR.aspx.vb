' Menu page that, on first load, reads the company and audit plan ids from the request, shows the
' company name and stores both ids in labels. Every request then restores the ids from those
' labels into the page fields. Each link button redirects to another page, passing both ids in the
' query string.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class MenuPrincipalVerificacionSGR
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request. Page_Load refills them from the labels, and the
    ''' click handlers rely on that.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idPlanAuditoria As Int32

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If
        End If
        ' This runs on postbacks too, so the ids survive through the label text. If the request
        ' had no IdEmpresa, the label stays empty and idEmpresa remains 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
    End Sub
    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    ''' <param name="idEmpresaConsulta">Identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim dsDatosEmpresa As DsEmpresa
        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        dsDatosEmpresa = servicio.CargarEmpresa(idEmpresaConsulta)
        ' Only the first row of the returned company table is read.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkSeleccionOficinas_Click(sender As Object, e As EventArgs) Handles lnkSeleccionOficinas.Click
        ' The company id comes from the restored field, while the plan id is copied straight from
        ' the label text. A missing plan id therefore yields an empty IdPlanAuditoria parameter.
        Response.Redirect("GenerarGuiaCumpControl.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkResponderGuia_Click(sender As Object, e As EventArgs) Handles lnkResponderGuia.Click
        Response.Redirect("ListarGuiasCumpControlParaResponder.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkImprimirGuia_Click(sender As Object, e As EventArgs) Handles lnkImprimirGuia.Click
        Response.Redirect("ImprimirGuiaCumplControlesDiligenciada.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkAnalisisInc_Click(sender As Object, e As EventArgs) Handles lnkAnalisisInc.Click
        ' This link and the back button also pass Opcion=1.
        Response.Redirect("VerAnalisisIncumplControles.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 1)
    End Sub


    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 1)
    End Sub
End Class
