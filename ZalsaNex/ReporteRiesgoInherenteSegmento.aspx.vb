Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page that shows the inherent-risk profile by segment for one study and agent. It fills a grid
''' and a chart report on first load and keeps the company, study and agent ids in labels, because
''' plain fields are reset on every request.
''' </summary>
Public Class ReporteRISegmento
    Inherits BasePage

    ''' <summary>
    ''' Page_Load restores idEmpresa, idEstudio and idAgente from the labels on each request, but it
    ''' does not restore idSegmento or actualizarEstado.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idAgente As Integer
    Dim idSegmento As Integer
    ''' <summary>
    ''' Only ObtenerIdEmpresa sets this, and only on first load. LlenarPerfilRiesgoInherenteSegmento
    ''' reads it later in the same request, so the study lookup must run before the grid is filled.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' If IdEstudio is missing from the request, the lookup is skipped and actualizarEstado
            ' stays False, so no status update follows.
            If (IsNothing(Request("IdEstudio"))) = False Then
                idEstudio = Request("IdEstudio")
                idEmpresa = ObtenerIdEmpresa(idEstudio)
            End If

            If (IsNothing(Request("IdAgente"))) = False Then
                idAgente = Request("IdAgente")
                idEstudio = Request("IdEstudio")
                ' idEmpresa has already been set at this point, and the RowDataBound handler needs
                ' it when this call binds the grid and builds the header row.
                LlenarPerfilRiesgoInherenteSegmento(idEstudio, idAgente)

            End If

            ' Integer fields default to 0, so a missing parameter is stored in its label as "0".
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdAgente.Text = idAgente

        End If
        ' This runs on every request, postbacks included, so the click and row-command handlers
        ' see the ids from the first load. A blank label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If

        If lblIdAgente.Text <> "" Then
            idAgente = CType(lblIdAgente.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Returns the company id by way of the label text, which is converted implicitly to Integer.
    ''' Only the first row of the study table is read.
    ''' </summary>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer
        Dim datosEstudio As DsEstudio
        Dim servicioEstudios As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        'Carga Información del actual estudio
        datosEstudio = servicioEstudios.CargarEstudio(idEstudio)
        Me.lblIdEmpresa.Text = datosEstudio.TblEstudio(0).idEmpresa
        Me.lblNombreEmpresa.Text = datosEstudio.TblEstudio(0).nombreEmpresa
        Me.lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
        'modificacion para actualizar estado del estudio
        If datosEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
        Return Me.lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' If rows are found, it binds them and passes the study and agent ids to the chart report. If
    ''' there are none, it hides both and shows the no-segment label.
    ''' </summary>
    Private Sub LlenarPerfilRiesgoInherenteSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer)
        Dim dsAmenazas As DsEstudioAmenazaSegmento
        Dim servicioAGR As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim sesionUsuario As Sesion

        dsAmenazas = servicioAGR.ConsultarRiesgoInherentePorSegmentos(idEstudio, idAgente)
        If dsAmenazas.TblEstudioAmenazaSegmento.Count > 0 Then
            Me.gvPerfilRISegmento.DataSource = dsAmenazas
            Me.gvPerfilRISegmento.DataBind()
            Me.gvPerfilRISegmento.Visible = True
            ' The viewer's Report is cast to the specific report type so its IdEstudio and
            ' IdAgente properties can be set.
            Dim ReporteRIAS As Com.Alvozo.Reportes.ReporteGraficaRiesgoInherentePorSegmento = Me.rvReporteGraficaRiesgoInherentePorSegmento.Report
            ReporteRIAS.IdEstudio = idEstudio
            ReporteRIAS.IdAgente = idAgente
            ' Carga y asignación de la gráfica
            Me.rvReporteGraficaRiesgoInherentePorSegmento.Visible = True
        Else
            Me.lblNoSegmento.Visible = True
            Me.gvPerfilRISegmento.Visible = False
            Me.rvReporteGraficaRiesgoInherentePorSegmento.Visible = False
        End If

        'Se hace que el estado del estudio se actualice solamente si el que ingresó no es un consultor
        'a.Obtener sesión de usuario
        sesionUsuario = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)

        ' This check runs whether or not rows were found. A user with profile id 6 never triggers
        ' the update.
        If sesionUsuario.IdPerfil <> 6 And actualizarEstado = True Then
            'b.Actualizar estado del estudio
            servicioAGR.ActualizarEstadoPerfilRiesgoInherentePorSegmento(idEstudio)
        End If

    End Sub

    ''' <summary>
    ''' The VER command carries the segment id in CommandArgument. idEstudio comes from the label
    ''' value restored in Page_Load, and IdPagina is always 1.
    ''' </summary>
    Protected Sub gvPerfilRISegmento_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRISegmento.RowCommand
        Dim idPagina As Integer = 1
        If e.CommandName = "VER" Then
            idSegmento = e.CommandArgument
            Response.Redirect("ReporteRIAgenteGeneradorNivelDos.aspx?IdSegmento=" & idSegmento & "&IdEstudio=" & idEstudio & "&IdPagina=" & idPagina)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idEmpresa = lblIdEmpresa.Text
        Response.Redirect("ListarAgentesGeneradoresEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa2/ReporteAmenazaSegmento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The header cells 5 to 8 receive the descriptions from rows 0 to 3 of the company's
    ''' inherent-risk table, in order, so row 0 labels cell 5. The table must have at least four
    ''' rows.
    ''' </summary>
    Private Sub gvPerfilRISegmento_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvPerfilRISegmento.RowDataBound
        If e.Row.RowType = DataControlRowType.Header Then
            Dim sistemaArgos As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Dim datosRiesgoInherente As DsRiesgoInherente = sistemaArgos.ConsultarRiesgoInherente(idEmpresa)
            e.Row.Cells(5).Text = CType(datosRiesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion"), String)
            e.Row.Cells(6).Text = CType(datosRiesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion"), String)
            e.Row.Cells(7).Text = CType(datosRiesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion"), String)
            e.Row.Cells(8).Text = CType(datosRiesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion"), String)
        End If
    End Sub
End Class
