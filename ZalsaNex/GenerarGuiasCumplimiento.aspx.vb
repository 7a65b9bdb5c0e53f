#Region "Imports"

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

#End Region


Partial Public Class GenerarGuiasCumplimiento
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id for this request; Page_Load sets it from the query string on the first
    ''' load and afterwards rebuilds it from lblIdEmpresa, because the labels carry the ids across
    ''' postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Holds the monitoring id used by every service call on the page; after the first load it is
    ''' restored from lblIdMonitoreo on each request.
    ''' </summary>
    Private idMonitoreoBcp As Integer
    Private idArea As Integer
    ''' <summary>
    ''' Mirrors lblSeleccionTodo so the header row's select-all checkbox can be re-checked when the
    ''' grid is bound.
    ''' </summary>
    Private seleccionTodo As Boolean
    ''' <summary>
    ''' Cargar los datos iniciales de la página.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    Protected Sub Page_Load( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Load

        ' Hides the error control on every request, so errors shown by btnAgregar_Click stay
        ' visible for only one round trip.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
                CargarAreasorganizacionales(idEmpresa)


                lblIdEmpresa.Text = Request("IdEmpresa")
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)

                ConsultarAreasOficinas(idMonitoreoBcp)

            End If
            ' When the query string carries both ids, this block runs after the IdEmpresa block,
            ' so the explicit monitoring id replaces the looked-up one and the grid is loaded a
            ' second time.
            If Not IsNothing(Request("IdMonitoreoBcp")) Then
                idMonitoreoBcp = CType(Request("IdMonitoreoBcp"), Integer)
                lblIdMonitoreo.Text = idMonitoreoBcp
                ConsultarAreasOficinas(idMonitoreoBcp)
            End If

        End If
        ' Runs on every request, including postbacks, and restores the fields from label text; the
        ' fields start at their defaults on each request.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If lblIdMonitoreo.Text <> "" Then
            idMonitoreoBcp = CType(lblIdMonitoreo.Text, Integer)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CType(lblIdArea.Text, Integer)
        End If
        If lblSeleccionTodo.Text <> "" Then
            seleccionTodo = CType(lblSeleccionTodo.Text, Boolean)
        End If
        ' Called on every request, so the button exclusion for profile 6 is applied again after
        ' each postback.
        habilitarControles()
    End Sub

    ''' <summary>
    ''' When the session profile is 6, adds btnGenerarGuia to the read-only exclusion collection
    ''' inherited from BasePage, then returns that collection.
    ''' </summary>
    Public Function habilitarControles()
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        If sesion.IdPerfil = 6 Then
            Me.ControlesExcluidosReadOnly.Add(Me.btnGenerarGuia)
        End If
        Return Me.ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Carga el nombre de la empresa.
    ''' </summary>
    ''' <param name="IdEmpresa">The identifier empresa.</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of tblEmpresa, so the service must return at least one row for
        ' the given id.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        Dim servicioMonB As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsMonitoreoBcp = servicioMonB.CargarMonitoreoActualDeBcp(idEmpresa)
        ' When no current monitoring row exists, the label keeps its previous text and that text
        ' is returned unchanged.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreo.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        ' Returns the label text, which the caller converts to Integer.
        Return lblIdMonitoreo.Text
    End Function
    ''' <summary>
    ''' Carga áreas organizacionales
    ''' </summary>
    ''' <param name="idEmpresa">The identifier empresa.</param>
    Private Sub CargarAreasorganizacionales(ByVal idEmpresa As Integer)

        Dim dsAreaOrganizacional As DsAreaOrganizacional
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        dsAreaOrganizacional = planContinuidadNegocio.ConsultarAreasConTipoAreaAsociadaPorEmpresa(idEmpresa)

        drpAreas.DataSource = dsAreaOrganizacional
        ' The text and value fields use the column names of the typed dataset, so the dropdown
        ' shows area names and posts back area ids.
        drpAreas.DataTextField = dsAreaOrganizacional.TblAreaOrganizacional.nombreAreaColumn.ColumnName

        drpAreas.DataValueField = dsAreaOrganizacional.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreas.DataBind()
        ' Adds the entry whose empty value the area and add handlers treat as no selection, which
        ' makes them exit early.
        WebCambios.adicionaVacioADropDown(drpAreas)

    End Sub

    ''' <summary>
    ''' Click del botón Volver
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The ids come from the fields restored in Page_Load, so the return link keeps the same
        ' company and monitoring.
        Response.Redirect("MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & Me.idEmpresa &
                          "&IdMonitoreoBcp=" & Me.idMonitoreoBcp)
    End Sub


    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles drpAreas.SelectedIndexChanged

        ' Ignores the blank entry, so no offices load until a real area is chosen.
        If drpAreas.SelectedValue = "" Then
            Exit Sub
        End If
        ' SelectedValue is a string and is converted to Integer implicitly.
        idArea = drpAreas.SelectedValue
        CargarOficinas(idArea)

    End Sub

    ''' <summary>
    ''' Carga las oficinas.
    ''' </summary>
    ''' <param name="idArea">The identifier area.</param>
    Private Sub CargarOficinas(ByVal idArea As Integer)
        ' Resets all four office controls to the normal list state before the result decides which
        ' one to show.
        drpOficinas.Visible = True
        lblOficinas.Visible = True
        lblNoOficina.Visible = False
        lblAunNoOficinas.Visible = False
        Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsOficina As DsOficina = servicio.ConsultarOficinasRealesYFicticias(idArea)
        drpOficinas.DataSource = dsOficina
        drpOficinas.DataTextField = dsOficina.TblOficina.nombreOficinaColumn.ColumnName
        drpOficinas.DataValueField = dsOficina.TblOficina.idOficinaColumn.ColumnName
        drpOficinas.DataBind()

        ' Picks one of three display states from the first office: a user-created office shows the
        ' dropdown; a system office hides the dropdown, shows lblNoOficina and still selects that
        ' office so btnAgregar_Click can post its id; an empty list shows lblAunNoOficinas.
        If dsOficina.TblOficina.Count > 0 Then
            If dsOficina.TblOficina(0).creadaPorUsuario = False Then
                drpOficinas.Visible = False
                lblOficinas.Visible = False
                lblNoOficina.Visible = True
                lblAunNoOficinas.Visible = False
                drpOficinas.SelectedValue = dsOficina.TblOficina(0).idOficina
            End If
        Else
            lblAunNoOficinas.Visible = True
            drpOficinas.Visible = False
            lblOficinas.Visible = False
            lblNoOficina.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Click del botón Agregar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) _
       Handles btnAgregar.Click
        Dim dsOficinaMonitoreoBcp As New DsOficinaMonitoreoBcp
        Dim idOficina As Integer

        ' Both values are checked with Or, so a blank area or a blank office stops the add without
        ' calling the service.
        If drpAreas.SelectedValue = "" Or drpOficinas.SelectedValue = "" Then
            Exit Sub
        End If
        idArea = CType(drpAreas.SelectedValue, Integer)
        idOficina = drpOficinas.SelectedValue

        ' Builds a one-row dataset; id 0 marks the office-monitoring link as a new record for
        ' GuardarOficinaDeMonitoreo.
        dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow())
        dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(0).idOficinaMonitoreoBcp = 0
        dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(0).idOficina = idOficina
        dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(0).idMonitoreoBcp = idMonitoreoBcp
        dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(0).idArea = idArea
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Try
            servicio.GuardarOficinaDeMonitoreo(dsOficinaMonitoreoBcp)
            ' Reloads the grid from the label so the newly added office appears at once.
            ConsultarAreasOficinas(lblIdMonitoreo.Text)

        Catch ex As ExceptionLogicaNegocio
            ' Business-rule failures are shown in the error control instead of ending the request.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Cheked del checkbox Todo
    ''' </summary>
    ''' <param name="sender">The checkbox that contains the boolean.</param>
    ''' <param name="e"></param>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dsOficinaMonitoreoBcp As New DsOficinaMonitoreoBcp
        ' The sender is the select-all checkbox, so its Checked state is applied to every office
        ' row.
        Dim chkTodo As CheckBox = sender
        Dim i As Integer = 0
        If chkTodo.Checked Then
            ' Saves the Boolean as "True" or "False" in the label so Page_Load can convert it back
            ' on later postbacks.
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text
            ' GridView.Rows holds only the rows of the current page, so only the offices visible
            ' on that page are updated.
            For Each row As GridViewRow In gvAreasYOficinasMonitoreo.Rows
                If row.RowType = DataControlRowType.DataRow Then

                    Dim lblIdOficina As Label = CType(row.FindControl("lblIdOficina"), Label)
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow())
                    ' The counter i follows the rows added to the dataset, not the grid rows; with
                    ' three data rows the dataset gets rows 0, 1 and 2.
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(i).idOficina = CType(lblIdOficina.Text, Integer)
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(i).seleccionImprimir = True
                    i = i + 1
                End If
            Next
        Else
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text
            For Each row As GridViewRow In gvAreasYOficinasMonitoreo.Rows
                If row.RowType = DataControlRowType.DataRow Then

                    Dim lblIdOficina As Label = CType(row.FindControl("lblIdOficina"), Label)
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow())
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(i).idOficina = CType(lblIdOficina.Text, Integer)
                    dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(i).seleccionImprimir = False
                    i = i + 1
                End If
            Next
        End If
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Try
            ' Sends the whole batch in one call, then rebinds so each row checkbox shows the
            ' stored state.
            servicio.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(dsOficinaMonitoreoBcp)
            ConsultarAreasOficinas(idMonitoreoBcp)

        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub


    ''' <summary>
    ''' Consulta las áreas y oficinas en la tabla OficinaMonitoreoBpc
    ''' </summary>
    ''' <param name="idMonitoreoBcp">The identifier monitoreo BCP.</param>
    Private Sub ConsultarAreasOficinas(ByVal idMonitoreoBcp As Integer)
        Dim dsOficinaMonitoreoBcp As DsOficinaMonitoreoBcp
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' Loads the offices already chosen for this monitoring; the first row's seleccionTodo
        ' decides the header checkbox.
        dsOficinaMonitoreoBcp = servicio.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
        If dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.Count <> 0 Then
            lblSeleccionTodo.Text = dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp(0).seleccionTodo
            ' Must be set before DataBind, because the RowDataBound handler reads the field while
            ' building the header row.
            seleccionTodo = lblSeleccionTodo.Text
            gvAreasYOficinasMonitoreo.DataSource = dsOficinaMonitoreoBcp
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            btnGenerarGuia.Visible = True
            lblSeleccionGenerarReporte.Visible = True

            ' For any profile other than 6, binding also calls
            ' ActualizarEstadoSeleccionOficinasParaMonitoreo with the idEmpresa field as it stands
            ' at this point in the request.
            Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
            If sesion.IdPerfil <> 6 Then
                servicio.ActualizarEstadoSeleccionOficinasParaMonitoreo(idEmpresa)
            End If
        Else
            ' With no offices, the grid and the generate button are hidden so no guide can be
            ' requested.
            gvAreasYOficinasMonitoreo.Visible = False
            btnGenerarGuia.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sets checkbox state from bound data: a data row is checked when its hidden label holds
    ''' Boolean.TrueString, and the header checkbox is checked when seleccionTodo is True.
    ''' </summary>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) _
        Handles gvAreasYOficinasMonitoreo.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkSeleccion As CheckBox = CType(e.Row.FindControl("chkSeleccion"), CheckBox)
            Dim lblSeleccionImprimir As Label = CType(e.Row.FindControl("lblSeleccionImprimir"), Label)
            ' The comparison is against the exact text "True", so any other text leaves the box
            ' unchecked.
            If lblSeleccionImprimir.Text = Boolean.TrueString Then
                chkSeleccion.Checked = True
            End If

        ElseIf e.Row.RowType = DataControlRowType.Header Then

            Dim chkTodo As CheckBox = CType(e.Row.FindControl("chkTodo"), CheckBox)
            If seleccionTodo = True Then
                chkTodo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also handles RowDataBound, so every row passes through both handlers; for offices not
    ''' created by a user it blanks the cells at positions 2 and 3.
    ''' </summary>
    Protected Sub gvAreasYOficinasMonit_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) _
        Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                ' The cell indexes depend on the column order in the grid markup and must change
                ' if columns move.
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub
    ''' <summary>
    ''' Evento que se dispara cada vez que cambia de página. Guarda las selecciones anteriores.
    ''' </summary>
    ''' <param name="sender">The grid view.</param>
    ''' <param name="e">The <see cref="GridViewPageEventArgs" /> instance containing the event data.</param>
    Protected Sub gvAreasYOficinasMonitoreo_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) _
        Handles gvAreasYOficinasMonitoreo.PageIndexChanging

        ' Saves the checkboxes of the page being left first, because once the page changes its
        ' rows are no longer in Rows.
        GuardarSeleccionImprimir()

        Dim dsOficinaMonitoreoBcp As DsOficinaMonitoreoBcp
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        dsOficinaMonitoreoBcp = servicio.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
        ' PageIndex is set before DataBind so the grid renders the requested page from the fresh
        ' data.
        gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        gvAreasYOficinasMonitoreo.DataSource = dsOficinaMonitoreoBcp
        gvAreasYOficinasMonitoreo.DataBind()

    End Sub

    ''' <summary>
    ''' Guarda la selección de impresión de las oficinas
    ''' </summary>
    Private Sub GuardarSeleccionImprimir()
        Dim dsOficinaMonitoreo As New DsOficinaMonitoreoBcp
        Dim chkSeleccion As CheckBox
        Dim i As Integer = 0


        ' Builds one dataset row per data row on the current page, pairing each office id from its
        ' hidden label with its checkbox state.
        For Each row As GridViewRow In gvAreasYOficinasMonitoreo.Rows
            If row.RowType = DataControlRowType.DataRow Then
                ' FindControl returns a Control, which is assigned to the CheckBox variable by
                ' implicit conversion.
                chkSeleccion = row.FindControl("chkSeleccion")
                Dim lbloficina As Label
                lbloficina = CType(row.FindControl("lblIdOficina"), Label)
                dsOficinaMonitoreo.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreo.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow())
                dsOficinaMonitoreo.TblOficinaMonitoreoBcp(i).idOficina = CType(lbloficina.Text, Integer)
                dsOficinaMonitoreo.TblOficinaMonitoreoBcp(i).seleccionImprimir = chkSeleccion.Checked
                i = i + 1
            End If
        Next
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Try
            servicio.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(dsOficinaMonitoreo)
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Only the company id is passed to the report page.
        Response.Redirect("../Reportes/BCP/ReporteAreasYOficinasSelEnElMonitoreoBcpActual.aspx" &
                          "?IdEmpresa=" & Me.idEmpresa)
    End Sub

    ''' <summary>
    ''' Genera las guías de cumplimiento
    ''' </summary>
    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles btnGenerarGuia.Click

        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' Stores the visible page's checkboxes before generating, so unsaved changes on that page
        ' are included in the guides.
        GuardarSeleccionImprimir()
        ' Generates the guides for the restored company and monitoring ids, then redirects to the
        ' report page with both ids.
        servicio.GenerarGuiasCumplimientoRequerimientosSinResponder(idEmpresa, idMonitoreoBcp)
        Response.Redirect("../Reportes/BCP/ReporteGuiaDeCumplimientoDeReqPorArea.aspx" &
                          "?IdEmpresa=" & Me.idEmpresa &
                          "&IdmonitoreoBcp=" & Me.idMonitoreoBcp)
    End Sub
End Class
