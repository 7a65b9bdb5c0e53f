''' <summary>
''' Lists the areas linked to one critical activity of a company, deletes a link on request, and
''' sends the user to add a link or back to the activity list. On the first load the company and
''' activity ids come from the request into labels, which then carry them across postbacks; every
''' load copies them back into the two fields the event handlers use. Each data call gets the
''' business interface from the service locator. A delete ends by redirecting to this same page with
''' both ids, so the page reloads as a first visit and rebinds the grid.
''' </summary>
Public Class ListarRelacionesActividadesAreas
    Inherits BasePage

    ''' <summary>
    ''' Filled from the label on every load and stays 0 when the label is empty; the redirects put
    ''' it into their query strings.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idActividadCritica As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request, so the error control shows only when a delete in
        ' this same request fails.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Request("IdEmpresa")
                ' CInt throws if the query value is not a number.
                CargarNombreEmpresa(CInt(Me.lblIdEmpresa.Text))
            End If
            If Not IsNothing(Request("IdActividadCritica")) Then
                Me.lblIdActividadCritica.Text = Request("IdActividadCritica")
                cargarAreasAsociadasAActividadClave(CInt(Me.lblIdActividadCritica.Text))
                cargarNombreActividadClave(CInt(Me.lblIdActividadCritica.Text))
            End If
        End If

        ' Runs on postbacks too, and Page_Load runs before control event handlers, so the fields
        ' are set by the time a row command or button click reads them.
        If Me.lblIdActividadCritica.Text <> "" Then
            idActividadCritica = CInt(Me.lblIdActividadCritica.Text)
        End If

        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmpresaNegocio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa = ConfiguracionEmpresaNegocio.CargarEmpresa(IdEmpresa)

        ' Takes row 0 without checking the count, so an unknown company id fails here.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    'carga el nombre de la Actividad Clave
    Protected Sub cargarNombreActividadClave(ByVal idActividadCritica As Integer)
        Dim bcpDao As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio), Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio)
        Dim ds As Com.Alvozo.LogicaNegocio.DsActividadCritica = bcpDao.ConsultarActividadCriticaPorId(idActividadCritica)

        If (ds.TblActividadCritica.Count > 0) Then
            ' String.Format with only a format string returns the resource text unchanged; for id
            ' 12 and description "Backup" the label reads "<resource text>: 12-Backup".
            Me.lblDatosActividad.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblActividad"))) & ": " & CStr(ds.TblActividadCritica.Item(0).idActividadCritica) & "-" & ds.TblActividadCritica.Item(0).descripcionActividad
        End If
    End Sub

    'carga las Areas Asociadas a la Actividad Clave seleccionada
    Protected Sub cargarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer)
        Dim bcpDao As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio), Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio)
        Dim dsActividadArea As Com.Alvozo.LogicaNegocio.DsActividadArea = bcpDao.ConsultarAreasAsociadasAActividadClave(idActividadCritica)
        ' An empty result hides the grid and shows the localized no-areas message in its place.
        If dsActividadArea.TblActividadArea.Count > 0 Then
            Me.gvListaRelActividadArea.DataSource = dsActividadArea
            Me.gvListaRelActividadArea.DataBind()
            Me.gvListaRelActividadArea.Visible = True
            Me.lblNoRelacion.Visible = False
        Else
            Me.gvListaRelActividadArea.Visible = False
            Me.lblNoRelacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExisteAreasAsociadas")))
            Me.lblNoRelacion.Visible = True
        End If
    End Sub

    Protected Sub gvListaRelActividadArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRelActividadArea.RowCommand
        Try
            If (e.CommandName = "ELIMINAR") Then
                ' The clicked row's command argument holds the id of the activity-area link to
                ' remove.
                Dim idActividadArea As Integer = CType(e.CommandArgument, Integer)
                Dim bcpDao As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio), Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio)
                Call bcpDao.EliminarRelacionActividadClaveArea(idActividadArea, idActividadCritica)
                Response.Redirect("ListarRelacionesActividadesAreas.aspx?IdActividadCritica=" & CStr(idActividadCritica) & "&IdEmpresa=" & CStr(idEmpresa))
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown here; any other exception propagates.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaRelActividadArea_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRelActividadArea.PageIndexChanging
        Dim bcpDao As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio), Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio)
        ' The grid keeps no data between requests, so the links are queried again, and the new
        ' page index is set before DataBind so the requested page is the one rendered.
        Dim dsActArea As Com.Alvozo.LogicaNegocio.DsActividadArea = bcpDao.ConsultarAreasAsociadasAActividadClave(idActividadCritica)
        Me.gvListaRelActividadArea.PageIndex = e.NewPageIndex
        Me.gvListaRelActividadArea.DataSource = dsActArea
        Me.gvListaRelActividadArea.DataBind()
    End Sub

    Protected Sub btnEstablecerRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstablecerRelacion.Click
        ' Passes both ids so the page that adds a link knows the activity and company.
        Response.Redirect("EstablecerRelacionActividadArea.aspx?idActividadCritica=" & CStr(idActividadCritica) & "&IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the critical activity list for the same company.
        Response.Redirect("ListarActividadesCriticas.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
End Class
