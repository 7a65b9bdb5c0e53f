' Lists the threats recorded for one study, lets the user open a threat for documentation or jump
' to a report, and marks the study's threat documentation as finished once every check passes. On
' first load the company and study IDs come from the query string, are written into labels, and
' are read back from those labels on every request, because the page fields start empty each time.
' The grid is loaded first and then checked: only when every row shows the localized "yes" does
' the page ask the service and the two data-access queries for unrelated scenarios and areas,
' listing their IDs in warning labels.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl


''' <summary>
''' Descripción breve de ListarAmenazasEstudio
''' </summary>
Partial Class ListarAmenazasEstudio
    Inherits BasePage
    ''' <summary>
    ''' Restored from lblIdEmpresa on each request; 0 when the query string had no IdEmpresa.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' Set only while loading the study on first load, when the study is not yet finished; it
    ''' decides whether the study's state may be updated.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' Load runs before postback events, so the ID restore below is done before the row-command
        ' and button handlers use the fields.
        If IsPostBack = False Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                lblIdEstudio.Text = idEstudio
                obtenerNombreEmpresaAndEstudio(idEstudio)

                LlenarDatosAmenazas(CInt(Request("IdEstudio")))
            End If

            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        habilitarControles()
    End Sub

    ''' <summary>
    ''' Adds the report drop-down to the base page's read-only exclusion collection for profile 6
    ''' and returns that collection.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If (datosSesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(Me.drpReportes)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Reads only the first row of the loaded study, so a study with no rows fails here.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno =
                                                    CType(LocalizadorServicios.ObtenerServicio _
                                                     (LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        If Not dsEstudio.TblEstudio.Item(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' The binding must come before ConsultarAreasSinRelacionar, because that check reads the row
    ''' labels that RowDataBound fills.
    ''' </summary>
    Private Sub LlenarDatosAmenazas(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos =
                                                CType(LocalizadorServicios.ObtenerServicio _
                                                 (LocalizadorServicios.SistemaGestionRiesgosEtapaDos),
                                                  ISistemaGestionRiesgosEtapaDos)
        Dim dataSetAmenaza As DsEstudioAmenaza =
            sistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorIdEstudio(idEstudio)
        gvListaAmenaza.DataSource = dataSetAmenaza
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
        ConsultarAreasSinRelacionar()
    End Sub

    Protected Sub gvListaAmenaza_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand
        Try
            ' The command argument is read as an integer and passed on as IdEstudioAmenaza,
            ' together with the restored company and study IDs.
            If e.CommandName = "DOCUMENTAR" Then
                Dim index As Integer = CInt(e.CommandArgument)
                Response.Redirect("DocumentarAmenaza.aspx?IdEstudioAmenaza=" &
                                  index & "&IdEmpresa=" & idEmpresa & "&idEstudio=" & lblIdEstudio.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Turns the hidden lblSi value into a localized yes or no; only the text "True" gives yes.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblsi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            If lblsi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Example: three rows all showing yes keep relacion True, but one showing no stops the loop
    ''' and skips every later check; an empty grid skips them as well.
    ''' </summary>
    Private Sub ConsultarAreasSinRelacionar()
        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos =
                                               CType(LocalizadorServicios.ObtenerServicio _
                                                (LocalizadorServicios.SistemaGestionRiesgosEtapaDos),
                                                 ISistemaGestionRiesgosEtapaDos)
        Dim relacion As Boolean = True
        If (gvListaAmenaza.Rows.Count > 0) Then
            For Each fila As GridViewRow In gvListaAmenaza.Rows
                Dim lblTerminadoTemporal As Label = DirectCast(fila.FindControl("lblTerminado"), Label)
                If (lblTerminadoTemporal.Text <> String.Format(GetGlobalResourceObject("Idioma", "lblSi"))) Then
                    relacion = False
                    Exit For
                End If
            Next
        Else
            relacion = False
        End If
        If (relacion) Then
            Dim relacionado As Boolean =
                    sistemaGestionRiesgosEtapaDos.ConsultarAreasNoRelacionadasConAmenazas(idEstudio)
            ' When the service returns False, only the area check runs, and the state is never
            ' updated on this path.
            If Not relacionado Then
                ConsultarAreaNoRelacionada()
            Else
                ' And, not AndAlso, runs both checks, so both warning labels can be filled on the
                ' same load; the study is marked finished only if both return True and
                ' actualizarEstado was set.
                If (ConsultarEscenariosSinRelacionar() And ConsultarAreaNoRelacionada()) Then
                    If actualizarEstado Then
                        sistemaGestionRiesgosEtapaDos.FijarEstadoTerminadoDocumentacionAmenazas(Me.idEstudio)
                    End If
                End If
            End If
        End If
    End Sub

    Private Function ConsultarEscenariosSinRelacionar() As Boolean
        Dim daoEscenarios As Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaEscenario = New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaEscenario
        ' Uses the study ID from the label, not the field, and returns False while any scenario
        ' row exists.
        Dim dsAmenazas As DataSet = daoEscenarios.EscenarioSinAmenaza(CInt(lblIdEstudio.Text))
        If dsAmenazas.Tables(0).Rows.Count > 0 Then
            Dim idsAmenazas As String = ""
            For Each filaSelecionada As DataRow In dsAmenazas.Tables(0).Rows
                ' Example: scenario IDs 4 and 9 give "4, 9, ", and the trim below removes the
                ' trailing comma and space to leave "4, 9".
                idsAmenazas &= filaSelecionada.Item("idEscenario") & ", "
            Next
            lblEscenariosSinRelacionar.Text = String.Format(GetLocalResourceObject("lblEscenariosSinRelacionar")) & ". " & GetLocalResourceObject("EscenariosSinRelacion") & ": "
            lblEscenariosSinRelacionar.Text &= Left(idsAmenazas, Len(idsAmenazas) - 2)
            lblEscenariosSinRelacionar.Visible = True
            Return False
        End If
        Return True
    End Function

    Private Function ConsultarAreaNoRelacionada() As Boolean
        Dim daoEscenarios As Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaEscenario = New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaEscenario
        ' Works the same way as the scenario check, but for organizational areas and the idArea
        ' column.
        Dim dsAmenazas As DataSet = daoEscenarios.AreaOrganizacionalSinAmenaza(CInt(lblIdEstudio.Text))
        If dsAmenazas.Tables(0).Rows.Count > 0 Then
            Dim idsAmenazas As String = ""
            For Each filaSelecionada As DataRow In dsAmenazas.Tables(0).Rows
                idsAmenazas &= filaSelecionada.Item("idArea") & ", "
            Next
            lblAreasSinRelacionar.Text = String.Format(GetLocalResourceObject("lblAreasSinRelacionar")) & ". " & GetLocalResourceObject("AreasSinRelacion") & ": "
            lblAreasSinRelacionar.Text &= Left(idsAmenazas, Len(idsAmenazas) - 2)
            lblAreasSinRelacionar.Visible = True
            Return False
        End If
        Return True
    End Function

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' This local variable, read from the request, shadows the field that Page_Load restored
        ' from the label.
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Dim idReporte As String = Me.drpReportes.SelectedValue
        ' Values 2 to 5 each open one stage-two report; any other selection does nothing.
        If idReporte = "2" Then
            Response.Redirect("../Reportes/Etapa2/ReporteDocumentacionAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.idEstudio)

        ElseIf idReporte = "3" Then
            Response.Redirect("../Reportes/Etapa2/ReporteAmenazaDependencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.idEstudio)

        ElseIf idReporte = "4" Then
            Response.Redirect("../Reportes/Etapa2/ReporteAmenazaEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.idEstudio)

        ElseIf idReporte = "5" Then
            Response.Redirect("../Reportes/Etapa2/ReporteAmenazasRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.idEstudio)
        End If

    End Sub
End Class
