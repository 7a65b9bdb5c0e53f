Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Reportes
''' <summary>
''' Lists one company's accounts in a paged grid, with search by code or description plus edit,
''' delete, add, bulk-load and back navigation. The company id arrives as the IdEmpresa query value
''' and is copied into a label, which carries it across postbacks. On every request Page_Load copies
''' the label into the idEmpresa field, and the handlers use that field for queries and redirect
''' URLs. The last search criterion and text are kept in ViewState so paging reruns the same query,
''' or lists all of the company's accounts if no search has been made. Row commands edit or delete
''' an account, and business exceptions from them are shown in an error control.
''' </summary>
Public Class ListarCuentasPUC
    Inherits BasePage

    ''' <summary>
    ''' Set from the label on each request and stays 0 when the label is empty, so any handler
    ''' building a URL then sends IdEmpresa=0.
    ''' </summary>
    Private idEmpresa As Integer

#Region "Manejo pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The accounts and company name are loaded only when the query carries IdEmpresa, and
            ' only on first load.
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarCuentasPUC(lblIdEmpresa.Text)
                CargarNombreEmpresa(lblIdEmpresa.Text)
            End If
            ' Reassigns the query value, so without IdEmpresa the label ends up empty and the
            ' field keeps 0.
            lblIdEmpresa.Text = Request("IdEmpresa")

        End If

        If Not (lblIdEmpresa.Text = "") Then
            ' Implicit string-to-Integer conversion, so a label holding "15" gives 15; it runs on
            ' postbacks too, before any event handler.
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub


    ''' <summary>
    ''' Reads only the first row of the company dataset, so the lookup must return at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguraconEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguraconEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Carga la lista de cuentas PUC de la empresa
    ''' </summary>
    Private Sub CargarCuentasPUC(ByVal idEmpresa As Integer)
        Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsCuentaPuc As DsCuentaPuc = servicioRero.ConsultarCuentasPucPorEmpresa(idEmpresa)

        ' An empty result hides the grid and shows the localized "does not exist" message instead.
        If dsCuentaPuc.Tables(0).Rows.Count <= 0 Then
            gvListaCuentas.Visible = False
            lblNoCuenta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoCuenta.Visible = True
        Else
            gvListaCuentas.DataSource = dsCuentaPuc
            gvListaCuentas.DataBind()
            gvListaCuentas.Visible = True
            lblNoCuenta.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' CommandArgument carries the account id for both commands; after a delete the page redirects
    ''' to itself, which reloads the full list and drops the ViewState search.
    ''' </summary>
    Protected Sub gvListaCuentas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaCuentas.RowCommand
        Try
            Dim IdCuentaPuc As Integer
            If e.CommandName = "EDITAR" Then
                IdCuentaPuc = e.CommandArgument
                Response.Redirect("EditarCuentaPUC.aspx?IdCuentaPuc=" & IdCuentaPuc & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                IdCuentaPuc = CInt(e.CommandArgument)
                Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
                servicioRero.EliminarCuentaPuc(IdCuentaPuc)
                Response.Redirect("ListarCuentasPUC.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught here; any other exception propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaCuentas_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaCuentas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim link As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)
            ' Reads the session object without a null check, so this handler expects DATOS_SESION
            ' to be populated.
            Dim sesion As Sesion = Session(DATOS_SESION)
            ' For profile id 8 the delete link is disabled and its client-side click script is
            ' cleared.
            If sesion.IdPerfil = 8 Then
                link.Enabled = False
                link.OnClientClick = ""
            End If
        End If
    End Sub

    Protected Sub gvListaCuentas_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaCuentas.PageIndexChanging
        Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsCuentaPuc As DsCuentaPuc
        ' Repeats the last search stored by btnBuscar_Click; the code search converts the stored
        ' text back with CInt.
        If CStr(ViewState("Criterio")) = "codigo" Then
            dsCuentaPuc = servicioRero.ConsultarCuentaPucPorCodigoAndEmpresa(CInt(ViewState("Texto")), idEmpresa)
        ElseIf CStr(ViewState("Criterio")) = "descripcion" Then
            dsCuentaPuc = servicioRero.ConsultarCuentaPucPorNombreAndEmpresa(CStr(ViewState("Texto")), idEmpresa)
        Else
            dsCuentaPuc = servicioRero.ConsultarCuentasPucPorEmpresa(idEmpresa)
        End If
        ' The page index must be set before DataBind so the grid shows the requested page of the
        ' refreshed data.
        gvListaCuentas.PageIndex = e.NewPageIndex
        gvListaCuentas.DataSource = dsCuentaPuc
        gvListaCuentas.DataBind()
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click

        Dim servicioRero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        ' This local shadows the field and is read from the query string; the code branch replaces
        ' it with the label value.
        Dim idEmpresa As Integer = Request("IdEmpresa")

        Dim dsCuentaPuc As DsCuentaPuc

        'Consulta de cuenta por código
        If rblCriterio.SelectedValue = "codigo" Then
            idEmpresa = lblIdEmpresa.Text

            Dim idCuenta As Integer
            ' Non-numeric input such as "11A" shows the invalid-code label and hides the grid
            ' without touching ViewState, so paging still repeats the previous search.
            If Integer.TryParse(txtCriterio.Text, idCuenta) Then
                idCuenta = txtCriterio.Text
                dsCuentaPuc = servicioRero.ConsultarCuentaPucPorCodigoAndEmpresa(idCuenta, idEmpresa)
                ViewState("Criterio") = "codigo"
                ' Stored so gvListaCuentas_PageIndexChanging can rerun the same code query.
                ViewState("Texto") = idCuenta

                If dsCuentaPuc.Tables(0).Rows.Count <= 0 Then
                    gvListaCuentas.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoCuenta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoCuenta.Visible = True
                Else
                    gvListaCuentas.DataSource = dsCuentaPuc
                    gvListaCuentas.DataBind()
                    gvListaCuentas.Visible = True
                    lblNoCuenta.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaCuentas.Visible = False
            End If
            'Consulta de cuentas Puc por descripcion
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' Holds the search text, which is matched against the account description, not a
            ' company name.
            Dim nombreEmpresa As String = txtCriterio.Text

            ' This branch uses the query-derived company id rather than the label value.
            dsCuentaPuc = servicioRero.ConsultarCuentaPucPorNombreAndEmpresa(nombreEmpresa, idEmpresa)
            ViewState("Criterio") = "descripcion"
            ViewState("Texto") = nombreEmpresa

            If dsCuentaPuc.Tables(0).Rows.Count <= 0 Then
                gvListaCuentas.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoCuenta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoCuenta.Visible = True
            Else
                gvListaCuentas.DataSource = dsCuentaPuc
                gvListaCuentas.DataBind()
                gvListaCuentas.Visible = True
                lblNoCuenta.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If

    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCargarDatos.Click
        ' These redirects pass the company id from the field filled in Page_Load.
        Response.Redirect("../Configuracion/CargarDatos.aspx?Tabla=CuentaPuc&IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnAgregarCuenta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarCuenta.Click
        Response.Redirect("EditarCuentaPUC.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region
End Class
