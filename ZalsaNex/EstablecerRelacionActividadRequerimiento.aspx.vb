Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


''' <summary>
''' Lets a user pick, from a paged grid, company requirements not yet tied to a given critical
''' activity and link one of them to that activity. The first load takes both ids from the query
''' string, shows the company name and activity, and binds the unlinked requirements. The ids are
''' kept in label text, which survives postbacks, and every request copies them into integer fields.
''' The paging handler, the row-command handler and the back button run after Page_Load and read
''' those fields. A successful link redirects back here with an Exito flag, so the list is rebuilt
''' and a confirmation appears.
''' </summary>
Public Class EstablecerRelacionActividadRequerimiento
    Inherits BasePage
    ''' <summary>
    ''' Both fields are rebuilt from the id labels on every request, because each new page instance
    ''' starts with them at zero; a field stays zero when its label is empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idActividadCritica As Integer

    ''' <summary>
    ''' The error panel is hidden at the start of each request, so an error shown by an earlier
    ''' RowCommand does not stay on screen.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        ' Only the first request reads the query string; postbacks rely on the label text restored
        ' from view state.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(lblIdEmpresa.Text)
            End If

            If Not IsNothing(Request("IdActividadCritica")) Then
                lblIdActividadCritica.Text = Request("IdActividadCritica")
                CargarRequerimientosParaEstablecerRelacion(lblIdEmpresa.Text, lblIdActividadCritica.Text)
                cargarNombreActividadClave(lblIdActividadCritica.Text)
            End If
        End If

        ' The text is converted implicitly to Integer on every request, before the grid and button
        ' events that use these fields.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdActividadCritica.Text <> "" Then
            idActividadCritica = lblIdActividadCritica.Text
        End If

        ' Request key lookup ignores case, so the "Exito" parameter added by RowCommand's redirect
        ' matches here.
        If Not IsNothing(Request("exito")) Then
            lblRelacionExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            lblRelacionExito.Visible = "true"
        End If

    End Sub

    ''' <summary>
    ''' Shows the name from the first row of the returned company table.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub cargarNombreActividadClave(idActividadCritica As Integer)
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsActividadCritica As DsActividadCritica
        dsActividadCritica = servicio.ConsultarActividadCriticaPorId(idActividadCritica)

        ' The label stays unchanged when no activity matches. Otherwise it shows the localized
        ' "lblActividad" text, then ": ", then the id and description joined by a dash; for
        ' example, id 5 gives ": 5-" followed by the description.
        If (dsActividadCritica.TblActividadCritica.Count > 0) Then
            lblDatosActividad.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblActividad")) & ": " & dsActividadCritica.TblActividadCritica(0).idActividadCritica & "-" & dsActividadCritica.TblActividadCritica(0).descripcionActividad
        End If
    End Sub

    ''' <summary>
    ''' Binds only the company's requirements that are not yet associated with the activity. An
    ''' empty result replaces the grid with the localized "lblNoExiste" message.
    ''' </summary>
    Private Sub CargarRequerimientosParaEstablecerRelacion(idEmpresa As Integer, idActividadCritica As Integer)
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientoBcp As DsRequerimientoBcp
        dsRequerimientoBcp = servicio.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)

        If (dsRequerimientoBcp.Tables(0).Rows.Count <= 0) Then
            gvListaRequerimientos.Visible = False
            lblNoRequerimiento.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoRequerimiento.Visible = True

        Else
            gvListaRequerimientos.DataSource = dsRequerimientoBcp
            gvListaRequerimientos.DataBind()
            gvListaRequerimientos.Visible = True
            lblNoRequerimiento.Visible = False
        End If

    End Sub

    Protected Sub gvListaRequerimientos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRequerimientos.PageIndexChanging
        ' The grid keeps no data source between requests, so the list is fetched again using the
        ' fields set in Page_Load.
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientoBcp As DsRequerimientoBcp
        dsRequerimientoBcp = servicio.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)
        gvListaRequerimientos.PageIndex = e.NewPageIndex
        gvListaRequerimientos.DataSource = dsRequerimientoBcp
        gvListaRequerimientos.DataBind()
    End Sub

    Protected Sub gvListaRequerimientos_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRequerimientos.RowCommand
        Dim idRequerimiento As Integer
        Dim servicio As IPlanContinuidadNegocio
        Dim exito As Integer

        Try
            If e.CommandName = "ESTABLECER RELACION" Then
                ' CommandArgument carries the row's requirement id and is converted implicitly to
                ' Integer.
                idRequerimiento = e.CommandArgument
                servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
                servicio.EstablecerRelacionActividadClaveRequerimiento(idRequerimiento, idActividadCritica)
                exito = 1
                ' Redirecting instead of rebinding reloads the page as a first request, so the
                ' linked requirement drops out of the list and the success label shows. For
                ' example, activity 5 and company 2 give
                ' "?IdActividadCritica=5&IdEmpresa=2&Exito=1".
                Response.Redirect("EstablecerRelacionActividadRequerimiento.aspx?IdActividadCritica=" & idActividadCritica & "&IdEmpresa=" & idEmpresa & "&Exito=" & exito)

            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions reach this block; their errors are listed and the
            ' success message is hidden.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            lblRelacionExito.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Goes to the relations listing with both ids taken from the fields.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarRelacionesRequerimientosEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdActividadCritica=" & idActividadCritica)
    End Sub
End Class
