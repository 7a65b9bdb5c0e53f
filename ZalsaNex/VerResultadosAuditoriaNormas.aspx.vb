' Shows a company's name and links to the result views of one audit plan for that company. On
' first load the page reads the company and plan ids from the request and stores them in labels.
' On every request Page_Load copies the labels back into the fields, so the click handlers, which
' run after Load, can build redirect query strings from them.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class VerResultadosAuditoriaNormas
    Inherits BasePage

    ''' <summary>
    ''' Page fields start fresh on each request, so the labels carry the ids across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcion As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If
        End If

        ' Runs on postbacks too; an empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

    End Sub
    'CARGAR NOMBRE DE LA EMPRESA
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEP As IConfiguracionEmpresa
        configuracionEP = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = configuracionEP.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row of the returned company table.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

   
    Protected Sub lnkVerCumplCapitulos_Click(sender As Object, e As EventArgs) Handles lnkVerCumplCapitulos.Click
        ' The plan id comes from the label text, which holds the same value Page_Load put in
        ' idPlanAuditoria.
        Response.Redirect("ListarAreasOficinasParaCumplNormas.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkVerCumplAreas_Click(sender As Object, e As EventArgs) Handles lnkVerCumplAreas.Click
        Response.Redirect("VerPorcentajeCumplNormasPorArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub
    Protected Sub lnkImformeAud_Click(sender As Object, e As EventArgs) Handles lnkImformeAud.Click
        Response.Redirect("InformeAuditoriaCumplNormasParteA.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" + idPlanAuditoria.ToString)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click

        ' Opcion is always sent as 1 when returning to the audit steps page.
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" + idPlanAuditoria.ToString + "&Opcion=" + 1.ToString)

    End Sub

End Class
