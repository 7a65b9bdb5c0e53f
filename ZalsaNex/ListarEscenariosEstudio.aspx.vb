Imports System.Resources
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class ListarEscenariosEstudio
    Inherits BasePage

    ''' <summary>
    ''' Starts as the IdEmpresa query value, but ObtenerIdEmpresa overwrites it with the study's
    ''' company when IdEstudio is present. On postbacks it is restored from lblIdEmpresa, because
    ''' fields do not survive between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' Set only by ObtenerIdEmpresa, when the study is not finished, and read by
    ''' LlenarDatosEscenarios in the same request. It is never stored in a label, so it stays False
    ''' on postbacks.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)
                'Obtener estudio y obtener aca id empresa
                ObtenerIdEmpresa(idEstudio)
                LlenarDatosEscenarios(CType(Request("IdEstudio"), Integer))
            End If
            ' The labels carry both ids across postbacks. A missing query parameter leaves the
            ' field at 0, and "0" is written.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If
        ' Runs on every request, so the click handlers and redirects see the ids saved on the
        ' first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If
    End Sub


    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)

        Dim dsResultados As DsEstudioEscenario = servicio.ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos(idEstudio)
        gvListaEscenario.DataSource = dsResultados
        gvListaEscenario.DataBind()
        gvListaEscenario.Visible = True

        Dim misesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Recounting and saving the relation status is skipped for profile 6 and for finished
        ' studies.
        If Not (misesion.IdPerfil = 6) And actualizarEstado Then
            ControlarEstadosDeRelacionEscenarioObjetivo()
        End If
    End Sub

    Protected Sub gvListaEscenario_RowCommand(ByVal sender As System.Object, ByVal e As GridViewCommandEventArgs) Handles gvListaEscenario.RowCommand
        Try
            If e.CommandName = "RELACIONAR" Then
                Dim idEstudioEscenario = CType(e.CommandArgument, Integer)
                ' The target page gets the scenario id from the row's CommandArgument, along with
                ' both ids, so it can return to this study.
                Response.Redirect("EstablecerRelacionObjetivosControlConEscenarios.aspx?IdEstudioEscenario=" & CType(idEstudioEscenario, String) & "&IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudio=" & lblIdEstudio.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ElaborarMapaDeRiesgos.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudio=" & CType(idEstudio, String))
    End Sub

    Protected Sub gvListaEscenario_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaEscenario.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblRFR As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRFR2 As Label = CType(e.Row.FindControl("lblRelacionado"), Label)
            ' lblSi holds the bound boolean rendered as text, so only the exact string "True"
            ' counts as related. Anything else, including an empty value, shows the localized
            ' "No".
            If lblRFR.Text = Boolean.TrueString Then
                lblRFR2.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRFR2.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Private Sub ControlarEstadosDeRelacionEscenarioObjetivo()
        Dim conteo As Integer
        Dim servicio As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)

        For Each row As GridViewRow In gvListaEscenario.Rows
            If row.RowType = DataControlRowType.DataRow Then
                Dim lblRelacionado As Label = CType(row.FindControl("lblRelacionado"), Label)
                ' Counts related rows by comparing against the localized text that RowDataBound
                ' wrote. Both must use the same "lblSi" resource or nothing is counted.
                If lblRelacionado.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblSi")) Then
                    conteo = conteo + 1
                End If
            End If
        Next
        btnReporte.Enabled = conteo > 0

        ' For example, with 5 rows and 2 related, the study is set to in-study. With 5 of 5
        ' related, only the finished state is set. With 0 related, neither call runs and the
        ' report stays disabled.
        If (conteo > 0 And (Not conteo = gvListaEscenario.Rows.Count)) Then
            servicio.FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos(idEstudio)
        End If

        ' An empty grid also meets this condition (0 = 0), so a study with no scenarios is marked
        ' finished.
        If (conteo = gvListaEscenario.Rows.Count) Then
            servicio.FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos(idEstudio)
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa3/ReporteEscenariosObjetivosControl.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudio=" & CType(idEstudio, String))

    End Sub

    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsResultados As DsEstudio = servicio.CargarEstudio(idEstudio)
        ' Only the first row of TblEstudio is read. The study id is expected to match a stored
        ' study.
        idEmpresa = dsResultados.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dsResultados.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsResultados.TblEstudio(0).nombreEstudio
        ' An unfinished study flags the page to recompute and save the relation status after the
        ' grid is bound.
        If Not dsResultados.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

End Class
