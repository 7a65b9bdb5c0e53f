Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Paso 5.4: lista los controles del estudio, indica si ya tienen especificaciones y abre la edicion
''' de las especificaciones de cada uno (EditarEspecificacionesDeControl vuelve a esta pagina).
''' </summary>
Public Class ListarControlesDelEstudio
    Inherits BasePage

    ''' <summary>
    ''' Refilled from the hidden labels on every request. A field stays 0 when its label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

#Region " Controles del Formulario "
    Protected WithEvents lblIdEmpresa As Label
    Protected WithEvents lblIdEstudio As Label
    Protected WithEvents lblNombreEmpresa As Label
    Protected WithEvents lblNombreEstudio As Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblNoControles As Label
    Protected WithEvents gvControles As GridView
    Protected WithEvents btnVolver As Button
#End Region

    ''' <summary>
    ''' On the first request, the query-string ids are copied into the labels, whose view state
    ''' keeps them for later postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            Dim dsEstudio As DsEstudio = servicio.CargarEstudio(CInt(lblIdEstudio.Text))
            lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
            lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
            Dim objSesion As Sesion = Session(DATOS_SESION)
            ' The second argument is True only when the user's profile is not 6 and the study is
            ' not marked finished.
            ConsultarControles(CInt(lblIdEstudio.Text), objSesion.IdPerfil <> 6 AndAlso Not dsEstudio.TblEstudio(0).terminado)
        End If
        ' The empty-text guard keeps CInt from converting "" when the page was opened without the
        ' parameter; the field is then left at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' The grid and lblNoControles are shown in opposite ways, both decided by the row count of
    ''' TblControlAmenazaObjetivo.
    ''' </summary>
    Private Sub ConsultarControles(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean)
        Dim servicio As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Dim ds As DsAlcanceControles = servicio.ConsultarControlesDeEstudioManejoDeEstados(idEstudio, actualizarEstado)
        gvControles.DataSource = ds
        gvControles.DataBind()
        gvControles.Visible = ds.TblControlAmenazaObjetivo.Count > 0
        lblNoControles.Visible = ds.TblControlAmenazaObjetivo.Count = 0
    End Sub

    Protected Sub gvControles_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvControles.RowCommand
        If e.CommandName = "ESPECIFICAR" Then
            ' CommandArgument is the study control id. IdEmpresa is added so the editing page
            ' keeps the company context.
            Response.Redirect("EditarEspecificacionesDeControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioControl=" & CStr(e.CommandArgument))
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields restored in Page_Load, so empty labels produce 0 in the query string.
        Response.Redirect("DefinirEspecificacionesControlesEtapa5.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
