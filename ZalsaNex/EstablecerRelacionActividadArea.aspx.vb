Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Class EstablecerRelacionActividadArea
    Inherits BasePage
    ''' <summary>
    ''' Lets the user link a company's organizational areas to a critical activity. On the first
    ''' load, both ids come from the query string and are stored in labels, and the company name,
    ''' activity heading and area grid are filled. On every request, Page_Load copies the label
    ''' values into idEmpresa and idActividadCritica, which paging, the row command and the back
    ''' button all rely on. A successful link redirects back to this page with an Exito flag, which
    ''' makes Page_Load show the success message.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idActividadCritica As Integer

    ''' <summary>
    ''' Runs before the grid and button events, so the fields are already filled when those handlers
    ''' use them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Se ocultan los errores de la logica de negocio
        ucErroresLN.Visible = False

        ' On postbacks the grid is not rebound here; only paging rebinds it.
        If Not IsPostBack Then
            ' Si es el primer paso llenar el id de la empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If
            If Not IsNothing(Request("IdActividadCritica")) Then
                lblIdActividadCritica.Text = Request("IdActividadCritica")
                CargarAreasParaEstablecerRelacion(CInt(lblIdEmpresa.Text), CInt(lblIdActividadCritica.Text))
                cargarNombreActividadClave(CInt(lblIdActividadCritica.Text))
            End If
        End If

        'Se llena el id de la empresa para poder paginar
        If lblIdEmpresa.Text <> "" Then
            ' Instance fields are reset on every request, so they must be reloaded from the labels
            ' each time rather than only on the first load.
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdActividadCritica.Text <> "" Then
            idActividadCritica = CInt(lblIdActividadCritica.Text)
        End If

        'Si la relación fué exitosa, se muestra el label de exito
        If IsNothing(Request("exito")) = False Then
            lblRelacionExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRelacionExito")))
            lblRelacionExito.Visible = CBool("true")
        End If
    End Sub


    ''' <summary>
    ''' Cargar el nombre de la empresa
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio _
                                         (LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of the returned dataset is read.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consultar la actividad clave 
    ''' </summary>
    Protected Sub cargarNombreActividadClave(ByVal idActividadCritica As Integer)

        Dim planContinuidadNegocio As BCP.IPlanContinuidadNegocio = CType( _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), BCP.IPlanContinuidadNegocio)
        Dim dsActividadCritica As DsActividadCritica = planContinuidadNegocio.ConsultarActividadCriticaPorId(idActividadCritica)

        ' If no activity is found, lblDatosActividad keeps its previous text.
        If dsActividadCritica.TblActividadCritica.Count > 0 Then
            ' For example, activity 12 described as "Billing" gives "<lblActividad resource>:
            ' 12-Billing".
            lblDatosActividad.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblActividad"))) & ": " & CStr(dsActividadCritica.TblActividadCritica(0).idActividadCritica) & "-" & dsActividadCritica.TblActividadCritica(0).descripcionActividad
        End If
    End Sub

    ''' <summary>
    ''' Consultar las áreas de la empresa para establecer su relación con la actividad crítica
    ''' </summary>
    Private Sub CargarAreasParaEstablecerRelacion(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer)
        Dim planContinuidadNegocio As BCP.IPlanContinuidadNegocio = CType( _
           LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), BCP.IPlanContinuidadNegocio)

        Dim dsAreaOrganizacional As DsAreaOrganizacional = planContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)

        ' An empty result hides the grid and shows the "does not exist" message instead.
        If dsAreaOrganizacional.Tables(0).Rows.Count <= 0 Then
            gvListaAreas.Visible = False
            lblNoArea.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoArea.Visible = True
        Else
            gvListaAreas.DataSource = dsAreaOrganizacional
            gvListaAreas.DataBind()
            gvListaAreas.Visible = True
            lblNoArea.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Establecer la relación entre el área y la actividad crítica
    ''' </summary>
    Protected Sub gvListaAreas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAreas.RowCommand
        Try
            If e.CommandName = "ESTABLECERRELACION" Then
                ' The row's CommandArgument carries the area id.
                Dim idAreaOrganizacional As Integer = CInt(e.CommandArgument)

                Dim planContinuidadNegocio As BCP.IPlanContinuidadNegocio = CType( _
                      LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), BCP.IPlanContinuidadNegocio)

                planContinuidadNegocio.EstablecerRelacionActividadClaveArea(idAreaOrganizacional, idActividadCritica)

                Dim exito As Integer = 1
                ' With idActividadCritica 7 and idEmpresa 3, this goes to
                ' "EstablecerRelacionActividadArea.aspx?IdActividadCritica=7&IdEmpresa=3&Exito=1".
                ' That is a fresh non-postback load, so the area list is queried again and the
                ' success label is shown.
                Response.Redirect("EstablecerRelacionActividadArea.aspx?IdActividadCritica=" & idActividadCritica & "&IdEmpresa=" & idEmpresa & "&Exito=" & exito)
            End If
        Catch exceptionLN As ExceptionLogicaNegocio
            ' Only business-logic exceptions are caught; they go to the error control, and the
            ' success label is hidden so both don't appear together.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exceptionLN)
            lblRelacionExito.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Paginar
    ''' </summary>
    Protected Sub gvListaAreas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAreas.PageIndexChanging
        Dim planContinuidadNegocio As BCP.IPlanContinuidadNegocio = CType( _
                 LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), BCP.IPlanContinuidadNegocio)

        ' The grid is not bound on postback, so the data must be fetched again before the new page
        ' can be shown.
        Dim dsAreaOrganizacional As DsAreaOrganizacional = planContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)

        ' PageIndex is set before DataBind so the bind renders the requested page.
        Me.gvListaAreas.PageIndex = e.NewPageIndex
        gvListaAreas.DataSource = dsAreaOrganizacional
        gvListaAreas.DataBind()
    End Sub

    ''' <summary>
    ''' Acción del botón volver 
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Both ids are passed back so the listing page can reopen the same company and activity.
        Response.Redirect("ListarRelacionesActividadesAreas.aspx?IdEmpresa=" & idEmpresa & "&IdActividadCritica=" & idActividadCritica)
    End Sub

End Class
