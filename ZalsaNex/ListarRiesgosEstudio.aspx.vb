' Shows a study's risk categories, fetched from the stage-two service, in a grid, and sends the
' user on to category editing, back to the previous step, or to reports. On the first load the
' company and study ids come from the query string, the study and company names are loaded, and
' the grid is bound. The ids are then kept in labels so that postbacks can restore them into the
' page fields. obtenerNombreEmpresaAndEstudio must run before LlenarcategoriasRiesgoEstudio,
' because it sets the actualizarEstado flag that the category query receives.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Telerik.Reporting.Processing
Imports Telerik.ReportViewer.WebForms

Imports Com.Alvozo.Reportes

Public Class ListarRiesgosEstudio
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    Dim idCategoriaRiesgo As Integer
    Dim idAmenaza As Integer
    Dim idEstudioCategoria As Integer

    ''' <summary>
    ''' Set to True only when the loaded study is not finished. Page fields are rebuilt on every
    ''' request, so the flag is False on postbacks and matters only during the first load.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarcategoriasRiesgoEstudio(idEstudio)
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

        End If

        ' On postbacks the fields start at zero, so the ids are restored from the label text; an
        ' empty label leaves the id at 0.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = servicioEtapaUno.CargarEstudio(idEstudio)

        ' Only the first row of the study table is read, so the call assumes the study exists.
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

        'Si el estudio no es terminado, actualiza el estado
        If Not ds.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If


    End Sub

    Private Sub LlenarcategoriasRiesgoEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudioCategoria

        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' actualizarEstado is passed along, so the service knows whether the study is still
        ' unfinished.
        ds = servicioEtapaDos.ConsultarCategoriasCriticasPorEstudioConManejoEstado(idEstudio, actualizarEstado)

        ' With no categories, the grid is hidden and the localized not-found message is shown
        ' instead.
        If ds.Tables(0).Rows.Count <= 0 Then
            gvListaRiesgos.Visible = False
            lblNoCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoCategoria.Visible = True
        Else
            gvListaRiesgos.DataSource = ds
            gvListaRiesgos.DataBind()
            gvListaRiesgos.Visible = True
            lblNoCategoria.Visible = False

        End If

    End Sub
    
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub gvListaRiesgos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRiesgos.RowCommand

        ' These locals shadow the page fields and take their values straight from the query
        ' string.
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim idEstudio As Integer = Request("IdEstudio")

        Try

            If e.CommandName = "EDITAR" Then

                ' The row's command argument is forwarded as IdEstudioCategoria, so the grid must
                ' supply that id as the argument.
                Dim index As Integer = CInt(e.CommandArgument)

                Response.Redirect("RelacionAmenazasRiesgosEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & index & "&IdEstudio=" & lblIdEstudio.Text)

            End If

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    Protected Sub gvListaRiesgos_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaRiesgos.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)

            ' lblSi holds the row's finished flag as text; "True" picks the finished status, and
            ' any other text picks the in-study status.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblTerminado"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEnEstudio"))
            End If

        End If

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click

        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim idEstudio As Integer = Request("IdEstudio")

        ' The selected string value is compared with the integer cases, so "2" or "3" each
        ' redirect to a stage-two report, and any other value does nothing.
        Select Case drpReportes.SelectedValue

            Case 2

                Response.Redirect("../Reportes/Etapa2/ReporteAmenazasPosiblesRiesgoCritico.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

            Case 3

                Response.Redirect("../Reportes/Etapa2/ReporteAmenazasSelPorCategoriaEnEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End Select

    End Sub

End Class
