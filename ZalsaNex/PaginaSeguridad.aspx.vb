Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class PaginaSeguridad
    Inherits BasePage

    ''' <summary>
    ''' Instance fields do not persist between requests, so Page_Load restores this value from
    ''' lblIdEmpresa on every request before the click handlers use it.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Permisos()
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
            End If
            ' Keeps the id in the label so it comes back on postbacks. Without IdEmpresa in the
            ' request, the field stays 0 and the label holds "0".
            lblIdEmpresa.Text = CType(idEmpresa, String)
        End If

        ' The check skips the conversion when the label is empty.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        ' These cross-page post targets are rebuilt on every request, so they always carry the
        ' current company id.
        imgUsuario.PostBackUrl = "ListarUsuarios.aspx?IdEmpresa=" & CType(idEmpresa, String)
        imgContrasena.PostBackUrl = "Contrasena.aspx?IdEmpresa=" & CType(idEmpresa, String)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = Empresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Click handlers run after Page_Load, so idEmpresa here is the value restored from the
        ' label.
        Response.Redirect("../Configuracion/ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUsuario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUsuario.Click
        Response.Redirect("ListarUsuarios.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkContrasena_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkContrasena.Click
        Response.Redirect("Contrasena.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkBackup.Click
        Response.Redirect("Backups.aspx?idEmpresa=" & idEmpresa)
    End Sub

    Protected Sub Permisos()
        Dim _sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Only profile 1 gets lnkUsuario enabled, and every other profile gets it disabled.
        Select Case _sesion.IdPerfil
            Case 1
                lnkUsuario.Enabled = True
            Case Else
                lnkUsuario.Enabled = False
        End Select
    End Sub

End Class
