Imports Com.Alvozo.LogicaNegocio

Public Class ElementosConfiguracionSistema
    Inherits BasePage

    ''' <summary>
    ''' Instance fields do not survive between requests, so Page_Load sets this on every request:
    ''' from the query string on first load, or from lblIdEmpresa on postbacks.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the query value is not numeric; when the parameter is absent,
                ' idEmpresa stays 0.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If
            ' The label carries the id across postbacks; with no query parameter it holds "0".
            lblIdEmpresa.Text = CStr(idEmpresa)
        End If

        If lblIdEmpresa.Text <> "" Then
            ' Load runs before the click handlers, so every handler below redirects with this
            ' restored id.
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        imgAdministracionEmpresa.PostBackUrl = "AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa
        imgEditarEmpresa.PostBackUrl = "EditarEmpresa.aspx?IdEmpresa=" & idEmpresa
        imgElementosSGR.PostBackUrl = "ElementosSGR.aspx?IdEmpresa=" & idEmpresa
        imgParametrosSGR.PostBackUrl = "ParametrosSGR.aspx?IdEmpresa=" & idEmpresa
        imgPistasAuditoria.PostBackUrl = "RastrosCambiosBD.aspx?IdEmpresa=" & idEmpresa
        ' Runs on every load, so controls disabled here stay disabled after postbacks.
        Permisos()
    End Sub

    Private Sub Permisos()
        Dim objSesion As Sesion

        ' If the session entry is missing, CType yields Nothing and reading IdPerfil throws.
        objSesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Auditor keeps everything enabled. Funcionario loses audit trails and company editing.
        ' Administrador and AdminEmpresa lose only audit trails. Any other profile matches no case
        ' and keeps everything enabled.
        Select Case objSesion.IdPerfil
            Case WebCambios.Perfiles.Auditor
                'Nada
            Case WebCambios.Perfiles.Funcionario
                imgPistasAuditoria.Enabled = False
                lnkUrlPistasAuditoria.Enabled = False
                imgEditarEmpresa.Enabled = False
                lnkUrlMantenimientoEmpresa.Enabled = False
            Case WebCambios.Perfiles.Administrador, WebCambios.Perfiles.AdminEmpresa
                imgPistasAuditoria.Enabled = False
                lnkUrlPistasAuditoria.Enabled = False
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresas As DsEmpresa = servicioEmpresa.CargarEmpresa(codigoEmpresa)
        ' Reads only the first row, so an id with no matching company throws here.
        lblNombreEmpresa.Text = dsEmpresas.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkUrlMantenimientoEmpresa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlMantenimientoEmpresa.Click
        Response.Redirect("EditarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlAdministracionEmpresa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlAdministracionEmpresa.Click
        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlElementosSGR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlElementosSGR.Click
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlParametrosSGR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlParametrosSGR.Click
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The label is only empty when its text was never set, so any loaded id, including 0,
        ' takes this branch.
        If lblIdEmpresa.Text <> "" Then
            Response.Redirect("ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("ListarEmpresas.aspx")
        End If
    End Sub

    Protected Sub lnkUrlPistasAuditoria_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlPistasAuditoria.Click
        Response.Redirect("RastrosCambiosBD.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
