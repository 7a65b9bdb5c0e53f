''' <summary>
''' Code-behind for a menu page of stage-three report links tied to one company and one study. On
''' the first request it reads IdEmpresa and IdEstudio from the request, shows the study and company
''' names, and copies the raw ids into two labels. On every load, postbacks included, it parses the
''' ids back from those labels into the fields. Each click handler then redirects to a report page,
''' or back to the manual page, with both ids in the query string.
''' </summary>
Public Class ReportesManualEtapaTres
    Inherits BasePage
    ''' <summary>
    ''' Page fields start at zero on every request, so Page_Load must restore them from the labels
    ''' before any click handler builds a URL.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The request value is converted to Integer implicitly, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' The names are only looked up when IdEstudio is present.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' A missing parameter leaves the label empty, and later loads skip the parse for that
            ' id.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' For example, ?IdEmpresa=7 sets the label to "7", and every postback gets 7 back through
        ' CInt. An empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub
    ''' <summary>
    ''' The parameter shadows the field of the same name. Only the first row of TblEstudio is read,
    ''' so the loaded study must have at least one row.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicioEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEstudio = servicioEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' If an id was never supplied, its value of 0 is sent, e.g. IdEstudio=0.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The remaining handlers use the same pattern, each targeting a different page under
    ''' ../Reportes/Etapa3.
    ''' </summary>
    Protected Sub lnkUrlRelacionEscenariosAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlRelacionEscenariosAreas.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionEscenariosAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlRelacionRiesgosEscenarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlRelacionRiesgosEscenarios.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionEscenariosCategoriasRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlRelacionRiesgosAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlRelacionRiesgosAreas.Click
        Response.Redirect("../Reportes/Etapa3/ReporteRelacionAreasCategoriasRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAmenazasEscenariosAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAmenazasEscenariosAreas.Click
        Response.Redirect("../Reportes/Etapa3/ReporteAmenazasEscenarioDependencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAmenazasRiesgosEscenarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAmenazasRiesgosEscenarios.Click
        Response.Redirect("../Reportes/Etapa3/ReporteAmenazasDependenciasEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlAmenazasRiesgosAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlAmenazasRiesgosAreas.Click
        Response.Redirect("../Reportes/Etapa3/ReporteAmenazasRiesgosDependencias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkUrlEscenariosObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEscenariosObjetivos.Click
        Response.Redirect("../Reportes/Etapa3/ReporteObjetivosControlEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    Protected Sub lnkUrlEstadisticasObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlEstadisticasObjetivos.Click
        Response.Redirect("../Reportes/Etapa3/ReporteEstadisticaObjetivosControlEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
