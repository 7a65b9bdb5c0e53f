Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ListarEventosRiesgoOperativo
    Inherits BasePage
    ''' <summary>
    ''' Holds the company id for the current request only; Page_Load refills it, from the query
    ''' string on first load and from lblIdEmpresa on postbacks, so every handler below can use it.
    ''' </summary>
    Private idEmpresa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        ' Only the first request reads the query string and binds the grid; postbacks keep the
        ' grid and labels through view state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                'Llenar las grillas
                LlenarDatosEventos(Request("IdEmpresa"))
                ' The query value is converted to Integer implicitly, so a non-numeric IdEmpresa
                ' throws here.
                CargarNombreEmpresa(Request("IdEmpresa"))
                idEmpresa = Request("IdEmpresa")
            End If
            ' The label carries the id across postbacks; without an IdEmpresa parameter it stores
            ' "0".
            lblIdEmpresa.Text = idEmpresa
        End If
        ' Runs on every request, before postback events such as RowCommand or button clicks, so
        ' those handlers see the restored id.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub
    Private Sub ValidarUsuarios()
        Dim objSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        'Analista
        If objSesion.IdPerfil = 7 Then
            btnVolver.Visible = False
        End If

    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim Empresa As DsEmpresa
        Empresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first row of the company table without checking the count, so an unknown id
        ' fails here.
        lblNombreEmpresa.Text = Empresa.tblEmpresa(0).nombreEmpresa

    End Sub
    Private Sub LlenarDatosEventos(ByVal idEmpresa As Integer)
        Dim servicio As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsEventos As DsEventoOperativo = servicio.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)
        ' With no rows, the grid is hidden and a message is shown in its place.
        If dsEventos.Tables(0).Rows.Count <= 0 Then
            gvListaEventos.Visible = False
            ' String.Format with only a format argument returns the resource text as it is, as
            ' long as the text has no brace placeholders.
            lblNoEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoEvento.Visible = True
        Else
            gvListaEventos.DataSource = dsEventos
            gvListaEventos.DataBind()
            gvListaEventos.Visible = True

            lblNoEvento.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' GridView sends other commands, such as paging, through this event too; only these two names
    ''' redirect, and any other is ignored.
    ''' </summary>
    Protected Sub gvListaEventos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEventos.RowCommand
        Try

            Dim idEventoOperativo As Integer
            If e.CommandName = "REGISTRAR_EVENTO" Then
                ' CommandArgument is converted to Integer implicitly, so the grid must put the
                ' event id in it.
                idEventoOperativo = e.CommandArgument
                Response.Redirect("RegistroEventoOperativo.aspx?IdEventoOperativo=" + idEventoOperativo.ToString + "&IdEmpresa=" + idEmpresa.ToString)
            ElseIf e.CommandName = "ANALIZAREVENTO" Then
                idEventoOperativo = e.CommandArgument
                Response.Redirect("PartesAnalisisEventoOperativo.aspx?IdEventoOperativo=" + idEventoOperativo.ToString + "&IdEmpresa=" + idEmpresa.ToString)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    Protected Sub gvListaEventos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaEventos.PageIndexChanging
        'Llenar las grillas
        Dim servicio As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        ' The data source is not kept between requests, so each page change queries again with the
        ' id restored in Page_Load.
        Dim dsEventos As DsEventoOperativo = servicio.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)

        ' PageIndex is set before DataBind so the bind shows the requested page.
        gvListaEventos.PageIndex = e.NewPageIndex
        gvListaEventos.DataSource = dsEventos
        gvListaEventos.DataBind()
    End Sub

    Protected Sub btnAgregarEvento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarEvento.Click
        ' idEmpresa is 0 here when the page was opened without an IdEmpresa parameter.
        Response.Redirect("RegistroEventoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaRERO.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

    Protected Sub btnGuardarInactividad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarInactividad.Click
        Response.Redirect("InactivarEventosRiesgoOperativo.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

    Protected Sub gvListaEventos_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaEventos.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblVerificaInactivo As Label = CType(e.Row.FindControl("lblInactivo"), Label)
            Dim lblTextoInactivo As Label = CType(e.Row.FindControl("lblTextoInactivo"), Label)

            ' Only the exact text "True" counts as inactive; any other value, including empty,
            ' shows the active label.
            If lblVerificaInactivo.Text = Boolean.TrueString Then
                lblTextoInactivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblInactivo"))
            Else
                lblTextoInactivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblActivo"))
            End If
        End If

    End Sub

End Class
