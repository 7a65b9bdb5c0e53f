Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Lists the processes of one company, whose id arrives in the query string on first load and is
''' held in lblIdEmpresa so that every later postback can restore it into the idEmpresa field.
''' Page_Load fills the grid and the company name once, then on every request restores idEmpresa and
''' applies the profile limits, so it must run before the grid, search and button handlers that
''' build URLs or queries from that id. A search text saved in ViewState makes paging repeat the
''' search instead of listing every process. The Auditor, Consultor and Bufete profiles cannot add
''' or delete processes.
''' </summary>
Public Class ListarProcesos
    Inherits BasePage
    ''' <summary>
    ''' Holds the company id for one request only. It stays 0 when the label is empty.
    ''' </summary>
    Dim idEmpresa As Int32
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                lblIdEmpresa.Text = Request.Item("IdEmpresa")
                ' CInt throws if the query value is not numeric, before the company name is
                ' loaded.
                LlenarDatosProcesos(CInt(lblIdEmpresa.Text))
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If
        End If
        ' This runs on postbacks too. It relies on the label keeping its text across postbacks,
        ' which is how handlers that fire after Load get the id.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        Permisos()
    End Sub
    Private Sub Permisos()
        Dim oSesion As Sesion

        oSesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        ' The session must hold a Sesion object here, otherwise reading IdPerfil throws.
        Select Case oSesion.IdPerfil
            Case Perfiles.Auditor, Perfiles.Consultor, Perfiles.Bufete
                btnAgregar.Enabled = False
        End Select
    End Sub
    Private Sub CargarNombreEmpresa(ByVal intIdEmpresa As Int32)
        Dim servEmpresa As IConfiguracionEmpresa = _
          CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                                         IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servEmpresa.CargarEmpresa(intIdEmpresa)
        ' Only row 0 is read, so the service must return at least one row for the id, or this line
        ' throws.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    Private Sub LlenarDatosProcesos(ByVal idEmpresa As Int32)
        Dim servProcesos As IConfiguracionEmpresa = _
          CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                                         IConfiguracionEmpresa)
        Dim dsProcesoEmpresa As DsProcesoEmpresa = servProcesos.ConsultarProcesosPorEmpresa(idEmpresa)
        ' With zero rows the grid is hidden and the localized "not found" text is shown instead of
        ' an empty grid.
        If dsProcesoEmpresa.Tables(0).Rows.Count <= 0 Then
            gvListaProcesos.Visible = False
            lblNoProceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoProceso.Visible = True
        Else
            gvListaProcesos.DataSource = dsProcesoEmpresa
            gvListaProcesos.DataBind()
            gvListaProcesos.Visible = True
            lblNoProceso.Visible = False
        End If

    End Sub
    Protected Sub gvListaProcesos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaProcesos.RowCommand
        Try
            Dim IdProcesoEmpresa As Integer
            ' CommandArgument must be numeric for either command. EDITAR passes both ids so the
            ' edit page knows the process and its company.
            If e.CommandName = "EDITAR" Then
                IdProcesoEmpresa = CInt(e.CommandArgument)
                Response.Redirect("EditarProceso.aspx?IdProcesoEmpresa=" & IdProcesoEmpresa & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                IdProcesoEmpresa = CInt(e.CommandArgument)

                Dim servProcesos As IConfiguracionEmpresa = _
                    CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                                Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
                ' After the delete, the redirect reloads the page as a fresh request, so Page_Load
                ' rebinds from the query string. Only ExceptionLogicaNegocio is shown in
                ' ucErroresLN, and every other exception propagates.
                servProcesos.EliminarProcesoDeEmpresa(IdProcesoEmpresa)
                Response.Redirect("ListarProcesos.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    Protected Sub gvListaProcesos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaProcesos.PageIndexChanging
        ' If a search was run earlier, paging repeats it with the saved text. For example, page 2
        ' then shows the second page of the search results, not of the full list. PageIndex is set
        ' before the rebind.
        If ViewState("Criterio") IsNot Nothing Then
            txtCriterio.Text = CStr(ViewState("Criterio"))
            gvListaProcesos.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, System.EventArgs.Empty)
            Exit Sub
        End If
        Dim servProcesos As IConfiguracionEmpresa = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                                     Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        ' The full list is queried again because the grid's DataSource is not kept between
        ' requests.
        Dim dsProcesos As DsProcesoEmpresa = servProcesos.ConsultarProcesosPorEmpresa(idEmpresa)
        gvListaProcesos.PageIndex = e.NewPageIndex
        gvListaProcesos.DataSource = dsProcesos
        gvListaProcesos.DataBind()
    End Sub
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' Unlike the edit link, no IdProcesoEmpresa is passed, so the edit page opens for a new
        ' process.
        Response.Redirect("EditarProceso.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim ServProceso As IConfiguracionEmpresa = _
CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                           IConfiguracionEmpresa)
        ' This local hides the idEmpresa field and reads the id from the request instead of the
        ' label.
        Dim idEmpresa As Integer = Request("IdEmpresa")
        ' The text is saved before it is checked, so even an invalid code makes later paging
        ' repeat this search.
        ViewState("Criterio") = txtCriterio.Text
        Dim listaProcesos As DsProcesoEmpresa
        ' If neither option is selected, nothing is searched and the grid is left unchanged.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim intCodigoProceso As Integer
            ' TryParse decides the branch. "12" searches code 12 within this company, while "abc"
            ' shows lblCodigoNoValido and hides the grid.
            Dim bolIdPlan As Boolean = Integer.TryParse(txtCriterio.Text, intCodigoProceso)
            If bolIdPlan = True Then
                intCodigoProceso = CInt(txtCriterio.Text)
                listaProcesos = ServProceso.BuscarProcesoPorIdProcesoEmpresa(intCodigoProceso, idEmpresa)

                If listaProcesos.Tables(0).Rows.Count <= 0 Then
                    gvListaProcesos.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoProceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoProceso.Visible = True
                Else
                    gvListaProcesos.DataSource = listaProcesos
                    gvListaProcesos.DataBind()
                    gvListaProcesos.Visible = True
                    lblNoProceso.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaProcesos.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim strDescripcionProceso As String
            strDescripcionProceso = txtCriterio.Text
            ' The description is passed exactly as typed, including an empty string.
            listaProcesos = ServProceso.BuscarProcesoPorDescripcion(idEmpresa, strDescripcionProceso)
            If listaProcesos.Tables(0).Rows.Count <= 0 Then
                gvListaProcesos.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoProceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoProceso.Visible = True
            Else
                gvListaProcesos.DataSource = listaProcesos
                gvListaProcesos.DataBind()
                gvListaProcesos.Visible = True
                lblNoProceso.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub
    Private Sub gvListaProcesos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaProcesos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim oSesion As Sesion
            Dim lnkEliminar As LinkButton
            oSesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
            lnkEliminar = CType(e.Row.FindControl("lnkEliminar"), LinkButton)
            ' The delete link is disabled in each data row for the same profiles that Permisos
            ' blocks. Every data row must contain a LinkButton named lnkEliminar, or setting
            ' Enabled throws.
            Select Case oSesion.IdPerfil
                Case Perfiles.Auditor, Perfiles.Consultor, Perfiles.Bufete
                    lnkEliminar.Enabled = False
            End Select
        End If
    End Sub

End Class
