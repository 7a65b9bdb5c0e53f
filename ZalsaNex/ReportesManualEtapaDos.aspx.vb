' Shows a menu of stage-two reports for one study and sends the user to the chosen report. On the
' first request it reads IdEmpresa and IdEstudio from the request, shows the study and company
' names, and copies both ids into labels. On every request, including postbacks, Page_Load
' rebuilds the idEmpresa and idEstudio fields from those labels. The click handlers run after
' Load, so each one can append the ids to the report URL it redirects to. The back button returns
' to the manual-generation page with the same ids.
Imports Com.Alvozo.LogicaNegocio

Public Class ReportesManualEtapaDos
    Inherits BasePage

    ''' <summary>
    ''' Instance fields do not survive between requests, so these are refilled from the labels on
    ''' each load. They stay 0 when the matching label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' CType on a non-numeric query value throws an InvalidCastException, so a malformed id
            ' fails the first load.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)
                ' Names are loaded only when IdEstudio is present. IdEmpresa alone leaves the name
                ' labels unset.
                Me.obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            ' The labels hold the raw query strings, so they stay empty when a parameter is
            ' absent. The parsing below relies on that.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' Runs on first loads and postbacks alike. For example, a first request with
        ' ?IdEmpresa=5&IdEstudio=12 sets the labels to "5" and "12". A later link click reparses
        ' them to 5 and 12 before its handler builds the URL.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Reads row 0 of TblEstudio, so a result with no rows makes the indexing throw.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
        CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        dsEstudio = servicioEtapaUno.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub lnkUrlPriorizarRiesgos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPriorizarRiesgos.Click
        Response.Redirect("../Reportes/Etapa2/ReporteResultadosEvaluacionDelphy.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlRiesgosCriticos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlRiesgosCriticos.Click
        Response.Redirect("../Reportes/Etapa2/ReporteRiesgosCriticosAplicablesAlEGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlDocumentacionAmenazas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlDocumentacionAmenazas.Click
        Response.Redirect("../Reportes/Etapa2/ReporteDocumentacionAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlReporteRICategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRICategoria.Click
        ' The three SeleccionElementoParaVerReporte links differ only in VistaReporte: 1 for
        ' category, 2 for area, 3 for scenario. They pass no IdEmpresa.
        Response.Redirect("SeleccionElementoParaVerReporte.aspx" & "?IdEstudio=" & idEstudio & "&VistaReporte=" & 1)
    End Sub

    Protected Sub lnkUrlReporteRIArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRIArea.Click
        Response.Redirect("SeleccionElementoParaVerReporte.aspx" & "?IdEstudio=" & idEstudio & "&VistaReporte=" & 2)
    End Sub

    Protected Sub lnkUrlReporteRIEscenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlReporteRIEscenario.Click
        Response.Redirect("SeleccionElementoParaVerReporte.aspx" & "?IdEstudio=" & idEstudio & "&VistaReporte=" & 3)
    End Sub

    Protected Sub lnkUrlPerfilRICategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPerfilRICategoria.Click
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlPerfilRIArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPerfilRIArea.Click
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlPerfilRIEscenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPerfilRIEscenario.Click
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlPerfilRIAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPerfilRIAgente.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazasAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlPerfilRISegmento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlPerfilRISegmento.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazaSegmento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEstadisticasAmenazaCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasAmenazaCategoria.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazasRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEstadisticasAmenazaArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasAmenazaArea.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazaDependencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEstadisticasAmenazaEscenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasAmenazaEscenario.Click
        ' RawUrl is this page's own URL with its query string. It is stored under
        ' "paginaVolverReporte" before the redirect, and only this handler sets that session key.
        ' Session.Add on an existing key replaces its value.
        Dim path As String = Request.RawUrl
        Session.Add("paginaVolverReporte", path)
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazaEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Sends the ids back so the previous page can reopen the same company and study.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
