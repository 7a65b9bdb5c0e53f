Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.Comunes.Excepciones
Imports Com.Alvozo.Comunes.POJO
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Page that lists one company's critical activities in a grid, searches them by numeric code or by
''' description, pages through the results and redirects to the edit, relation and report pages,
''' always passing the company's id along.
''' </summary>
Public Class ListarActividadesCriticas
    Inherits BasePage


    '***************************************************************************************************************
    '*** VARIABLES
    '***************************************************************************************************************
    Dim idEmpresa As Integer


    '***************************************************************************************************************
    '*** CONTROLADOR DE EVENTOS
    '***************************************************************************************************************
    '*** Permite inicializar los objetos de presentación de la pagina web: Etiquetas, titulos, datos iniciales, etc ***'
    '***************************************************************************************************************
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Ocultar la imagen de error
        Me.ucErroresLN.Visible = False

        'Carga los datos la primera vez que carga la página
        If Not IsPostBack Then
            ' Request looks the key up in the query string, form, cookies and server variables.
            ' Without an IdEmpresa the grid and company name stay unloaded and the later postbacks
            ' work with idEmpresa at zero.
            If Not IsNothing(Request("IdEmpresa")) Then

                'Llena la grilla con las actividades críticas
                LlenarDatosActividadesCriticas(Request("IdEmpresa"))

                'Carga el nombre de la empresa
                CargarNombreEmpresa(Request("IdEmpresa"))
                ' The label carries the company id across postbacks, because the raw request value
                ' is only read on the first load.
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
        End If

        ' Runs on every request, first load and postback alike. Page_Load fires before the grid
        ' and button handlers, so idEmpresa is already set from the label when any handler uses it
        ' to query or build a redirect URL.
        If (lblIdEmpresa.Text <> "") Then
            ' CInt throws if the label holds non-numeric text; an empty label leaves idEmpresa at
            ' its default of zero.
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub


    '***************************************************************************************************************
    'Método encargado de llenar el nombre de la empresa
    'param: IdEmpresa
    'rettype: void
    '***************************************************************************************************************
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim dsEmpresa As DsEmpresa
        Dim svcConfiguracionEmpresa As IConfiguracionEmpresa
        ' ObtenerServicio returns the configuration service, which is then used through the
        ' IConfiguracionEmpresa interface.
        svcConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' The string from Request reaches this Integer parameter by implicit conversion, so a
        ' non-numeric IdEmpresa fails at the call rather than inside the method.
        dsEmpresa = svcConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the first row of tblEmpresa, so the dataset must hold at least one row for the
        ' requested id; with an empty table the indexer throws.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub


    '***************************************************************************************************************
    'Método encargado de llenar el grid con los datos de las actividades críticas 
    'param: idEmpresa
    'rettype: void
    '***************************************************************************************************************
    Private Sub LlenarDatosActividadesCriticas(ByVal idEmpresa As Integer)

        Dim planContinuidadNegocio As IPlanContinuidadNegocio
        Dim dsActividadCritica As DsActividadCritica

        'Adquiere el servicio del delegate
        planContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' Loads the full, unfiltered list for the company. This is the list shown on first load
        ' and when paging without a stored search.
        dsActividadCritica = planContinuidadNegocio.ConsultarActividadesCriticasPorEmpresa(idEmpresa)

        ' Only the first table of the dataset is checked. With no rows the grid is hidden and the
        ' localized "lblNoExiste" text from the Idioma resource replaces it.
        If (dsActividadCritica.Tables(0).Rows.Count <= 0) Then
            Me.gvListaActividades.Visible = False
            Me.lblNoActividadCritica.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoActividadCritica.Visible = True
        Else
            ' Binds the whole dataset; the GridView picks the table to show and cuts it into
            ' pages.
            Me.gvListaActividades.DataSource = dsActividadCritica
            Me.gvListaActividades.DataBind()
            Me.gvListaActividades.Visible = True
            Me.lblNoActividadCritica.Visible = False

        End If

    End Sub

    '***************************************************************************************************************
    'Método que se llama al cambiar la página
    'param: sender, e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub gvListaActividades_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaActividades.PageIndexChanging

        ' The grid is re-queried on each page change rather than cached, so the new page is built
        ' from the same query the user last ran.
        Dim planContinuidadNegocio As IPlanContinuidadNegocio
        Dim dsActividadCritica As DsActividadCritica

        'Adquiere el servicio del delegate
        planContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)

        ' CriterioBusqueda and TextoBusqueda are written only by btnBuscar_Click. Before any
        ' search both are empty, and the Else branch shows the full company list.
        If CStr(ViewState("CriterioBusqueda")) = "codigo" Then
            ' Example: after a search by "codigo" with text "42", moving to page 2 runs the id
            ' query again with 42 for the current company. CInt cannot fail here because only text
            ' that passed Integer.TryParse is stored under this criterion.
            dsActividadCritica = planContinuidadNegocio.ConsultarActividadCriticaPorIdentificadorParaBusqueda(CInt(ViewState("TextoBusqueda")), idEmpresa)
        ElseIf CStr(ViewState("CriterioBusqueda")) = "descripcion" Then
            dsActividadCritica = planContinuidadNegocio.ConsultarActividadCriticaPorDescripcionParaBusqueda(CStr(ViewState("TextoBusqueda")), idEmpresa)
        Else
            ' Also reached when a search never ran, since ViewState returns Nothing and CStr turns
            ' it into an empty string.
            dsActividadCritica = planContinuidadNegocio.ConsultarActividadesCriticasPorEmpresa(idEmpresa)
        End If

        ' PageIndex is set before DataBind so the rows bound are those of the new page.
        Me.gvListaActividades.PageIndex = e.NewPageIndex
        Me.gvListaActividades.DataSource = dsActividadCritica
        Me.gvListaActividades.DataBind()

    End Sub

    '**************************************************************************************************************
    'Atiende los comandos de la grilla: editar la actividad o ver sus relaciones con áreas y requerimientos
    'param: sender,e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub gvListaActividades_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaActividades.RowCommand

        ' Only ExceptionLogicaNegocio is shown in the error control; any other exception leaves
        ' this handler.
        Try

            ' Each command branch needs the row's CommandArgument to convert to an Integer; it is
            ' used as the activity id.
            If e.CommandName = "EDITAR" Then

                Dim idActividadCritica = CInt(e.CommandArgument)
                ' Opens the edit page for an existing activity. btnAgregar_Click opens the same
                ' page without IdActividadCritica.
                Response.Redirect("EditarActividadCritica.aspx?IdActividadCritica=" + idActividadCritica.ToString + "&IdEmpresa=" + idEmpresa.ToString)

            ElseIf e.CommandName = "VER RELACION AREA" Then

                Dim idActividadCritica = CInt(e.CommandArgument)
                ' Passes the company and the activity to the page that lists the activity's
                ' relations with areas.
                Response.Redirect("ListarRelacionesActividadesAreas.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdActividadCritica=" + idActividadCritica.ToString)

            ElseIf e.CommandName = "VER RELACION REQUERIMIENTO" Then

                Dim idActividadCritica = CInt(e.CommandArgument)
                ' Passes the company and the activity to the page that lists the activity's
                ' relations with requirements and scenarios.
                Response.Redirect("ListarRelacionesRequerimientosEscenarios.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdActividadCritica=" + idActividadCritica.ToString)

            End If

        Catch ex As ExceptionLogicaNegocio

            ' The error control was hidden in Page_Load and is shown again only when a
            ' business-logic exception is caught.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)

        End Try
    End Sub


    ''' <summary>
    ''' Runs the search picked in rblCriterio and stores the criterion and text in ViewState, so
    ''' later page changes repeat the same filter. Any other selected value leaves the grid and
    ''' ViewState untouched.
    ''' </summary>
    Protected Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        Dim option1 As String
        Dim dsActividadCritica As DsActividadCritica
        Dim codigoRetorno As Boolean

        Dim planContinuidadNegocio As IPlanContinuidadNegocio
        planContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)

        ' The radio values "codigo" and "descripcion" must match the strings tested here and in
        ' gvListaActividades_PageIndexChanging.
        option1 = rblCriterio.SelectedValue
        If option1 = "codigo" Then ' consulta por identificador unico

            Dim idActividadCritica As Integer

            'Verifica que el código sea un valor numérico
            codigoRetorno = Integer.TryParse(txtCriterio.Text, idActividadCritica)

            ' Example: "12a" fails TryParse, so the invalid-code label is shown, the grid is
            ' hidden and the stored criterion is left unchanged. "15" passes and queries activity
            ' 15 within the current company.
            If codigoRetorno Then

                idActividadCritica = CInt(txtCriterio.Text)
                ' The criterion is saved only after the text parses, so paging never rereads an
                ' unparseable code.
                ViewState("CriterioBusqueda") = option1
                ViewState("TextoBusqueda") = txtCriterio.Text
                dsActividadCritica = planContinuidadNegocio.ConsultarActividadCriticaPorIdentificadorParaBusqueda(idActividadCritica, idEmpresa)

                ' Each outcome sets all three of grid, no-results label and invalid-code label, so
                ' nothing from an earlier search stays visible.
                If (dsActividadCritica.Tables(0).Rows.Count <= 0) Then
                    Me.gvListaActividades.Visible = False
                    Me.lblNoActividadCritica.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    Me.lblNoActividadCritica.Visible = True
                    Me.lblCodigoNoValido.Visible = False

                Else
                    Me.gvListaActividades.DataSource = dsActividadCritica
                    Me.gvListaActividades.DataBind()
                    Me.gvListaActividades.Visible = True
                    Me.lblNoActividadCritica.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If

            Else
                ' Reads the "lblValCodigoNoValido" text from the Idioma global resource file.
                Me.lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaActividades.Visible = False
                Me.lblNoActividadCritica.Visible = False
            End If

        ElseIf option1 = "descripcion" Then 'consulta por nombre o descripcion

            ' No check is made on the description text; it is passed unchanged, including when
            ' empty, and its matching rules belong to the business service.
            Dim descActividad As String = txtCriterio.Text
            ViewState("CriterioBusqueda") = option1
            ViewState("TextoBusqueda") = descActividad

            ' Filtered by idEmpresa as well, so results never include other companies' activities.
            dsActividadCritica = planContinuidadNegocio.ConsultarActividadCriticaPorDescripcionParaBusqueda(descActividad, idEmpresa)

            If (dsActividadCritica.Tables(0).Rows.Count <= 0) Then
                Me.gvListaActividades.Visible = False
                Me.lblCodigoNoValido.Visible = False
                Me.lblNoActividadCritica.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoActividadCritica.Visible = True
                Me.lblCodigoNoValido.Visible = False

            Else
                Me.gvListaActividades.DataSource = dsActividadCritica
                Me.gvListaActividades.DataBind()
                Me.gvListaActividades.Visible = True
                Me.lblNoActividadCritica.Visible = False
                Me.lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub


    '**************************************************************************************************************
    'Envia a la pantalla EditarActividadCritica.aspx para agregar una actividad crítica
    'param: sender,e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click

        ' Opens the edit page with only the company id, the form used to add a new activity.
        Response.Redirect("EditarActividadCritica.aspx?IdEmpresa=" + idEmpresa.ToString)

    End Sub

    '**************************************************************************************************************
    'Metodo encargado de enviar a la pantalla MantenimientoBCP.aspx
    'param: sender,e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click

        ' Returns to the BCP maintenance page for the same company.
        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" + idEmpresa.ToString)

    End Sub


    '**************************************************************************************************************
    'Realiza la llamada a la pantalla ReporteActividadesClave.aspx
    'param: sender,e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click

        ' Uses a path relative to this page's folder to reach the report for the company's key
        ' activities.
        Response.Redirect("../Reportes/BCP/ReporteActividadesClave.aspx?IdEmpresa=" + idEmpresa.ToString)

    End Sub

    '**************************************************************************************************************
    'Realiza la llamada a la pantalla ReporteRelacionActividadArea.aspx
    'param: sender,e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnReporteRelacion_Click(sender As Object, e As EventArgs) Handles btnReporteRelacion.Click

        ' Opens the report of activity-to-area relations for the current company.
        Response.Redirect("../Reportes/BCP/ReporteRelacionActividadArea.aspx?IdEmpresa=" + idEmpresa.ToString)

    End Sub


    '***************************************************************************************************************
    'Redirecciona la página a la pantalla CargarDatos.aspx
    'param: sender, e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnCargarDatos_Click(sender As Object, e As EventArgs) Handles btnCargarDatos.Click

        ' The only redirect here that passes no company id; it passes just the table name
        ' ActividadCritica to the data-loading page.
        Response.Redirect("../Configuracion/CargarDatos.aspx?Tabla=ActividadCritica")

    End Sub

    '***************************************************************************************************************
    'Redirecciona la página al reporte de actividades
    'param: sender, e
    'rettype: void
    '***************************************************************************************************************
    Protected Sub btnReporteReq_Click(sender As Object, e As EventArgs) Handles btnReporteReq.Click

        ' Opens the report of activity-to-requirement relations for the current company.
        Response.Redirect("../Reportes/BCP/ReporteRelacionActividadRequerimiento.aspx?IdEmpresa=" + idEmpresa.ToString)

    End Sub

End Class
