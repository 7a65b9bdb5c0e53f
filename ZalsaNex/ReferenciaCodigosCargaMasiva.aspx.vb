' Shows a company's name and points area, agent, asset, vulnerability and return links at other
' pages, each with the company id in the query string. The id comes from the IdEmpresa query
' parameter on first load. It is kept in a label's text so it survives postbacks, and it is read
' back from that label on every request. Click handlers redirect using the field that Page_Load
' has already restored.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio


Public Class ReferenciaCodigosCargaMasiva
    Inherits BasePage

    ''' <summary>
    ''' A new page instance is created for each request, so this holds 0 until Page_Load fills it.
    ''' </summary>
    Dim idEmpresa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If
            ' Without the parameter the field stays 0, so the label and every link carry 0.
            lblIdEmpresa.Text = idEmpresa
        End If

        If Not lblIdEmpresa.Text = "" Then
            ' Load fires before click events, so the handlers below see this restored id.
            idEmpresa = lblIdEmpresa.Text
        End If

        imgArea.PostBackUrl = "ListarAreasRERO.aspx?IdEmpresa=" & idEmpresa
        imgAgente.PostBackUrl = "ListarAgentesRERO.aspx?IdEmpresa=" & idEmpresa
        imgActivo.PostBackUrl = "ListarActivosRERO.aspx?IdEmpresa=" & idEmpresa
        imgVulnerabilidad.PostBackUrl = "ListarVulnerabilidadesRERO.aspx?IdEmpresa=" & idEmpresa

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = _
                CType(LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row, and an empty table makes this indexer throw.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkUrlArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlArea.Click
        Response.Redirect("ListarAreasRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAgente.Click
        Response.Redirect("ListarAgentesRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlActivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlActivo.Click
        Response.Redirect("ListarActivosRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlVulnerabilidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlVulnerabilidad.Click
        Response.Redirect("ListarVulnerabilidadesRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
