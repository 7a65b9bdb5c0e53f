' Lists a company's loss types in a paged grid, where the company comes from the IdEmpresa query
' value. On the first request the id is copied into lblIdEmpresa, and the grid and company name
' are loaded from it. Each later request reads the id back from that label into the idEmpresa
' field. The paging, edit, back and add handlers all depend on that field, and paging queries the
' service again instead of caching rows.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class ListarTipoPerdida
    Inherits BasePage

    ''' <summary>
    ''' Stays 0 when lblIdEmpresa is empty, so the redirects would then send IdEmpresa=0.
    ''' </summary>
    Private idEmpresa As Integer

#Region "Métodos o Funciones"


    ''' <summary>
    ''' Método para cargar el nombre de una empresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicioConfEmp As IConfiguracionEmpresa

        servicioConfEmp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim DsEmpresa As DsEmpresa
        DsEmpresa = servicioConfEmp.CargarEmpresa(IdEmpresa)

        ' Reads row 0 without a count check, so a company id with no matching row throws here.
        lblNombreEmpresa.Text = DsEmpresa.tblEmpresa(0).nombreEmpresa()

    End Sub

    ''' <summary>
    ''' Método para llenar el grid de tipos de pérdida
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub LlenarDatosTipoPerdida(ByVal idEmpresa As Integer)

        Dim servicioRero As IRero
        servicioRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        Dim dsTipoPerdida As DsTipoPerdida

        dsTipoPerdida = servicioRero.ConsultarTiposDePerdidaPorEmpresa(idEmpresa)

        ' An empty result replaces the grid with the localized lblNoExiste message.
        If dsTipoPerdida.Tables(0).Rows.Count <= 0 Then

            gvListaTipoPerdidas.Visible = False
            lblNoTipoPerdida.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoTipoPerdida.Visible = True
            ' Leaves before DataBind, so the hidden grid keeps whatever it had bound before.
            Exit Sub

        End If

        gvListaTipoPerdidas.DataSource = dsTipoPerdida

        gvListaTipoPerdidas.DataBind()
        gvListaTipoPerdidas.Visible = True
        lblNoTipoPerdida.Visible = False

    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Evento Load de la página
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Only a request carrying IdEmpresa loads data; CInt throws if the value is not
            ' numeric.
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                LlenarDatosTipoPerdida(CInt(lblIdEmpresa.Text))
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If

        End If

        ' Runs on postbacks too, because the label keeps its text across requests while the field
        ' does not.
        If lblIdEmpresa.Text = "" Then
        Else
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    Protected Sub gvListaTipoPerdidas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaTipoPerdidas.RowCommand

        Try

            If e.CommandName = "EDITAR" Then
                Dim idTipoPerdida As Integer
                ' The grid's EDITAR command argument is expected to be the loss type id.
                idTipoPerdida = CInt(e.CommandArgument)
                Response.Redirect("EditarTipoPerdida.aspx?IdTipoPerdida=" & idTipoPerdida & "&IdEmpresa=" & idEmpresa)
            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control; other exceptions
            ' propagate.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub


    Protected Sub gvListaTipoPerdidas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaTipoPerdidas.PageIndexChanging

        Dim servicioRero As IRero
        servicioRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        Dim dsTipoPerdida As DsTipoPerdida

        dsTipoPerdida = servicioRero.ConsultarTiposDePerdidaPorEmpresa(idEmpresa)

        ' The page index is set before DataBind so the newly selected page is rendered.
        gvListaTipoPerdidas.PageIndex = e.NewPageIndex
        gvListaTipoPerdidas.DataSource = dsTipoPerdida
        gvListaTipoPerdidas.DataBind()

    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)

    End Sub


    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click

        ' Unlike the edit redirect, this one sends no IdTipoPerdida.
        Response.Redirect("EditarTipoPerdida.aspx?IdEmpresa=" & idEmpresa)

    End Sub

#End Region


End Class
