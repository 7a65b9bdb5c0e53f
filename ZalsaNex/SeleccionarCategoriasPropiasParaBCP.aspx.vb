' Lets a user tick which of a company's risk categories belong to its business continuity plan,
' and saves the choice. The grid is filled once from the plan service, with a row already ticked
' when it carries a BCP category id other than "0". On accept, the ticked and previously linked
' rows are copied into a new dataset and saved, and the grid is reloaded. Business-rule errors
' from the save are shown in ucErroresLN.
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class SeleccionarCategoriasPropiasParaBCP
    Inherits BasePage

    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request so that errors from an earlier save disappear on the next
        ' postback.
        ucErroresLN.Visible = False

        ' The grid is bound only on the first request. Later postbacks keep its rows and
        ' checkboxes from view state, so the user's ticks survive until btnAceptar_Click reads
        ' them.
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            LlenarDatosDeCategorias(CInt(Request("IdEmpresa")))
            CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim config As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = config.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub LlenarDatosDeCategorias(ByVal idEmpresa As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim ds As DsCategoriaBcp = planContinuidadNegocio.ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(idEmpresa)
        gvListaCategorias.DataSource = ds
        gvListaCategorias.DataBind()
        gvListaCategorias.Visible = True
    End Sub
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim ds As New DsCategoriaBcp
        Dim chkCategoria As CheckBox
        Dim index As Integer
        Dim lblIdCategoriaRiesgo As Label
        Dim lblIdCategoriaBcp As Label
        Dim row As GridViewRow
        For Each row In gvListaCategorias.Rows()
            If (row.RowType = DataControlRowType.DataRow) Then
                chkCategoria = CType(row.FindControl("chkCategoria"), CheckBox)
                lblIdCategoriaRiesgo = CType(row.FindControl("lblIdCategoriaRiesgo"), Label)
                lblIdCategoriaBcp = CType(row.FindControl("lblIdCategoriaBcp"), Label)
                ' Sends the rows ticked now plus the rows already linked. A linked row that is
                ' unticked goes with seleccionCategoria False, so a deselection reaches the save.
                ' Example: rows A (ticked, id "0"), B (unticked, id "0") and C (unticked, id "5")
                ' give two rows, A True and C False, and B is left out.
                If chkCategoria.Checked Or lblIdCategoriaBcp.Text <> "0" Then
                    ' index counts only the rows added, so Item(index) is the row just appended,
                    ' whatever its position in the grid.
                    ds.TblCategoriaBcp.AddTblCategoriaBcpRow(ds.TblCategoriaBcp.NewTblCategoriaBcpRow)
                    ds.TblCategoriaBcp.Item(index).idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
                    ds.TblCategoriaBcp.Item(index).seleccionCategoria = chkCategoria.Checked
                    ds.TblCategoriaBcp.Item(index).idEmpresa = idEmpresa
                    index = index + 1
                End If

            End If
        Next
        Dim plan As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Try
            plan.GuardarCategoriasSeleccionadasParaBcp(ds)
            ' Rebinding after the save reloads the BCP ids, so the categories just saved show as
            ' linked and ticked.
            LlenarDatosDeCategorias(idEmpresa)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    Protected Sub gvListaCategorias_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCategorias.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim chkCategoria = CType(e.Row.FindControl("chkCategoria"), CheckBox)
            Dim lblIdCategoriaBcp As Label = CType(e.Row.FindControl("lblIdCategoriaBcp"), Label)
            ' A category that already has a BCP id other than "0" starts ticked.
            If lblIdCategoriaBcp.Text <> "0" Then
                chkCategoria.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The redirect carries the company id kept in lblIdEmpresa, so the model selection page
        ' opens for the same company.
        Response.Redirect("SeleccionModeloRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
