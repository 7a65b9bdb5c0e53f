Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.SistemaGestionRiesgos

''' <summary>
''' Displays the average compliance for one study area under the current monitoring, and the
''' averages for that area's offices when it has any. On the first request, Page_Load reads the
''' company, study and monitoring ids from the query string, fills the area dropdown and immediately
''' loads the grids for the first area. The ids live in private fields that are reset on every
''' request, so Page_Load restores them from two labels and ViewState. The button handlers rely on
''' those restored values, because Page_Load runs before them. The office grid and the report button
''' are shown only when the area's data says it has offices.
''' </summary>
Public Class VerPromedioRRPorAreaSegunMonitoreoActual
    Inherits BasePage


    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioArea As Integer
    Private idMonitoreoActual As Integer
    Private idEstudioOficina As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The company id is set only when the parameter exists; otherwise the field stays 0
            ' until it is restored from the label below.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            idMonitoreoActual = Request("IdMonitoreo")
            ' ViewState keeps the monitoring id across postbacks, because the field is cleared on
            ' each request.
            ViewState("IdMonitoreo") = idMonitoreoActual
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                LlenarDatosAreas(idEstudio)
                ObtenerNombresDeEstudioYEmpresa(idEstudio)
            End If
            ' The raw query values are stored in the labels so later postbacks can recover the
            ' company and study ids.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' These lines run on every request, including postbacks, so that the click handlers see
        ' the ids from the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If Not IsNothing(ViewState("IdMonitoreo")) Then
            idMonitoreoActual = CInt(ViewState("IdMonitoreo"))
        End If
        habilitarControles()
    End Sub

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim servicioEstudios As ISistemaGestionRiesgosEtapaUno
        servicioEstudios = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno),  _
                                    ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudioCifradoDescifrado As DsEstudio
        dsEstudioCifradoDescifrado = servicioEstudios.CargarEstudio(idEstudio)

        ' The names come from the first row of the study table only.
        lblNombreEstudio.Text = dsEstudioCifradoDescifrado.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudioCifradoDescifrado.TblEstudio(0).nombreEmpresa
    End Sub

    Public Function habilitarControles()
        Dim datosSesion As Sesion
        datosSesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        ' A session profile id of 6 adds the area dropdown to the base page's
        ' ControlesExcluidosReadOnly collection.
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpAreas)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    Private Sub LlenarDatosAreas(ByVal idEstudio As Integer)
        Dim servicioEstudioArea As ISistemaGestionRiesgosEtapaSiete
        servicioEstudioArea = CType(LocalizadorServicios.ObtenerServicio (LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                                    ISistemaGestionRiesgosEtapaSiete)

        Dim dsEstudioArea As DsEstudioArea
        dsEstudioArea = servicioEstudioArea.ConsultarAreasDeMonitoreoActualPorIdEstudio(idEstudio)
        drpAreas.DataSource = dsEstudioArea
        drpAreas.DataTextField = dsEstudioArea.TblEstudioArea.identificadorNombreColumn.ColumnName
        drpAreas.DataValueField = dsEstudioArea.TblEstudioArea.idEstudioAreaColumn.ColumnName
        ' After DataBind, the first area becomes the selected value, so the cargarAreas call below
        ' loads that area.
        drpAreas.DataBind()
        cargarAreas()
    End Sub

    Protected Sub cargarAreas()
        Dim servicioMapaRiesgoEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        servicioMapaRiesgoEtapaSiete = CType(LocalizadorServicios.ObtenerServicio _
        (LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
        ISistemaGestionRiesgosEtapaSiete)
        Dim daoEvaluacionCumplimiento As DaoEvaluacionCumplimiento = New DaoEvaluacionCumplimiento
        Dim datasetEvaluacionCumplimiento As DataSet = Nothing

        ' The same area id is used for both queries below, together with the restored company,
        ' study and monitoring ids.
        idEstudioArea = CInt(drpAreas.SelectedValue)

        datasetEvaluacionCumplimiento = daoEvaluacionCumplimiento. _
        CumplimientoXAreaEscenarioPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioArea)

        gvArea.DataSource = datasetEvaluacionCumplimiento
        gvArea.DataBind()
        gvArea.Visible = True

        ' Only the first row's tieneOficinas flag decides which branch runs. When it is false, the
        ' office list and the report button are hidden and the "no offices" label is shown.
        If datasetEvaluacionCumplimiento.Tables(0).Rows(0).Item("tieneOficinas") = False Then
            lblNoOficinas.Visible = True
            gvListaOficinas.Visible = False
            lblOficinas.Visible = False
            btnReporte.Visible = False
        Else
            ' This reuses the dataset variable. After this line it holds the per-office averages
            ' instead of the area result already bound to gvArea.
            datasetEvaluacionCumplimiento = daoEvaluacionCumplimiento. _
            CumplimientoXAreaOficinaPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioArea)

            lblOficinas.Visible = True
            gvListaOficinas.DataSource = datasetEvaluacionCumplimiento
            gvListaOficinas.DataBind()
            gvListaOficinas.Visible = True
            lblNoOficinas.Visible = False
            btnReporte.Visible = True
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' IdPagina is always sent as 0.
        Response.Redirect("ValorarSADelRiesgo.aspx?IdEmpresa=" & _
                        idEmpresa & "&IdEstudio=" & _
                        idEstudio & "&IdPagina=" & _
                        0 _
                        )
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The report receives the currently selected area and the monitoring id that was restored
        ' from ViewState.
        Response.Redirect( _
            "../Reportes/Etapa7/ReportePromedioPEPorOficinasParaArea.aspx?IdEmpresa=" & _
             idEmpresa & "&IdEstudio=" & _
             idEstudio & "&IdEstudioArea=" & drpAreas.SelectedValue _
             & "&idMonitoreo=" & _
             idMonitoreoActual)
    End Sub
End Class
