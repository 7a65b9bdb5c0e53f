Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows, for one study, a grid of inherent risk per generating agent alongside a chart report, and
''' sends the user to a drill-down page, back to profile selection, or to a printable report. On the
''' first request it reads the company and study ids from the query string, loads the study and
''' company names, binds the grid and gives the chart its study id. The ids are copied into labels
''' so that postbacks can restore them into the fields, which start at zero on every request. While
''' the grid binds, four of its header cells take their text from the company's inherent risk
''' configuration.
''' </summary>
Public Class ReporteRIAgenteGenerador
    Inherits BasePage
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAgente As Integer
    Private idPagina As Integer
    Private opcion As Integer

    ''' <summary>
    ''' Set by obtenerNombreEmpresaAndEstudio when the study is not finished and read by
    ''' LlenarPerfilRiesgoInherenteAgente, so the first must run before the second, as it does on
    ''' the lines below.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
            End If
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = Request.Item("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
                Me.LlenarPerfilRiesgoInherenteAgente(idEstudio)
            End If
            ' The labels keep the ids across postbacks through view state; a missing query value
            ' leaves the field at 0, so the label then holds "0".
            Me.lblIdEmpresa.Text() = idEmpresa
            Me.lblIdEstudio.Text() = idEstudio

        End If

        ' Runs on every request, including the first, so the click and row-command handlers, which
        ' fire after Load, see the restored ids.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If

    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sgr As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio
        ds = sgr.CargarEstudio(idEstudio)

        Me.lblNombreEstudio.Text = ds.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio.Item(0).nombreEmpresa
        ' Only an unfinished study leads to a status update later.
        If ds.TblEstudio.Item(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub

    Private Sub LlenarPerfilRiesgoInherenteAgente(ByVal idEstudio As Integer)
        Dim sgr As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsEstudioAmenazaAgente
        ds = sgr.ConsultarRiesgoInherentePorAgenteGenerador(idEstudio)
        Me.gvPerfilRIAgente.DataSource = ds
        Me.gvPerfilRIAgente.DataBind()
        Me.gvPerfilRIAgente.Visible = True

        Dim ses As Sesion = Session.Item(WebCambios.DATOS_SESION)
        ' The status is updated only for users whose profile id is not 6, and only while the study
        ' is unfinished.
        If ses.IdPerfil <> 6 And actualizarEstado Then
            sgr.ActualizarEstadoPerfilRiesgoInherentePorAgente(idEstudio)
        End If

        ' The chart report pulls its own data using this study id.
        Dim report As ReporteGraficaRiesgoInherentePorAgente = Me.rvReporteGraficaRiesgoInherentePorAgente.Report
        report.IdEstudio = idEstudio

    End Sub


    Protected Sub gvPerfilRIAgente_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRIAgente.RowCommand
        ' The level-two page is always opened at page 0.
        Dim idPaginaDos As Integer = 0
        If e.CommandName = "VER" Then
            ' The grid's command argument carries the agent id of the clicked row.
            Me.idAgente = e.CommandArgument
            Response.Redirect("ReporteRIAgenteGeneradorNivelDos.aspx?IdAgente=" & Me.idAgente & "&IdEstudio=" & Me.idEstudio & "&IdPagina=" & idPaginaDos)
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionarPerfilRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazasAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Runs during DataBind on the first request, after idEmpresa has been read from the query
    ''' string. Rows 0 to 3 of the configuration fill header cells 5 to 8 in that order.
    ''' </summary>
    Private Sub gvPerfilRIAgente_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvPerfilRIAgente.RowDataBound
        If e.Row.RowType = DataControlRowType.Header Then
            Dim ces As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Dim dsRiesgoInherente As DsRiesgoInherente
            dsRiesgoInherente = ces.ConsultarRiesgoInherente(Me.idEmpresa)
            e.Row.Cells(5).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(0)("descripcion")
            e.Row.Cells(6).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(1)("descripcion")
            e.Row.Cells(7).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(2)("descripcion")
            e.Row.Cells(8).Text = dsRiesgoInherente.TblRiesgoInherente.Rows(3)("descripcion")
        End If
    End Sub
End Class
