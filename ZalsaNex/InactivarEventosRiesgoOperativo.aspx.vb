Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Comunes.Util
Imports AccesoDatosImpl
Imports LogicaNegocioImpl
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Shows a company's operational-risk events in a paged grid and lets the user mark events
''' inactive. Each save sends every data row on the current grid page, with its radio-button state,
''' to the RERO service and then reloads the list.
''' </summary>
Public Class InactivarEventosRiesgoOperativo
    Inherits BasePage

    ''' <summary>
    ''' The page does not keep this field between requests. Page_Load restores it from lblIdEmpresa
    ''' on every request, so the click and paging handlers, which run after Load, see the company
    ''' id.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The query string is read only on the first request, and the grid is filled only when
            ' IdEmpresa is present.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                LlenarDatosEventos(idEmpresa)
            End If
            ' The label keeps the id in view state so that later postbacks can recover it without
            ' the query string.
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If
        If lblIdEmpresa.Text <> "" Then
            ' The label text is converted implicitly to Integer. This runs on every request, the
            ' first included.
            idEmpresa = lblIdEmpresa.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim manejadorConfEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = manejadorConfEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosEventos(ByVal idEmpresa As Integer)
        Dim dsEventos As DsEventoOperativo
        Dim manejadorRERO As IRero
        manejadorRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsEventos = manejadorRERO.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)
        ' With no events, the grid is hidden and the localized "lblNoExiste" text from the
        ' "Idioma" global resources is shown instead.
        If dsEventos.Tables(0).Rows.Count <= 0 Then
            gvListaEventos.Visible = False
            lblNoEvento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoEvento.Visible = True
        Else
            gvListaEventos.DataSource = dsEventos
            gvListaEventos.DataBind()
            gvListaEventos.Visible = True
            lblNoEvento.Visible = False
        End If
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaEventos.RowDataBound
        ' Header, footer and pager rows are skipped because they have no per-event controls.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim rbtInactivarEvento As RadioButton = CType(e.Row.FindControl("rbtInactivarEvento"), RadioButton)
            Dim lblInactivo As Label
            lblInactivo = e.Row.FindControl("lblInactivo")
            ' An event already stored as inactive is shown checked and disabled, so it cannot be
            ' re-activated from this page.
            If lblInactivo.Text = Boolean.TrueString Then
                rbtInactivarEvento.Checked = True
                rbtInactivarEvento.Enabled = False
            End If
        End If
    End Sub

    Protected Sub gvListaEventos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaEventos.PageIndexChanging
        ' Only the rows of the visible page are in gvListaEventos.Rows, so the current page's
        ' choices are saved before switching. The list is then queried again and bound at the new
        ' page index.
        GuardarSeleccion()
        Dim manejadorRERO As IRero
        manejadorRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventos As DsEventoOperativo
        dsEventos = manejadorRERO.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)
        gvListaEventos.PageIndex = e.NewPageIndex()
        gvListaEventos.DataSource = dsEventos
        gvListaEventos.DataBind()
    End Sub

    Protected Sub btnAgregarEvento_Click(sender As Object, e As System.EventArgs) Handles btnGuardarInactividad.Click
        GuardarSeleccion()
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' The company id here was restored in Page_Load from the label.
        Response.Redirect("ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Private Sub GuardarSeleccion()
        Dim dsEventoOperativo As DsEventoOperativo
        Dim filaTabla As Integer
        Dim idEventoOperativo As Integer
        Dim gvRow As GridViewRow
        Dim inactivo As Boolean
        Dim radioActivarInactivar As RadioButton
        Dim interfazEventosRERO As IRero
        Dim manejadorConfiguracion As IConfiguracionEmpresa
        ' The session must hold a Sesion object under WebCambios.DATOS_SESION; its user id is
        ' stamped on every row sent.
        Dim sesionUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = sesionUsuario.IdUsuario
        dsEventoOperativo = New DsEventoOperativo()
        filaTabla = 0
        ' filaTabla indexes the row just added. For example, the third data row is written at
        ' index 2.
        For Each gvRow In gvListaEventos.Rows
            If gvRow.RowType = DataControlRowType.DataRow Then
                radioActivarInactivar = CType(gvRow.FindControl("rbtInactivarEvento"), RadioButton)
                ' The event id is read from the text of the first cell, so the grid's first column
                ' must render the id as plain text.
                idEventoOperativo = gvRow.Cells(0).Text
                dsEventoOperativo.TblEventoOperativo.AddTblEventoOperativoRow(dsEventoOperativo.TblEventoOperativo.NewTblEventoOperativoRow())
                dsEventoOperativo.TblEventoOperativo(filaTabla).idEventoOperativo = idEventoOperativo
                ' Unchecked rows are sent too, with inactivo set to False.
                dsEventoOperativo.TblEventoOperativo(filaTabla).inactivo = radioActivarInactivar.Checked
                dsEventoOperativo.TblEventoOperativo(filaTabla).idUsuario = idUsuario
                filaTabla = filaTabla + 1
            End If
        Next
        interfazEventosRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            ' The list is reloaded only after the call succeeds. On ExceptionLogicaNegocio the
            ' reload is skipped and the grid keeps its current content.
            interfazEventosRERO.InactivarEventos(dsEventoOperativo)
            LlenarDatosEventos(idEmpresa)
        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    End Class
