Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Audit start page that stores the company id and sends the user, with an option number from 1 to
''' 3, to the same steps page for each audit type.
''' </summary>
Public Class PaginaPrincipalAuditoria
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents imgAuditoriaSGR As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents lnkAuditoriaSGR As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblAuditoriaSGR As Global.System.Web.UI.WebControls.Label
    Protected WithEvents imgAuditoriaRERO As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents lnkAuditoriaRERO As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblAuditoriaRERO As Global.System.Web.UI.WebControls.Label
    Protected WithEvents imgAuditoriaBCP As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents lnkAuditoriaBCP As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblAuditoriaBCP As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

#Region "Variables"
    Dim idEmpresa As Integer
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            ' Profile checks run on the first load only; the Enabled settings they make are then
            ' expected to persist across postbacks.
            ValidarUsuarios()
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
            End If
            ' Written even without an IdEmpresa parameter, so the label then holds "0" and later
            ' requests use company 0.
            lblIdEmpresa.Text = idEmpresa
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        ' Set on every request because the URLs embed the current idEmpresa; the image buttons
        ' post straight to the steps page, while the link buttons reach the same URLs through
        ' their click handlers.
        imgAuditoriaSGR.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 1
        imgAuditoriaRERO.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 2
        imgAuditoriaBCP.PostBackUrl = "PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 3
    End Sub

    Private Sub ValidarUsuarios()
        ' If the session entry is missing, the cast yields Nothing and reading IdPerfil throws.
        Dim perfil As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 12 loses the RERO and BCP entries, both links and images; profile 11 only
        ' re-enables the two links; any other profile keeps the markup defaults.
        Select Case perfil.IdPerfil
            Case 12
                lnkAuditoriaBCP.Enabled = False
                lnkAuditoriaRERO.Enabled = False
                imgAuditoriaBCP.Enabled = False
                imgAuditoriaRERO.Enabled = False
            Case 11
                lnkAuditoriaBCP.Enabled = True
                lnkAuditoriaRERO.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Takes the name from the first row only, so an unknown id with no rows throws on the index.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim logicaConfEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = logicaConfEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("../Configuracion/ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Option 1 is SGR, 2 is RERO and 3 is BCP, matching the route text chosen on the maintenance
    ''' page.
    ''' </summary>
    Protected Sub lnkAuditoriaSGR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAuditoriaSGR.Click
        Response.Redirect("PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 1)
    End Sub

    Protected Sub lnkAuditoriaRERO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAuditoriaRERO.Click
        Response.Redirect("PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 2)
    End Sub

    Protected Sub lnkAuditoriaBCP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAuditoriaBCP.Click
        Response.Redirect("PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & 3)
    End Sub
End Class
