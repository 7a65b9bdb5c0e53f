' Serves as a navigation hub for one company's BCP settings. On the first request it reads
' IdEmpresa from the request, shows the company's name and stores the id in lblIdEmpresa. Every
' later request takes the id back from that label. Page_Load points each image button at a
' sub-page with the id in its query string, and each link handler redirects to the same sub-pages.
Option Strict Off
Option Explicit On
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Partial Public Class MantenimientoBCP
    Inherits BasePage

    ''' <summary>
    ''' Reset to 0 on each request because a new page object is built, so Page_Load must restore it
    ''' from lblIdEmpresa before any click handler uses it.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' With no IdEmpresa in the request the id stays 0, the label is set to "0" and no
            ' company name is loaded; a non-numeric value makes CInt throw.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If
            lblIdEmpresa.Text = CStr(idEmpresa)

        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        ' Set on every request, not only the first, because the id is known only after the label
        ' is read above.
        imgArea.PostBackUrl = "ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa
        imgTipoArea.PostBackUrl = "ListarTiposDeArea.aspx?IdEmpresa=" & idEmpresa
        imgActividades.PostBackUrl = "ListarActividadesCriticas.aspx?IdEmpresa=" & idEmpresa
        imgCategoria.PostBackUrl = "SeleccionModeloRiesgo.aspx?IdEmpresa=" & idEmpresa
        imgRequerimientos.PostBackUrl = "ListarRequerimientosBcp.aspx?IdEmpresa=" & idEmpresa
        imgParametros.PostBackUrl = "ParametrosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa
        imgPistasAuditoria.PostBackUrl = "RastrosCambiosBcp.aspx?IdEmpresa=" & idEmpresa
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objBssConfiguracionEmpresa As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        objBssConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = objBssConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so an id with no matching company fails at the
        ' index.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Runs after Page_Load, so idEmpresa already holds the restored id; for id 7 this goes to
    ''' ListarAreasBCP.aspx?IdEmpresa=7.
    ''' </summary>
    Protected Sub lnkUrlArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlArea.Click
        Response.Redirect("ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkTipoArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkTipoArea.Click
        Response.Redirect("ListarTiposDeArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkActividades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkActividades.Click
        Response.Redirect("ListarActividadesCriticas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCategoria.Click
        Response.Redirect("SeleccionModeloRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkRequerimientos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRequerimientos.Click
        Response.Redirect("ListarRequerimientosBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkParametros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkParametros.Click
        Response.Redirect("ParametrosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlPistasAuditoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlPistasAuditoria.Click
        Response.Redirect("RastrosCambiosBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaPrincipalBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
