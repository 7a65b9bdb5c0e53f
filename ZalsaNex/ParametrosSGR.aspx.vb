Imports Com.Alvozo.Presentacion.Utils
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Menu page for one company: it shows the company's name and sends the user to each parameter
''' editor, either by image-button cross-page posts or by link handlers that redirect, always
''' carrying the company id in the query string.
''' </summary>
Public Class ParametrosSGR
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id for the current request only; it is zero until Page_Load assigns it, so
    ''' every URL built here depends on that load step.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (IsPostBack = False) Then
            ' Implicit conversion: a non-numeric query value throws here.
            idEmpresa = Request("IdEmpresa")
            ' The name lookup runs only on the first request, so a rename made elsewhere shows
            ' only after a fresh visit.
            Call CargarNombreEmpresa(idEmpresa)
            ' The integer is implicitly turned into text, so the label always holds digits, for
            ' example "7".
            lblIdEmpresa.Text = idEmpresa
        End If
        ' On a postback the field starts at zero, so the id is read back from the label, which
        ' keeps it across postbacks. Click handlers run after Page_Load and rely on this.
        If lblIdEmpresa.Text <> "" Then
            ' The text is converted back to an integer; because only this page writes the label,
            ' the conversion gets the digits stored on first load.
            idEmpresa = lblIdEmpresa.Text
        End If

        ' The image buttons post to the target page while the matching links redirect to it. Both
        ' must build the same URL, so change them together.
        imgAnalisisRiesgos.PostBackUrl = "EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & 0
        imgCheck.PostBackUrl = "EditarRespuesta.aspx?IdEmpresa=" & idEmpresa
        imgControles.PostBackUrl = "EditarParametrosControles.aspx?IdEmpresa=" & idEmpresa
        imgCriterios.PostBackUrl = "EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & 1
        imgFactor.PostBackUrl = "ListarFactorImpactado.aspx?IdEmpresa=" & idEmpresa
        imgManejoRiesgo.PostBackUrl = "EditarManejoRiesgo.aspx?IdEmpresa=" & idEmpresa
        imgMonitoreo.PostBackUrl = "EditarParametrosMonitoreo.aspx?IdEmpresa=" & idEmpresa
        imgProbabilidad.PostBackUrl = "EditarProbabilidadImpacto.aspx?IdEmpresa=" & idEmpresa
        imgRAC.PostBackUrl = "EditarRiesgoInherente.aspx?IdEmpresa=" & idEmpresa
        imgSituacionRR.PostBackUrl = "EditarSituacionActual.aspx?IdEmpresa=" & idEmpresa
    End Sub

    ''' <summary>
    ''' Resolves the configuration service through the locator, loads the company dataset for the id
    ''' and shows the name from the first row only.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Needs at least one row; an empty table throws here.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' idEmpresa is set by Page_Load, which runs before this handler.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' This is the one destination with no matching image button.
        Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Each link handler below redirects to the same URL as one image button, so a target change
    ''' needs both edits.
    ''' </summary>
    Protected Sub lnkUrlControles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlControles.Click
        Response.Redirect("EditarParametrosControles.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlProbabilidadImpacto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlProbabilidadImpacto.Click
        Response.Redirect("EditarProbabilidadImpacto.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlRiesgoAntesControles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlRiesgoAntesControles.Click
        Response.Redirect("EditarRiesgoInherente.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlEvalAmenazas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlEvalAmenazas.Click
        ' Zero matches the IdPagina sent by imgAnalisisRiesgos.
        Dim idPagina As Integer = 0
        Response.Redirect("EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & idPagina)
    End Sub

    Protected Sub lnkUrlSituacionActual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlSituacionActual.Click
        Response.Redirect("EditarSituacionActual.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlManejoRiesgo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlManejoRiesgo.Click
        Response.Redirect("EditarManejoRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Goes to the same page as imgCheck.
    ''' </summary>
    Protected Sub lnkUrlCheclist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCheclist.Click
        Response.Redirect("EditarRespuesta.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlCriteriosEvaluacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCriteriosEvaluacion.Click
        ' One matches the IdPagina sent by imgCriterios, which selects the other mode of the
        ' shared page.
        Dim idPagina As Integer = 1
        Response.Redirect("EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & idPagina)
    End Sub

    Protected Sub lnkUrlAspectosImpactados_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlAspectosImpactados.Click
        ' Goes to the same page as imgFactor.
        Response.Redirect("ListarFactorImpactado.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkUrlMonitoreo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlMonitoreo.Click
        ' Goes to the same page as imgMonitoreo.
        Response.Redirect("EditarParametrosMonitoreo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
