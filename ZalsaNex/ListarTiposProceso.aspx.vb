#Region "Importaciones"

Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes

#End Region
''' <summary>
''' Lists the process types of one company, whose id comes from the IdEmpresa query value, and shows
''' that company's name above the grid. Page_Load fills the grid and the name on the first request
''' only. Later postbacks rely on the grid's own state, except paging, which fetches and binds the
''' list again. Every navigation handler reads IdEmpresa from the request again and passes it on, so
''' it must travel in each URL. Some profiles have the add button and each row's delete link
''' disabled.
''' </summary>
Public Class ListarTiposProceso
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblListadoZonas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblMensaje As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Shown only when a row command throws ExceptionLogicaNegocio; it then lists that exception's
    ''' errors.
    ''' </summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaTiposProceso As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnAgregarTipo As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

#Region "MetodosPaginas"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding runs once; on postbacks the grid and labels keep their contents through view
        ' state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosTiposProceso(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            ' Runs even without IdEmpresa; the disabled state set here persists across postbacks.
            Permisos()
        End If
    End Sub

    Private Sub Permisos()
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profiles not named in the Case keep the button enabled as declared in markup.
        Select Case sesion.IdPerfil
            Case TipoPerfil.ADMINISTRADOR_SEPTIMA, TipoPerfil.DIRECTOR_TI, TipoPerfil.OFICIAL_CUMPLIMIENTO
                Me.btnAgregarTipo.Enabled = False
        End Select
    End Sub


#End Region

#Region "Métodos"

    Private Sub LlenarDatosTiposProceso(ByVal idEmpresa As Integer)
        Dim ifEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtTipoProceso As DsTipoMacroproceso.TblTipoMacroprocesoDataTable = ifEmpresa.ObtenerTipoMacroproceso(idEmpresa)

        ' An empty result hides the grid and shows the localized "lblNoExiste" text from the
        ' Idioma resources in its place.
        If dtTipoProceso.Rows.Count > 0 Then
            Me.gvListaTiposProceso.DataSource = dtTipoProceso
            Me.gvListaTiposProceso.DataBind()
            Me.gvListaTiposProceso.Visible = True
            lblTipoProceso.Visible = False
        Else
            gvListaTiposProceso.Visible = False
            Me.lblTipoProceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblTipoProceso.Visible = True
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim IfEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtsEmpresa As DsEmpresa = IfEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads the first company row, so the id must match an existing company or the index
        ' fails.
        Me.lblNombreEmpresa.Text = dtsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Handles both row links of gvListaTiposProceso; each CommandArgument must hold a numeric
    ''' process type id.
    ''' </summary>
    Protected Sub gvListaZonas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaTiposProceso.RowCommand
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Try

            If e.CommandName = "EDITAR" Then
                Dim idTipoProceso As Integer = CInt(e.CommandArgument)
                ' With no IdTipoProceso in the URL, the same edit page is used by btnAgregarTipo
                ' to add.
                Response.Redirect("EditarTipoMacro.aspx?IdTipoProceso=" & idTipoProceso & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idTipoProceso As Integer = CInt(e.CommandArgument)
                Dim ifEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
                ifEmpresa.EliminarTipoProceso(idTipoProceso)
                ' Redirecting back to this page makes it a fresh request, so Page_Load rebinds the
                ' list without the deleted row.
                Response.Redirect("ListarTiposProceso.aspx?IdEmpresa=" & idEmpresa)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaTiposProceso_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaTiposProceso.PageIndexChanging
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim ifEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtTipoProceso As DsTipoMacroproceso.TblTipoMacroprocesoDataTable = ifEmpresa.ObtenerTipoMacroproceso(idEmpresa)

        ' The grid keeps no data source between postbacks, so the list is fetched again and bound
        ' with the new index; choosing the second page gives NewPageIndex 1.
        Me.gvListaTiposProceso.PageIndex = e.NewPageIndex
        Me.gvListaTiposProceso.DataSource = dtTipoProceso
        Me.gvListaTiposProceso.DataBind()

    End Sub

    Protected Sub btnAgregarTipoProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarTipo.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("EditarTipoMacro.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Private Sub gvListaTiposProceso_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaTiposProceso.RowDataBound
        ' Header, footer and pager rows have no delete link, so only data rows are checked.
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Select Case sesion.IdPerfil
                ' Same profile rule as Permisos, applied per row on every bind, including after
                ' paging.
                Case TipoPerfil.ADMINISTRADOR_SEPTIMA, TipoPerfil.DIRECTOR_TI, TipoPerfil.OFICIAL_CUMPLIMIENTO
                    Dim lnkEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
                    lnkEliminar.Enabled = False

            End Select
        End If
    End Sub

#End Region

End Class
