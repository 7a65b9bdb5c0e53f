' Serves as the navigation hub for the analysis steps of one operational event. On first load it
' reads the company and event ids from the request, shows the company name, and copies both ids
' into labels. On every load it recovers the ids from those labels and asks the business layer
' whether the event has a linked threat. The three image buttons always get the same cross-page
' URLs, but without a threat the third-party and recommendations buttons and links are disabled.
' The click handlers redirect using the ids that Page_Load restored.
Imports System.Configuration.ConfigurationManager
Imports Com.Alvozo.LogicaNegocio

Public Class PartesAnalisisEventoOperativo
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Private tieneAmenaza As Boolean
    Private idAmenaza As Integer
    Private idEventoOperativoConsulta As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' The request value is a string that is implicitly converted to Integer, so a
                ' non-numeric value fails here.
                idEmpresa = Request.Item("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                'Se envia el id de la empresa a un label para que no se pierda el valor
                'en los postBacks
                lblIdEmpresa.Text = idEmpresa
            End If

            If Not IsNothing(Request.Item("IdEventoOperativo")) Then
                idEventoOperativo = Request.Item("IdEventoOperativo")
                lblIdEventoOperativo.Text = Request.Item("IdEventoOperativo")
            End If
        End If

        ' This runs on postbacks too, because the page fields start at zero on every request;
        ' without it, the handlers below would redirect with an id of 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = lblIdEventoOperativo.Text
            ' The check is repeated on every request, so a threat linked after the first load
            ' still enables the buttons.
            tieneAmenaza = DeterminarSiEventoTieneAmenaza(lblIdEventoOperativo.Text)
            If tieneAmenaza = True Then
                imgSeleccionProceso.PostBackUrl = "AnalisisEventoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
                imgIntervencionTerceros.PostBackUrl = "AnalisisEventoOperativoParteDos.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
                imgRecomendaciones.PostBackUrl = "RecomendacionesAnalisisRERO.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
            Else
                imgSeleccionProceso.PostBackUrl = "AnalisisEventoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
                imgIntervencionTerceros.PostBackUrl = "AnalisisEventoOperativoParteDos.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
                imgRecomendaciones.PostBackUrl = "RecomendacionesAnalisisRERO.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString
                ' The URLs are still set, but only Enabled blocks the navigation, for both the
                ' image buttons and the link buttons.
                imgIntervencionTerceros.Enabled = False
                imgRecomendaciones.Enabled = False
                lnkIntervencionTerceros.Enabled = False
                lnkRecomendaciones.Enabled = False
            End If
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaBO As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaDS As DsEmpresa = configuracionEmpresaBO.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row, so the lookup must return at least one row for this
        ' id.
        lblNombreEmpresa.Text = empresaDS.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkSeleccionProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSeleccionProceso.Click
        ' Load runs before click events, so idEmpresa and idEventoOperativo already hold the label
        ' values here.
        Response.Redirect("AnalisisEventoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString)
    End Sub

    Protected Sub lnkIntervencionTerceros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkIntervencionTerceros.Click
        Response.Redirect("AnalisisEventoOperativoParteDos.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString)
    End Sub

    Protected Sub lnkRecomendaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRecomendaciones.Click
        Response.Redirect("RecomendacionesAnalisisRERO.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEventoOperativo=" + idEventoOperativo.ToString)
    End Sub

    'Se consulta si un evento tiene una amenaza asociada
    Public Function DeterminarSiEventoTieneAmenaza(ByVal idEventoOperativo As Integer)
        ' Gets the business object from the service locator rather than creating it directly.
        Dim reroBO As Com.Alvozo.LogicaNegocio.RERO.IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim analisisEventoOperativoDs As DsAnalisisEventoOperativo = reroBO.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)

        ' The result is True only when a row exists and its idAmenaza is not null; no rows, or a
        ' null id, gives False. It also overwrites the tieneAmenaza field.
        If analisisEventoOperativoDs.TblAnalisisEventoOperativo.Count > 0 Then
            If Not analisisEventoOperativoDs.TblAnalisisEventoOperativo(0).IsidAmenazaNull Then
                tieneAmenaza = True
            Else
                tieneAmenaza = False
            End If
        Else
            tieneAmenaza = False
        End If

        Return tieneAmenaza
    End Function

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Only the company id is passed back, because the list page shows all events for that
        ' company.
        Response.Redirect("ListarEventosRiesgoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub
End Class
