Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class ListarGuiasParaResponder
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request, so the three ids are restored from the hidden
    ''' labels on each load, including postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idMonitoreo As Integer
    ''' <summary>
    ''' Set only by ObtenerNombresDeEstudioYEmpresa, and only on the first load, so the state update
    ''' in ConsultarAreasOficinas can run only on that first request and never on a postback.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
            End If
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = Request.Item("IdEstudio")
                ' Must run before ConsultarAreasOficinas, because it sets actualizarEstado, which
                ' that method reads.
                ObtenerNombresDeEstudioYEmpresa(idEstudio)
                idMonitoreo = ConsultarMonitoreoActual(idEstudio)
                ConsultarAreasOficinas(idMonitoreo)
            End If
            ' A query-string IdMonitoreo replaces the id computed from the study, but the grid has
            ' already been bound with the computed one.
            If Not IsNothing(Request.Item("IdMonitoreo")) Then
                idMonitoreo = Request.Item("IdMonitoreo")
            End If
            ' The labels keep the ids in view state so that later postbacks, such as the row
            ' command and the back button, can rebuild them in the block below.
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdEstudio.Text = Request.Item("IdEstudio")
            lblIdMonitoreo.Text = idMonitoreo
        End If
        ' The label text is converted to Integer implicitly, so text that is not numeric would
        ' throw here.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = lblIdMonitoreo.Text
        End If
    End Sub

    Private Function ConsultarMonitoreoActual(ByVal idEstudio) As Integer
        Dim componente As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim ds As DsMonitoreo = componente.CargarMonitoreoActual(idEstudio)
        ' Only the first row of the current monitoring is used; an empty table would throw instead
        ' of returning a value.
        Return ds.TblMonitoreo(0).idMonitoreo
    End Function

    Private Sub ConsultarAreasOficinas(ByVal idMonitoreo As Integer)
        Dim componente As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim ds As DsEstudioOficina = componente.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)
        Dim contador As Integer
        Dim total As Integer
        Dim lbl As Label
        If ds.TblEstudioOficina.Count <> 0 Then
            gvAreasYOficinasMonitoreo.DataSource = ds
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            total = ds.TblEstudioOficina.Count
            ' Counts the bound data rows whose lblSi text is exactly "True", meaning guides
            ' already answered.
            For Each row As GridViewRow In gvAreasYOficinasMonitoreo.Rows
                If row.RowType = DataControlRowType.DataRow Then
                    lbl = DirectCast(row.FindControl("lblSi"), Label)
                    If lbl.Text = Boolean.TrueString Then
                        contador = contador + 1
                    End If
                End If
            Next
            Dim datosUsuario As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
            ' Not applies to the comparison, so the state is updated only when the profile id is
            ' not 6 and the study is not finished.
            If Not datosUsuario.IdPerfil = 6 And actualizarEstado Then
                ' For example, with 4 rows and 4 answered, state 3 is sent; with 2 of 4 answered,
                ' state 2 is sent; with none answered, no call is made.
                If contador = total Then
                    componente.ManejarEstadoResponderGuiasAutoaseguramiento(idEstudio, 3)
                Else
                    If contador > 0 Then
                        componente.ManejarEstadoResponderGuiasAutoaseguramiento(idEstudio, 2)
                    End If
                End If
            End If
        Else
            gvAreasYOficinasMonitoreo.Visible = False
        End If
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label = DirectCast(e.Row.FindControl("lblSi"), Label)
            Dim lblRespondida As Label = DirectCast(e.Row.FindControl("lblRespondida"), Label)
            If lblSi.Text = Boolean.TrueString Then
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
            Dim lblCreadaPorUsuario As Label = DirectCast(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            ' Rows whose lblCreadaPorUsuario is "False" have cells 2 and 3 blanked, which hides
            ' their contents for those rows.
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreasYOficinasMonitoreo.RowCommand
        Try
            If (e.CommandName = "RESPONDER") Then
                ' CommandArgument is converted implicitly to Integer, and idMonitoreo comes from
                ' the label restored in Page_Load.
                Dim idEstudioOficinaParaActualizar As Integer = e.CommandArgument
                Response.Redirect("ResponderGuia.aspx?IdEstudioOficina=" + idEstudioOficinaParaActualizar.ToString + "&IdMonitoreo=" + idMonitoreo.ToString)
            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Uses the ids restored from the labels; if a label was empty, its id stays 0 in the URL.
        Response.Redirect("MenuGuiasAutoaseguramiento.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + idEstudio.ToString())
    End Sub

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim componenteEtapa As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = componenteEtapa.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        ' Only a study that is not finished enables the automatic answer-state update.
        If Not ds.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

End Class
