Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Public Class ReportesManualEtapaCinco
    Inherits BasePage

    ''' <summary>
    ''' Holds the company and study ids for the current request only; Page_Load restores them on
    ''' every load, including postbacks, and the click handlers below pass them on in their redirect
    ''' URLs.
    ''' </summary>
    Private idEmpresa As Int32
    Private idEstudio As Int32


    ''' <summary>
    ''' Runs before any click handler in the page lifecycle, so the fields are filled by the time a
    ''' link is clicked.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The query string is read only on the first request. Postbacks rebuild the ids from the
        ' label text instead.
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' The study's name and company name are looked up only when IdEstudio is present
                ' in the query string.
                obtenerNombreEmpresaAndEstudio(idEstudio)

            End If

            ' The raw query values are copied into the labels so they can be read back on later
            ' postbacks. If a parameter is missing, its label is left empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' An empty label leaves the field at 0, so the redirects then send IdEmpresa=0. Label text
        ' that is not numeric makes CInt throw.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If (lblIdEstudio.Text <> "") Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    ''' <summary>
    ''' Loads the study through the service locator and shows its name and company name from the
    ''' first row of the returned table.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = servicio.CargarEstudio(idEstudio)
        ' Only row 0 is read; if the table has no rows, indexing it throws instead of leaving the
        ' labels blank.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Each report link redirects to a stage-five report page, passing both ids as query
    ''' parameters. For example, company 3 and study 7 give "?IdEmpresa=3&amp;IdEstudio=7".
    ''' </summary>
    Protected Sub lnkUrlControlesPorEscenario_Click(sender As Object, e As EventArgs) Handles lnkUrlControlesPorEscenario.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesEscenarioRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAmenazasPorEscenario_Click(sender As Object, e As EventArgs) Handles lnkUrlAmenazasPorEscenario.Click
        Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorEscenarioYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlObjetivosPorEscenario_Click(sender As Object, e As EventArgs) Handles lnkUrlObjetivosPorEscenario.Click
        Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorEscenarioYObjetivosControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlControlesPorArea_Click(sender As Object, e As EventArgs) Handles lnkUrlControlesPorArea.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesPorAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAmenazasPorArea_Click(sender As Object, e As EventArgs) Handles lnkUrlAmenazasPorArea.Click
        Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlObjetivosPorArea_Click(sender As Object, e As EventArgs) Handles lnkUrlObjetivosPorArea.Click
        Response.Redirect("../Reportes/Etapa5/ReporteAlcanceControlesPorAreaOrganizacionalYObjetivosControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlControlesPorEstudio_Click(sender As Object, e As EventArgs) Handles lnkUrlControlesPorEstudio.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCuantificacionAlcanceControlesEnElEGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAnalisisCosto_Click(sender As Object, e As EventArgs) Handles lnkUrlAnalisisCosto.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCostoControlesPorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAnalisisCostoBeneficio_Click(sender As Object, e As EventArgs) Handles lnkUrlAnalisisCostoBeneficio.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCostoBeneficioControlesPorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAnalisisCostoEfectividad_Click(sender As Object, e As EventArgs) Handles lnkUrlAnalisisCostoEfectividad.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCostoEfectividadControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEspeficicaciones_Click(sender As Object, e As EventArgs) Handles lnkUrlEspeficicaciones.Click
        ' Unlike the other links, this one sends only the study id, plus VistaReporte=5 to the
        ' selection page.
        Response.Redirect("SeleccionElementoParaVerReporte.aspx?IdEstudio=" & idEstudio & "&VistaReporte=" & 5)
    End Sub

    ''' <summary>
    ''' Returns to the manual generation page with the same two ids.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("GenerarManualAdmonRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
