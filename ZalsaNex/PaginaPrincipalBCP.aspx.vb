Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class PaginaPrincipalBCP
    Inherits BasePage

    Private idEmpresa As Integer

    ''' <summary>
    ''' Page_Load runs before the click handlers below, so idEmpresa is already restored when they
    ''' build their redirect URLs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ValidarUsuarios()

            ' When no IdEmpresa arrives, idEmpresa keeps its default 0, the label shows "0", and
            ' every link below carries IdEmpresa=0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            lblIdEmpresa.Text = idEmpresa
        End If

        ' A new page instance starts with idEmpresa at 0 on each request, so on postbacks the
        ' value is read back from the label, which keeps its text across postbacks.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        ' The image button targets are rebuilt on every request so they always carry the current
        ' company id.
        imgMantenimientoBCP.PostBackUrl = "MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa

        imgMonitoreoBCP.PostBackUrl = "MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa

    End Sub

    Private Sub ValidarUsuarios()


        Dim sesion As Sesion
        ' This assumes the session already holds a Sesion object under this key.
        sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If sesion.IdPerfil = 9 Then 'Si es usuario ejecutivo no puede ver las empresas
            Me.btnVolver.Visible = False
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim SrvEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(Of IConfiguracionEmpresa)(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = SrvEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so an id with no matching company leaves no
        ' row to read.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub


    Protected Sub lnkMantenimientoBCP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkMantenimientoBCP.Click

        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub lnkMonitoreoBCP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkMonitoreoBCP.Click

        Response.Redirect("MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        Response.Redirect("../Configuracion/ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)

    End Sub


End Class
