''' <summary>
''' Hub page for an audit plan's results that sends the user to the report pages for one company and
''' plan. On the first request it reads IdEmpresa and IdPlanAuditoria from the request, shows the
''' company name, and copies both ids into labels. Because the page's fields start empty on every
''' request, Page_Load reloads them from those labels on each load, including postbacks. The link
''' and button handlers then redirect with both ids, since the Load event runs before the postback
''' click events.
''' </summary>
Public Class VerResultadosAuditoriaSGR
    Inherits BasePage
    ''' <summary>
    ''' Filled from the labels in Page_Load on every request; otherwise 0.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcion As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' A missing parameter leaves its label empty, so later loads keep the field at 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria
            End If
        End If

        ' Runs on postbacks too, so click handlers see the ids restored from the labels.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If


    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objConfEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
            Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = objConfEmpresa.CargarEmpresa(IdEmpresa)
        ' Shows the name from the first row returned for the company.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub


    Protected Sub lnkVerCumplAmenazas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerCumplAmenazas.Click
        ' Takes the plan id from the label text, so an empty label sends an empty IdPlanAuditoria
        ' rather than 0.
        Response.Redirect("ListarOficinasDeAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" + Me.lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkVerCumplAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerCumplAreas.Click
        Response.Redirect("VerPorcentajeCumplControlesPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" + Me.lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub lnkVerCumplEscenarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerCumplEscenarios.Click
        ' Uses the field, so a missing plan id is sent as 0.
        Response.Redirect("VerPorcentajeCumplControlesPorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub lnkVerCumplCategorias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkVerCumplCategorias.Click
        Response.Redirect("VerPorcentajeCumplControlesPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub lnkImformeAud_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkImformeAud.Click
        Response.Redirect("InformeAuditoriaParteA.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Opcion is always 1 on the way back.
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & _
                           "&IdPlanAuditoria=" & idPlanAuditoria & _
                            "&Opcion=" & 1)
    End Sub
End Class
