Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes
Partial Public Class PerfilRIEscenario
    Inherits BasePage

#Region "DECLARACIONES"

    ''' <summary>
    ''' Shows a study's inherent risk profile broken down by scenario, as a grid and a report, and
    ''' links each row to a per-scenario detail page. On the first request, the company and study
    ''' ids come from the query string. The grid and report are loaded, then the study's names and
    ''' finished flag, and the study's state is updated last. The ids are copied into labels and
    ''' read back from them on every request, because these fields start at zero on each request.
    ''' `actualizarEstado` is the only state passed between the two loading calls.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEscenario As Integer
    Private actualizarEstado As Boolean

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' On a postback the query-string block is skipped, so the ids come only from the labels
    ''' restored from view state. If a label is empty, its field stays 0.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            'RECIBIENDO LOS PARAMETROS DE LA URL
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                LlenarPerfilRiesgoInherente(idEstudio)
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ' This call must stay after `obtenerNombreEmpresaAndEstudio`, which sets
                ' `actualizarEstado`. Called earlier, the flag would still be False and no state
                ' update would happen.
                ActualizarEstadoPerfilRIEscenario(idEstudio)
            End If

            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")

        End If
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

    End Sub

    ''' <summary>
    ''' Binds the grid to the scenario-level data and gives the report viewer's report the same
    ''' study id, so the grid and the chart show one study.
    ''' </summary>
    Private Sub LlenarPerfilRiesgoInherente(ByVal idEstudioRI As Integer)
        Dim ds As DsEstudioAmenazaEscenario
        Dim reporte As ReporteGraficaPerfileriesgoInherentePorEscenario

        Dim logica As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ds = logica.ConsultarRiesgoInherentePorEscenario(idEstudioRI)
        gvPerfilRIEscenario.DataSource = ds
        gvPerfilRIEscenario.DataBind()
        gvPerfilRIEscenario.Visible = True

        'Reporte
        reporte = rvReporteGraficaPerfileriesgoInherentePorEscenario.Report
        reporte.IdEstudio = idEstudioRI
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsEstudio

        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = logica.CargarEstudio(idEstudio)

        ' Reads only the first row of `TblEstudio`, so `CargarEstudio` must return at least one
        ' row for the study.
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        ' Only an unfinished study raises the flag. For a finished study it stays False, and
        ' `ActualizarEstadoPerfilRIEscenario` makes no call.
        If (ds.TblEstudio(0).terminado = False) Then
            actualizarEstado = True
        End If
    End Sub

    Protected Sub ActualizarEstadoPerfilRIEscenario(ByVal idEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaDos
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim infoSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' The update runs only when the session's `IdPerfil` differs from 6 and the flag is True.
        ' For example, profile 6 with an unfinished study skips it.
        If (infoSesion.IdPerfil <> 6 And actualizarEstado = True) Then

            logica.ActualizarEstadoPerfilRIPorEscenario(idEstudio)

        End If
    End Sub

    Protected Sub gvPerfilRIEscenario_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvPerfilRIEscenario.RowCommand
        ' `CommandArgument` carries the scenario id. `idEstudio` here was restored from
        ' `lblIdEstudio` in `Page_Load`, since the click is a postback.
        If e.CommandName = "VER" Then
            idEscenario = CInt(e.CommandArgument)
            Response.Redirect("PerfilRIEscenarioNivelDos.aspx?IdEscenario=" & idEscenario & "&IdEstudio=" & idEstudio)
        End If
    End Sub

    Protected Sub gvPerfilRIEscenario_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvPerfilRIEscenario.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim label As Label = e.Row.FindControl("lblColor")
            Dim valor As String = label.Text

            ' The hidden label's text picks colours for the fifth cell (index 4). Green gets white
            ' text and the other colours black. Any other text leaves the cell's default colours.
            Select Case valor
                Case "rojo"
                    e.Row.Cells(4).BackColor = Color.Red
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "amarillo"
                    e.Row.Cells(4).BackColor = Color.Yellow
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(4).BackColor = Color.Orange
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(4).BackColor = Color.Green
                    e.Row.Cells(4).ForeColor = Color.White
            End Select
        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Both ids come from the labels restored in `Page_Load`.
        Response.Redirect("SeleccionarPerfilRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub


    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' Mandar el id del estudio
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        ' The company id is read from the current request's query string, not the label, while the
        ' study id comes from the restored field.
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

#End Region

End Class
