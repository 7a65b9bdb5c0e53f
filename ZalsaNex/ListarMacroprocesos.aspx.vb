Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lista los macroprocesos de una empresa, con enlaces a su edición y su eliminación; Volver lleva a
''' AdministrarEmpresa.
''' </summary>
Public Class ListarMacroprocesos
    Inherits BasePage

    ''' <summary>
    ''' ucErroresLN is hidden on every request, so an error shown by the previous postback
    ''' disappears. RowCommand runs after Load and can show it again.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' This runs only on the first GET. Without IdEmpresa, neither the list nor the company
            ' name is loaded, but Permisos still runs. Postbacks rely on the grid's view state
            ' instead of querying again.
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosMacroprocesos(CInt(Request("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If
            Permisos()
        End If
    End Sub

    ''' <summary>
    ''' Valida que el usuario tenga los permisos necesarios para realizar la acción
    ''' </summary>
    Private Sub Permisos()
        ' The profile comes from the session object stored under WebCambios.DATOS_SESION. The same
        ' three profiles lose the delete link in gvListaMacroprocesos_RowDataBound. Since this
        ' runs on the first load only, the disabled button keeps that state across postbacks
        ' through its view state.
        Dim datosSesion As Sesion = Session.Item(WebCambios.DATOS_SESION)
        Select Case datosSesion.IdPerfil
            Case TipoPerfil.Visitante, TipoPerfil.AdminSOLSARA, TipoPerfil.Supervisor
                btnAgregarMacroproceso.Enabled = False
        End Select
    End Sub

    Private Sub LlenarDatosMacroprocesos(ByVal idEmpresa As Integer)
        Dim servConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsMacroproceso As DsMacroproceso = servConfig.ConsultarMacroprocesos(idEmpresa)
        ' Tables(0) of the returned DsMacroproceso decides the case. With rows, the grid is bound
        ' and shown; with zero rows, the grid is hidden and the localized "lblNoExiste" text is
        ' shown instead.
        If dsMacroproceso.Tables(0).Rows.Count > 0 Then
            gvListaMacroprocesos.DataSource = dsMacroproceso
            gvListaMacroprocesos.DataBind()
            gvListaMacroprocesos.Visible = True
            lblNoMacroproceso.Visible = False
        Else
            gvListaMacroprocesos.Visible = False
            lblNoMacroproceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoMacroproceso.Visible = True
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servConfig.CargarEmpresa(IdEmpresa)
        ' The name is taken from the first row of tblEmpresa, so the service is expected to return
        ' the company row for this IdEmpresa.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub gvListaMacroprocesos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMacroprocesos.RowCommand
        ' IdEmpresa is read from the request again because the page keeps no copy of it in a
        ' control. A postback goes to the same URL, query string included.
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Try
            If e.CommandName = "EDITAR" Then
                Dim idMacroproceso As Integer = CInt(e.CommandArgument)
                ' The edit page receives both the macroprocess id from the row's CommandArgument
                ' and IdEmpresa.
                Response.Redirect("EditarMacroproceso.aspx?IdMacroproceso=" & idMacroproceso & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idMacroproceso As Integer = CInt(e.CommandArgument)
                Dim servConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                ' After a successful delete, the redirect reloads this list with a fresh GET, so
                ' the grid shows only the remaining rows. A business exception skips the redirect
                ' and is shown in ucErroresLN.
                servConfig.EliminarMacroproceso(idMacroproceso)
                Response.Redirect("ListarMacroprocesos.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaMacroprocesos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaMacroprocesos.PageIndexChanging
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Dim servConfig As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' The grid does not keep its data source between postbacks, so the page index is set and
        ' the data queried and bound again. Unlike LlenarDatosMacroprocesos, this path makes no
        ' empty-list check.
        gvListaMacroprocesos.PageIndex = e.NewPageIndex
        gvListaMacroprocesos.DataSource = servConfig.ConsultarMacroprocesos(idEmpresa)
        gvListaMacroprocesos.DataBind()
    End Sub

    Protected Sub btnAgregarMacroproceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMacroproceso.Click
        Response.Redirect("EditarMacroproceso.aspx?IdEmpresa=" & CInt(Request("IdEmpresa")))
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteMacroprocesos.aspx?IdEmpresa=" & CInt(Request("IdEmpresa")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & CInt(Request("IdEmpresa")))
    End Sub

    Private Sub gvListaMacroprocesos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMacroprocesos.RowDataBound
        ' Only data rows carry lnkEliminar, so header, footer and pager rows are skipped.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
            Dim datosSesion As Sesion = Session.Item(WebCambios.DATOS_SESION)
            Select Case datosSesion.IdPerfil
                Case TipoPerfil.Visitante, TipoPerfil.AdminSOLSARA, TipoPerfil.Supervisor
                    ' For these profiles, the delete link is disabled and its client-side script
                    ' is cleared, so clicking it no longer posts back ELIMINAR.
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
            End Select
        End If
    End Sub

End Class
