Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.RERO
Imports System.Web.UI.HtmlControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Shows the divisa rows of the company named by the IdEmpresa query value in a paged grid,
''' together with that company's name. It sends the user to the edit, add or back pages, and each
''' link carries the same IdEmpresa. The grid is bound only on the first request. After that, paging
''' fetches the full list again from the Rero service and rebinds it. The company id is never stored
''' on the page and is read again from the query string by every handler.
''' </summary>
Public Class ListarDivisas
    Inherits BasePage

#Region "Constructores"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Postbacks keep the grid from view state, so binding here on every request would reset
        ' the page the user chose.
        If (IsPostBack = False) Then
            ' Without IdEmpresa the grid and labels keep their markup defaults. The query string
            ' value is converted to the Integer parameters implicitly.
            If Not (IsNothing(Request("IdEmpresa"))) Then
                LlenarDatosDivisa(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
        End If
    End Sub
#End Region

#Region "Metodos"

    Private Sub LlenarDatosDivisa(ByVal idEmpresa As Integer)
        Dim Rero As IRero
        Dim DsDivisa As DsDivisa
        Rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        DsDivisa = Rero.ObtenerDivisasPorIdEmpresa(idEmpresa)

        ' An empty result hides the grid and shows the localized lblNoExiste text in its place.
        If DsDivisa.TblDivisa.Count <= 0 Then
            gvListaDivisas.Visible = False
            lblDivisas.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblDivisas.Visible = True
        Else
            gvListaDivisas.DataSource = DsDivisa
            gvListaDivisas.DataBind()
            gvListaDivisas.Visible = True
            lblDivisas.Visible = False

        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa

        dsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        ' Only the first row of the company table is read, and the method assumes CargarEmpresa
        ' returned at least one.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

#End Region

#Region "Eventos"
    Protected Sub gvListaDivisas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaDivisas.RowCommand
        Dim idDivisa As Integer
        Dim idEmpresa As Integer
        ' Read from the query string again, because nothing from Page_Load survives into a
        ' postback handler.
        idEmpresa = Request("IdEmpresa")

        Try
            If e.CommandName = "EDITAR" Then
                ' CommandArgument holds the clicked row's divisa id. Only ExceptionLogicaNegocio
                ' is caught and shown in ucErroresLN. Other errors propagate.
                idDivisa = CInt(e.CommandArgument)
                Response.Redirect("EditarDivisa.aspx?IdDivisa=" & idDivisa & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaDivisa_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaDivisas.PageIndexChanging
        Dim Rero As IRero
        Dim DsDivisa As DsDivisa
        Dim idEmpresa As Integer
        idEmpresa = Request("IdEmpresa")

        Rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        DsDivisa = Rero.ObtenerDivisasPorIdEmpresa(idEmpresa)

        ' PageIndex must be set before DataBind so that the rebound data renders the requested
        ' page and not the old one.
        gvListaDivisas.PageIndex = e.NewPageIndex
        gvListaDivisas.DataSource = DsDivisa
        gvListaDivisas.DataBind()
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim idEmpresa As Integer
        idEmpresa = Request("IdEmpresa")
        ' No IdDivisa is passed, so the edit page receives only the company.
        Response.Redirect("EditarDivisa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer
        idEmpresa = Request("IdEmpresa")
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
