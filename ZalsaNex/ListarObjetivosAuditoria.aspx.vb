Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.Comunes.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

''' <summary>
''' Lists the audit objectives of one company in a paged grid, with search by numeric code or by
''' description, and links to editing, adding, reporting and bulk loading. Page_Load reads the
''' company, plan and option from the query string on the first request and keeps them in hidden
''' labels. On every request it rebuilds the fields from those labels, so later handlers can use
''' them. The search handler stores its criterion and text in ViewState, and the paging handler
''' reads them back to repeat the same query.
''' </summary>
Public Class ListarObjetivosAuditoria
    Inherits BasePage

    ''' <summary>
    ''' Page fields are reset on every request, so Page_Load refills these three from the labels
    ''' before any control event handler reads them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim opcion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on each request so that only an error raised during the current postback is
        ' shown.
        Me.ucErroresLN.Visible = False
        ' The query string is read only on the first request. After that, the label texts kept in
        ' view state carry the values across postbacks.
        If Not IsPostBack Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
                LlenarDatosObjetivosAuditoria(lblIdEmpresa.Text)
            End If

            If (Not IsNothing(Request("IdPlanAuditoria"))) Then
                lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")
                idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
            End If

            If (Not IsNothing(Request("Opcion"))) Then
                lblOpcion.Text = Request("Opcion")
            End If

            Permisos()
        End If

        ' Each label string is implicitly converted to Integer. An empty label leaves the field at
        ' 0, so opcion 0 matches no branch below.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If (lblIdPlanAuditoria.Text <> "") Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

        If (lblOpcion.Text <> "") Then
            opcion = lblOpcion.Text
        End If

        ' The option picks the resource keys for the breadcrumb and step labels. For example,
        ' Opcion=3 loads lblListarObjetivosBCP and lblAuditoriaBCP. Any value other than 1, 2 or 3
        ' leaves both labels as the markup sets them.
        If (opcion = 1) Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarObjetivosSGR"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaSGR"))
        ElseIf (opcion = 2) Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarObjetivosRERO"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaRERO"))
        ElseIf (opcion = 3) Then
            lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarObjetivosBCP"))
            lblPaso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAuditoriaBCP"))
        End If
    End Sub

    ''' <summary>
    ''' Reads the profile from the session object. Profiles 1 and 11 can add and bulk-load, and
    ''' profiles 6 and 12 cannot. Any other profile keeps the markup defaults for both buttons.
    ''' </summary>
    Private Sub Permisos()
        Dim Sesion As Sesion
        Sesion = Session(WebCambios.DATOS_SESION)

        Select Case Sesion.IdPerfil
            Case 1, 11
                btnAgregar.Enabled = True
                btnCargarDatos.Visible = True
            Case 6, 12
                btnAgregar.Enabled = False
                btnCargarDatos.Visible = False
        End Select
    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim logicaNegocioClient As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As DsEmpresa

        dsEmpresas = logicaNegocioClient.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row of the returned company table.
        lblNombreEmpresa.Text = dsEmpresas.tblEmpresa(0).nombreEmpresa


    End Sub

    Private Sub LlenarDatosObjetivosAuditoria(ByVal idEmpresa As Integer)
        Dim logicaNegocioClient As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsObjetivos As DsObjetivoAuditoria

        dsObjetivos = logicaNegocioClient.ConsultarObjetivosAuditoriaPorEmpresa(idEmpresa)

        ' An empty result hides the grid and shows the "does not exist" message instead of an
        ' empty grid.
        If (dsObjetivos.Tables(0).Rows.Count <= 0) Then
            gvListaObjetivos.Visible = False
            lblNoObjetivos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoObjetivos.Visible = True
        Else
            gvListaObjetivos.DataSource = dsObjetivos
            gvListaObjetivos.DataBind()
            gvListaObjetivos.Visible = True
            lblNoObjetivos.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' The grid keeps no data between requests, so each page change queries again. It repeats the
    ''' last search saved in ViewState, so paging stays within the filtered results. When no search
    ''' has been made, it lists all of the company's objectives.
    ''' </summary>
    Protected Sub gvListaObjetivos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaObjetivos.PageIndexChanging
        Dim logicaNegocioClient As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsObjetivos As DsObjetivoAuditoria

        If (CStr(ViewState("CriterioBusqueda")) = "codigo") Then
            dsObjetivos = logicaNegocioClient.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(CInt(ViewState("TextoBusqueda")), idEmpresa)
        ElseIf (CStr(ViewState("CriterioBusqueda")) = "descripcion") Then
            dsObjetivos = logicaNegocioClient.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(CStr(ViewState("TextoBusqueda")), idEmpresa)
        Else
            dsObjetivos = logicaNegocioClient.ConsultarObjetivosAuditoriaPorEmpresa(idEmpresa)
        End If
        gvListaObjetivos.PageIndex = e.NewPageIndex
        gvListaObjetivos.DataSource = dsObjetivos
        gvListaObjetivos.DataBind()
    End Sub

    Protected Sub gvListaObjetivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaObjetivos.RowCommand
        Dim idObjetivo As Integer
        Try
            If (e.CommandName = "EDITAR") Then
                ' CommandArgument is converted to Integer and used as the objective id. The plan
                ' and option are passed on so that the edit page can return with the same context.
                idObjetivo = e.CommandArgument
                Response.Redirect("EditarObjetivoAuditoria.aspx?IdObjetivoAuditoria=" & idObjetivo & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click
        Dim logicaNegocioClient As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsObjetivoAuditoria As DsObjetivoAuditoria

        ' Saved before querying so that a later page change repeats this exact search.
        ViewState("CriterioBusqueda") = rblCriterio.SelectedValue
        ViewState("TextoBusqueda") = txtCriterio.Text

        If (rblCriterio.SelectedValue = "codigo") Then
            Dim variable As Integer

            ' A code search runs only when the text parses as Int32. For example, "12a" fails and
            ' shows the invalid-code message with the grid hidden, while "12" queries objective 12
            ' of the current company.
            If Int32.TryParse(txtCriterio.Text, variable) Then
                Dim idObjetivo As Integer
                idObjetivo = txtCriterio.Text
                dsObjetivoAuditoria = logicaNegocioClient.ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(idObjetivo, idEmpresa)

                If (dsObjetivoAuditoria.Tables(0).Rows.Count <= 0) Then
                    gvListaObjetivos.Visible = False
                    lblNoObjetivos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoObjetivos.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaObjetivos.DataSource = dsObjetivoAuditoria
                    gvListaObjetivos.DataBind()
                    gvListaObjetivos.Visible = True
                    lblNoObjetivos.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaObjetivos.Visible = False
                lblNoObjetivos.Visible = False
            End If

        ElseIf (rblCriterio.SelectedValue = "descripcion") Then
            Dim descripcion As String
            descripcion = txtCriterio.Text
            ' The description text is passed as typed. The matching rule is decided by the
            ' business service.
            dsObjetivoAuditoria = logicaNegocioClient.ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(descripcion, idEmpresa)

            If (dsObjetivoAuditoria.Tables(0).Rows.Count <= 0) Then

                gvListaObjetivos.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoObjetivos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoObjetivos.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaObjetivos.DataSource = dsObjetivoAuditoria
                gvListaObjetivos.DataBind()
                gvListaObjetivos.Visible = True
                lblNoObjetivos.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Passes the company id rather than an objective id, along with the plan and option, to the
    ''' same edit page used for editing.
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarObjetivoAuditoria.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the plan page with the current company, plan and option.
        Response.Redirect("PlaneacionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Only the company id is passed to the report page.
        Response.Redirect("../Reportes/BCP/ReporteActividadesClave.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCargarDatos.Click
        ' The bulk-load page is told which table to load through a fixed query value.
        Response.Redirect("../Configuracion/CargarDatos.aspx?Tabla=ObjetivoAuditoria")
    End Sub

End Class
