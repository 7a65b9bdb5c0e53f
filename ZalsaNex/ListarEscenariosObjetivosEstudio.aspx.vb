' Lists the objectives of each scenario in a risk study and lets the user open the threat-relation
' page for one objective. The study's relation step can also be set to pending. On the first
' request Page_Load resolves the company and study from the query string. It then binds the
' scenario drop-down through LlenarDatosEscenarios, and MostrarObjetivos fills the grid for the
' selected scenario. When every listed objective is related, ConsultarAmenazasSinRelacionar looks
' for threats or controls still unlinked, relabels affected scenarios and may set the
' state-machine step to PENDIENTE. The ids are kept in labels between postbacks, because the
' page's fields start over on each request.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.Mensajes
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl

Public Class ListarEscenariosObjetivosEstudio
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request. Page_Load restores idEmpresa and idEstudio from
    ''' the labels, but idEstudioEscenario is set only on the first request.
    ''' </summary>
    Dim idEmpresa, idEstudio, idEstudioEscenario As Integer
    ''' <summary>
    ''' Passed to the scenario query. ObtenerIdEmpresa sets it True for an unfinished study, and
    ''' profile 6 forces it False. On postbacks nothing sets it, so it stays False.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' A company id from the query is overwritten when IdEstudio or IdEstudioEscenario is
            ' also given, because ObtenerIdEmpresa reloads it from the study.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = CStr(idEstudio)
                ObtenerIdEmpresa(idEstudio)
                LlenarDatosEscenarios(idEstudio)
            End If
            ' This can run after the IdEstudio branch, in which case the drop-down is bound again
            ' for the scenario's own study. ObtenerIdEstudio also fills the company and study
            ' labels.
            If Not IsNothing(Request("IdEstudioEscenario")) Then
                idEstudioEscenario = CInt(Request("IdEstudioEscenario"))
                idEstudio = ObtenerIdEstudio(idEstudioEscenario)
                lblIdEstudio.Text = CStr(idEstudio)
                LlenarDatosEscenarios(idEstudio)
                ' LlenarDatosEscenarios has already shown the first scenario. The requested one is
                ' selected here and the grid is rebuilt for it. A value that is not in the list
                ' makes the SelectedValue assignment throw.
                drpEscenarios.SelectedValue = CStr(idEstudioEscenario)
                MostrarObjetivos()
            End If
        End If
        ' Runs on every request, postbacks included, so the click and change handlers that run
        ' after Load see the ids kept in the labels.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        Me.habilitarControles()
    End Sub
    ''' <summary>
    ''' For profile 6, adds both drop-downs and the report button to the base page's
    ''' ControlesExcluidosReadOnly collection. Returns that collection for every profile.
    ''' </summary>
    Public Function habilitarControles() As Object
        Dim sesionUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If sesionUsuario.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(drpEscenarios)
            ControlesExcluidosReadOnly.Add(btnReporte)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)
        Dim myISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)

        Dim sesionUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 always queries with False. Other profiles keep whatever value ObtenerIdEmpresa
        ' left, because both inner branches assign the value already held.
        If sesionUsuario.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If

        Dim dsEstudioEscenario As DsEstudioEscenario = myISistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(idEstudio, actualizarEstado)
        drpEscenarios.DataSource = dsEstudioEscenario
        drpEscenarios.DataTextField = dsEstudioEscenario.TblEstudioEscenario.estado_descripcionEscenarioColumn.ColumnName
        drpEscenarios.DataValueField = dsEstudioEscenario.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpEscenarios.DataBind()
        ' Runs after DataBind so that a scenario is selected. An empty scenario list leaves
        ' SelectedValue empty, and an empty grid is shown.
        MostrarObjetivos()
    End Sub

    Private Sub MostrarObjetivos()

        Dim myISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)

        ' SelectedValue is empty when the scenario list is empty. In that case the grid is cleared
        ' and the threat check is skipped.
        If drpEscenarios.SelectedValue = "" Then
            gvListaObjetivos.DataSource = Nothing
            gvListaObjetivos.DataBind()
            gvListaObjetivos.Visible = True
            AmenazasNoRelacionadas.Visible = False
            Exit Sub
        End If

        Dim dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio = myISistemaGestionRiesgosEtapaTres.ConsultarObjetivosPorIdEstudioEscenario(CInt(drpEscenarios.SelectedValue))
        gvListaObjetivos.DataSource = dsEscenarioObjetivoEstudio
        gvListaObjetivos.DataBind()
        gvListaObjetivos.Visible = True
        AmenazasNoRelacionadas.Visible = False

        ' Reloads the study's scenarios with the current flag before the relation check. On
        ' drop-down postbacks the flag is False.
        Dim listaEscenarios As DsEstudioEscenario = myISistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(CInt(lblIdEstudio.Text), actualizarEstado)
        ConsultarAmenazasSinRelacionar(listaEscenarios)

    End Sub

    Protected Sub gvListaObjetivos_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaObjetivos.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRelacionado As Label = CType(e.Row.FindControl("lblRelacionado"), Label)
            ' lblSi holds the bound value as text. Only the exact Boolean.TrueString text shows
            ' the localized yes; any other text shows no.
            If lblSi.Text = Boolean.TrueString Then
                lblRelacionado.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblSi")))
            Else
                lblRelacionado.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblNo")))
            End If
        End If
    End Sub

    Protected Sub gvListaObjetivos_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaObjetivos.RowCommand
        Try

            ' CommandArgument is expected to hold the row's scenario-objective id.
            ' Response.Redirect ends the request with a ThreadAbortException, which this Catch
            ' does not take. A failing CInt also passes through it.
            If e.CommandName = "RELACIONAR" Then
                Dim idEscenarioObjetivoEstudio As Integer = CInt(e.CommandArgument)
                Response.Redirect("EstablecerRelacionObjetivosControlConAmenazas.aspx?IdEscenarioObjetivoEstudio=" _
                & CStr(idEscenarioObjetivoEstudio) & "&IdEstudio=" & Me.lblIdEstudio.Text)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The ids come from the labels restored in Page_Load, which runs before this click
        ' handler.
        Response.Redirect("ElaborarMapaDeRiesgos.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub

    Private Function ObtenerIdEstudio(ByVal idEstudioEscenario As Integer) As Integer
        Dim myISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        Dim dsEstudioEscenario As DsEstudioEscenario = myISistemaGestionRiesgosEtapaTres.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        ' Reads only the first row, so an empty result throws on index 0. As a side effect it
        ' fills the company and study labels and may set actualizarEstado.
        ObtenerIdEmpresa(dsEstudioEscenario.TblEstudioEscenario(0).idEstudio)
        Return dsEstudioEscenario.TblEstudioEscenario(0).idEstudio
    End Function

    Private Function AmenazasPorRelacionar() As Integer
        Dim daoEscenarioObjetivoEstudio As New DaoEscenarioObjetivoEstudio
        ' Each row from AmenazaSinControlObjetivo for the study carries an idEstudioEscenario and
        ' an idAmenaza.
        Dim dtsAmenazasObjetivos As DataSet = daoEscenarioObjetivoEstudio.AmenazaSinControlObjetivo(idEstudio, "")
        Dim amenazas As String
        ' The count covers rows from every scenario of the study, not only the selected one, and
        ' it is the return value.
        Dim contObjetivos As Integer = dtsAmenazasObjetivos.Tables(0).Rows.Count
        amenazas = ""
        Dim dtrAmenazasObjetivos As DataRow
        Dim i As Integer
        For Each dtrAmenazasObjetivos In dtsAmenazasObjetivos.Tables(0).Rows
            For i = 0 To (drpEscenarios.Items.Count - 1)
                If dtrAmenazasObjetivos("idEstudioEscenario") = drpEscenarios.Items(i).Value Then
                    ' Replaces the localized finished marker with the in-study one in the first
                    ' matching item's text. Texts without the marker stay unchanged.
                    drpEscenarios.Items(i).Text = Replace(drpEscenarios.Items(i).Text, CStr(Me.GetGlobalResourceObject("Idioma", "lblTerminadoM")), CStr(Me.GetGlobalResourceObject("Idioma", "lblEnEstudio")))
                    Exit For
                End If
            Next
            If dtrAmenazasObjetivos("idEstudioEscenario") = drpEscenarios.SelectedValue Then
                ' Example: threats 4 and 9 in the selected scenario build "4, 9, ". The Left call
                ' below drops the last two characters, giving "4, 9".
                amenazas = amenazas & (dtrAmenazasObjetivos("idAmenaza") & ", ")
            End If
        Next

        lblAmenazasSinRelacionar.Visible = False

        If amenazas <> "" Then
            drpEscenarios.Items(drpEscenarios.SelectedIndex).Text = Replace(drpEscenarios.Items(drpEscenarios.SelectedIndex).Text, CStr(Me.GetGlobalResourceObject("Idioma", "lblTerminadoM")), CStr(Me.GetGlobalResourceObject("Idioma", "lblEnEstudio")))
            lblAmenazasSinRelacionar.Visible = True
            AmenazasNoRelacionadas.Text = CStr(Me.GetGlobalResourceObject("Idioma", "AmenazasNoRelacionadas") & Left(amenazas, Len(amenazas) - 2))
            AmenazasNoRelacionadas.Visible = True
        End If

        Return contObjetivos
    End Function

    Private Sub ConsultarAmenazasSinRelacionar(ByVal listadosEscenarios As DsEstudioEscenario)
        Dim mostrarAmenazasSinRelacionar As Boolean = True

        ' With no rows the check is skipped. Otherwise a single row whose label is not the
        ' localized yes turns it off.
        If gvListaObjetivos.Rows.Count > 0 Then
            For Each rowGv As GridViewRow In gvListaObjetivos.Rows
                Dim lblRelacionado As Label = CType(rowGv.FindControl("lblRelacionado"), Label)
                If lblRelacionado.Text <> String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblSi"))) Then
                    mostrarAmenazasSinRelacionar = False
                    Exit For
                End If
            Next
        Else
            mostrarAmenazasSinRelacionar = False
        End If

        If mostrarAmenazasSinRelacionar Then
            ' Runs only when all listed objectives show as related. Besides returning the count,
            ' it relabels scenarios and shows the selected scenario's threats.
            Dim contAmenazasPorRelacionar As Integer = AmenazasPorRelacionar()
            Dim dtsControlSinAmenazaObjetivo As DataSet
            Dim daoEscenarioObjetivoEstudio As New DaoEscenarioObjetivoEstudio
            dtsControlSinAmenazaObjetivo = daoEscenarioObjetivoEstudio.ControlSinAmenazaObjetivo(idEstudio)
            ' Either condition is enough. Any unlinked threat row anywhere in the study, or any
            ' row from ControlSinAmenazaObjetivo, leads to the state update.
            If contAmenazasPorRelacionar > 0 Or dtsControlSinAmenazaObjetivo.Tables(0).Rows.Count > 0 Then
                Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
                ' Marks the EstablecerRelacionObjetivosControlConAmenazas step of this study's
                ' MetodologiaSistemaGestionDeRiesgos instance as PENDIENTE, through the
                ' data-access database service.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConAmenazas", EstadoPosible.PENDIENTE, dataBase)
            End If
        End If
    End Sub

    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        Dim myISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = myISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = CStr(dsEstudio.TblEstudio(0).idEmpresa)
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        ' Only an unfinished study sets the flag. A finished study leaves its current value
        ' unchanged.
        If Not dsEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Dim valorReporte As String = drpReportes.SelectedValue

        ' Only the values 1 and 2 lead to a report page, both given the current company and study
        ' ids. Any other value does nothing.
        If valorReporte = CStr(1) Then
            Response.Redirect("../Reportes/Etapa3/ReporteObjetivosControlEscenario.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
        ElseIf valorReporte = CStr(2) Then
            Response.Redirect("../Reportes/Etapa3/ReporteEstadisticaObjetivosControlEscenario.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
        End If
    End Sub

    Protected Sub drpEscenarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drpEscenarios.SelectedIndexChanged
        ' Page_Load has already restored the ids. Only the grid and the threat check are rebuilt
        ' for the new selection.
        MostrarObjetivos()
    End Sub

End Class
