' Lists the audit chapters of one company in a paged grid, lets the user search them by numeric
' code or by description, and sends the user to the chapter edit page or back to the previous
' page. Company, plan and option ids arrive in the query string on the first load and are copied
' into labels, whose state survives postbacks. Every later request reads them back from those
' labels into the page fields. The grid's paging handler repeats the last search that the search
' button recorded in ViewState, so paging keeps the filter.
Imports System
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria

Public Class ListarEscenariosAuditoria
    Inherits BasePage

    ''' <summary>
    ''' Page fields start over on each request. Page_Load refills them from the labels before any
    ''' click or grid handler runs, so those handlers can rely on them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim opcion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden again on each request, so a business error appears only in the response where
        ' RowCommand caught it.
        ucErroresLN.Visible = False

        'El codigo se corre solo la 1ª vez que se carga la pag en el browser. En los postback, la hoja conserva un estado
        If Not IsPostBack Then
            'Carga la información de la empresa, para luego asignarsela a un label page y recuperarlo en postbakcs
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws on a non-numeric value. The company name and the chapter grid are
                ' loaded only here, and later requests keep them through the controls' state.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                LlenarDatosCapitulos(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            'Carga la información del plan, para luego asignarsela a un label page y recuperarlo en postbakcs
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If

            If Not IsNothing(Request("Opcion")) Then
                opcion = CInt(Request("Opcion"))
                lblOpcion.Text = CStr(opcion)
                ' The option picks the breadcrumb text: 1 gives the SGR route, 2 gives the RERO
                ' route, and any other number, such as 3 or 0, gives the BCP route.
                If opcion = 1 Then
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblListarCapSGR")))
                ElseIf opcion = 2 Then
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblListarCapRERO")))
                Else
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblListarCapBCP")))
                End If

            End If
        End If

        ' Runs on every request, the first load included. An empty label, for example when the
        ' query string had no IdEmpresa, leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

        If lblOpcion.Text <> "" Then
            opcion = CInt(lblOpcion.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresas As IConfiguracionEmpresa
        configuracionEmpresas = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracionEmpresas.CargarEmpresa(IdEmpresa)
        ' Reads only the first row, so the service must return at least one company row for the
        ' id.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub LlenarDatosCapitulos(ByVal idEmpresa As Integer)
        Dim servicio As IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Dim capitulosDS As DsCapitulo
        capitulosDS = servicio.ConsultarCapitulosPorEmpresa(idEmpresa)

        ' With no rows, the grid is hidden and the not-found message is shown in its place.
        If capitulosDS.Tables(0).Rows.Count <= 0 Then
            gvCapitulos.Visible = False
            lblNoCapitulo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoCapitulo.Visible = True
        Else
            gvCapitulos.DataSource = capitulosDS
            gvCapitulos.DataBind()
            gvCapitulos.Visible = True
            lblNoCapitulo.Visible = False

        End If

    End Sub

    Protected Sub gvCapitulos_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvCapitulos.RowCommand

        Try
            Dim idCapitulo As Integer
            ' Only the EDITAR command acts, and its argument is the chapter id. This link passes
            ' the company and the option but not the plan id.
            If e.CommandName = "EDITAR" Then
                idCapitulo = CInt(e.CommandArgument)
                Response.Redirect("EditarCapitulo.aspx?IdCapitulo=" & idCapitulo & "&IdEmpresa=" & idEmpresa & "&Opcion=" & opcion)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paging rebinds the last search kept in ViewState, or the full company list when no
    ''' search has been made.
    ''' </summary>
    Protected Sub gvCapitulos_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvCapitulos.PageIndexChanging
        Dim servicio As IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)
        Dim capitulosDS As DsCapitulo
        ' With no search made yet, the value matches neither criterion and the else branch lists
        ' every chapter of the company.
        Dim criterio As String = CStr(ViewState("Criterio"))
        If criterio = "codigo" Then
            capitulosDS = servicio.BuscarCapituloPorIdentificador(CInt(ViewState("TextoCriterio")), idEmpresa)
        ElseIf criterio = "nombre" Then
            capitulosDS = servicio.BuscarCapituloPorDescripcion(idEmpresa, CStr(ViewState("TextoCriterio")))
        Else
            capitulosDS = servicio.ConsultarCapitulosPorEmpresa(idEmpresa)
        End If

        ' The new index is set before DataBind so that the bind renders the requested page.
        gvCapitulos.PageIndex = e.NewPageIndex
        gvCapitulos.DataSource = capitulosDS
        gvCapitulos.DataBind()
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click

        Dim servicio As IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        ' If neither option is selected, the click leaves the page unchanged.
        If rblCriterio.SelectedValue = "codigo" Then

            Dim tRegistro As Integer

            ' The criteria are saved to ViewState only after the text parses. Non-numeric input
            ' such as 12a shows the invalid-code message and leaves paging on the previous search.
            If Int32.TryParse(txtCriterio.Text, tRegistro) Then

                tRegistro = CInt(txtCriterio.Text)
                ViewState("Criterio") = "codigo"
                ViewState("TextoCriterio") = tRegistro
                Dim capitulosDS As DsCapitulo
                capitulosDS = servicio.BuscarCapituloPorIdentificador(tRegistro, idEmpresa)

                If capitulosDS.Tables(0).Rows.Count <= 0 Then
                    gvCapitulos.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoCapitulo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                    lblNoCapitulo.Visible = True

                Else
                    gvCapitulos.DataSource = capitulosDS
                    gvCapitulos.DataBind()
                    gvCapitulos.Visible = True
                    lblNoCapitulo.Visible = False
                    lblCodigoNoValido.Visible = False
                End If

            Else
                lblCodigoNoValido.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido")))
                lblCodigoNoValido.Visible = True
                gvCapitulos.Visible = False

            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then

            ' Any text, an empty one included, is sent to the service and saved as the paging
            ' criterion.
            Dim Descripcion As String
            Descripcion = txtCriterio.Text
            ViewState("Criterio") = "nombre"
            ViewState("TextoCriterio") = Descripcion
            Dim capitulosDS As DsCapitulo = servicio.BuscarCapituloPorDescripcion(idEmpresa, Descripcion)

            If capitulosDS.Tables(0).Rows.Count <= 0 Then
                gvCapitulos.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoCapitulo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
                lblNoCapitulo.Visible = True
                lblCodigoNoValido.Visible = False

            Else
                gvCapitulos.DataSource = capitulosDS
                gvCapitulos.DataBind()
                gvCapitulos.Visible = True
                lblNoCapitulo.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        ' Unlike the grid's edit link, this sends no IdCapitulo. The plan id is taken straight
        ' from its label text, which is empty if none arrived.
        Response.Redirect("EditarCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & opcion)
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns with the same company, plan and option values this page received.
        Response.Redirect("ManteniemientoParaCumplimientoNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & opcion)
    End Sub


End Class
