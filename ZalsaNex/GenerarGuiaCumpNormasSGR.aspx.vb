' The page assembles a compliance-with-standards audit guide for one audit plan. It loads the
' company name and its organizational areas, then lets the user pick an area and an office and add
' that pair to the plan. The plan's areas and offices are listed in a paged grid with print
' checkboxes. Page fields are lost between requests, so the ids and the select-all flag are kept
' in labels and copied back into the fields on every Page_Load, and the event handlers that run
' after load read them from there. Print selections are saved through the audit service before
' each page change and before the guide is generated, and generation then redirects to the report
' page with the same ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Imports Com.Alvozo.LogicaNegocio.Configuracion


Public Class GenerarGuiaCumpNormasSGR
    Inherits BasePage

    'Declarar Variables
    Private idEmpresa As Integer
    ''' <summary>
    ''' Like idEmpresa, these fields start empty on each request and are filled from lblIdArea,
    ''' lblSeleccionTodo and lblIdPlanAuditoria at the end of Page_Load.
    ''' </summary>
    Private idArea As Integer
    Private seleccionTodo As Boolean
    Private idPlanAuditoria As Integer

    ''' <summary>
    ''' Load runs before control event handlers in the ASP.NET lifecycle, so the field restoring at
    ''' the end of this method is what gives btnAgregar_Click, btnGenerarGuia_Click and
    ''' btnVolver_Click their ids.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        ' The query string is read only on the first request; on postbacks the same values come
        ' back from the labels written here.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then

                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                CargarAreasorganizacionales(idEmpresa)
                ' Writing the id into a label lets it survive postbacks through view state.
                lblIdEmpresa.Text = idEmpresa

            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                ConsultarAreasOficinas(idPlanAuditoria)
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If

        End If

        ' Each label holds text, and VB converts it implicitly; for example "7" becomes 7, and
        ' "True" becomes True for seleccionTodo.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If
        If lblSeleccionTodo.Text <> "" Then
            seleccionTodo = lblSeleccionTodo.Text
        End If

    End Sub

    'Carga el nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim conf As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = conf.CargarEmpresa(IdEmpresa)
        ' Reads the first row without a count check, so the company id must match an existing
        ' company or indexing fails.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    'Carga las areas organizacionales para la empresa
    Private Sub CargarAreasorganizacionales(ByVal idEmpresa As Integer)
        Dim conf As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsAreaOrganizacional
        ds = conf.ConsultarAreas(idEmpresa)

        drpAreas.DataSource = ds
        drpAreas.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreas.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreas.DataBind()

        ' An empty entry is added after binding; while it is selected,
        ' drpAreas_SelectedIndexChanged and btnAgregar_Click return without acting.
        WebCambios.adicionaVacioADropDown(drpAreas)
    End Sub

    'Buscar las areas y oficinas para la guia
    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)
        Dim infoIS As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAreasOficinas As DsOficinaAuditoria

        ' The constant 1 also appears as tipoAuditoria in btnAgregar_Click and in the generation
        ' call and report query string, so these must stay in step.
        dsAreasOficinas = infoIS.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)

        If dsAreasOficinas.TblOficinaAuditoria.Count <> 0 Then
            ' The select-all flag comes from the first row only and is set before DataBind,
            ' because the header row's RowDataBound reads seleccionTodo to check chkTodo.
            lblSeleccionTodo.Text = dsAreasOficinas.TblOficinaAuditoria(0).seleccionTodo
            seleccionTodo = lblSeleccionTodo.Text
            gvAreasYOficinas.DataSource = dsAreasOficinas
            gvAreasYOficinas.DataBind()
            gvAreasYOficinas.Visible = True
            btnGenerarGuia.Visible = True
            lblSeleccionGenerarReporte.Visible = True
        Else
            ' On an empty result the grid and button are hidden, while lblSeleccionGenerarReporte
            ' keeps whatever visibility it already had.
            gvAreasYOficinas.Visible = False
            btnGenerarGuia.Visible = False
        End If
    End Sub

    'Al cambiar la seleccion del Drop Down Lists de areas
    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreas.SelectedIndexChanged
        If drpAreas.SelectedValue = "" Then
            Return
        End If
        ' This local shadows the field; the value persists through lblIdArea.
        Dim idArea As Integer = drpAreas.SelectedValue
        lblIdArea.Text = idArea
        CargarOficinas(idArea)

    End Sub

    'Carga las oficinas para ser escogidas
    Private Sub CargarOficinas(ByVal idArea As Integer)
        drpOficinas.Visible = True
        lblOficinas.Visible = True
        lblNoOficina.Visible = False
        lblAunNoOficinas.Visible = False

        Dim conf As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsOficina
        ds = conf.ConsultarOficinasRealesYFicticias(idArea)

        drpOficinas.DataSource = ds
        drpOficinas.DataTextField = ds.TblOficina.nombreOficinaColumn.ColumnName
        drpOficinas.DataValueField = ds.TblOficina.idOficinaColumn.ColumnName
        drpOficinas.DataBind()
        ' Only the first office is checked: if it was not created by the user, the list is hidden
        ' and that office is preselected, so btnAgregar_Click still finds a SelectedValue. For
        ' example, an area whose only office has creadaPorUsuario False shows lblNoOficina and
        ' adds that office silently.
        If ds.TblOficina.Count > 0 Then
            If (ds.TblOficina(0).creadaPorUsuario = False) Then
                drpOficinas.Visible = False
                lblOficinas.Visible = False
                lblNoOficina.Visible = True
                lblAunNoOficinas.Visible = False
                drpOficinas.SelectedValue = ds.TblOficina(0).idOficina
            End If
        Else
            ' With no offices the list is bound empty, so its SelectedValue is empty and
            ' btnAgregar_Click returns early.
            lblAunNoOficinas.Visible = True
            drpOficinas.Visible = False
            lblOficinas.Visible = False
            lblNoOficina.Visible = False

        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        If drpAreas.SelectedValue = "" Then
            Return
        End If

        Dim datosOficinasAuditoria As New DsOficinaAuditoria
        Dim serviceAuditoriaSGR As IAuditoriaSGR

        Dim idArea As Integer = drpAreas.SelectedValue
        If drpOficinas.SelectedValue = "" Then
            Return
        End If
        Dim idOficina As Integer = drpOficinas.SelectedValue

        ' A single new row is built with idOficinaAuditoria 0; idPlanAuditoria and idEmpresa come
        ' from the fields restored in Page_Load.
        datosOficinasAuditoria.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(datosOficinasAuditoria.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
        datosOficinasAuditoria.TblOficinaAuditoria(0).idOficinaAuditoria = 0
        datosOficinasAuditoria.TblOficinaAuditoria(0).idOficina = idOficina
        datosOficinasAuditoria.TblOficinaAuditoria(0).idPlanAuditoria = idPlanAuditoria
        datosOficinasAuditoria.TblOficinaAuditoria(0).tipoAuditoria = 1
        datosOficinasAuditoria.TblOficinaAuditoria(0).idArea = idArea
        datosOficinasAuditoria.TblOficinaAuditoria(0).opcionAuditoria = 1
        datosOficinasAuditoria.TblOficinaAuditoria(0).idEmpresa = idEmpresa

        serviceAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            serviceAuditoriaSGR.GuardarAreasOficinasParaAuditoriaCumplNormas(datosOficinasAuditoria)
            ' Reloading after the save makes the new row appear in the grid.
            ConsultarAreasOficinas(idPlanAuditoria)
        Catch ex As ExceptionLogicaNegocio
            ' Business errors are shown in ucErroresLN, which Page_Load hides again on the next
            ' request.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    'Ocultar area si el la oficina no fue creada por el usuario
    Protected Sub gvAreasYOficinasUno_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        ' This and gvAreasYOficinas_RowDataBound both handle the same event, so each data row
        ' passes through both.
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            ' Compares against "False"; for such offices the third and fourth cells are blanked.
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If

        End If
    End Sub

    ''' <summary>
    ''' The sender's checked state is applied to every data row in gvAreasYOficinas.Rows, which
    ''' holds only the page currently shown, and is then saved and the grid reloaded.
    ''' </summary>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dataSet As New DsOficinaAuditoria

        Dim check As CheckBox = DirectCast(sender, CheckBox)
        Dim contador As Integer = 0

        If check.Checked Then
            lblSeleccionTodo.Text = check.Checked
            seleccionTodo = lblSeleccionTodo.Text

            For Each viewRow As GridViewRow In gvAreasYOficinas.Rows
                If viewRow.RowType = DataControlRowType.DataRow Then
                    Dim lblIdOficinaAuditoria As Label = CType(viewRow.FindControl("lblIdOficinaAuditoria"), Label)
                    dataSet.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(dataSet.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                    ' contador equals the number of rows added so far, so it indexes the row just
                    ' appended; three data rows give indexes 0, 1 and 2.
                    dataSet.TblOficinaAuditoria(contador).idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
                    dataSet.TblOficinaAuditoria(contador).seleccionImprimir = True
                    contador = contador + 1
                End If
            Next

        Else
            lblSeleccionTodo.Text = check.Checked
            seleccionTodo = lblSeleccionTodo.Text

            For Each viewRow As GridViewRow In gvAreasYOficinas.Rows
                If viewRow.RowType = DataControlRowType.DataRow Then
                    Dim lblIdOficinaAuditoria As Label = CType(viewRow.FindControl("lblIdOficinaAuditoria"), Label)
                    dataSet.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(dataSet.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                    dataSet.TblOficinaAuditoria(contador).idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
                    dataSet.TblOficinaAuditoria(contador).seleccionImprimir = False
                    contador = contador + 1
                End If
            Next
        End If

        ' The label and field are updated before the save, but the reload in
        ' ConsultarAreasOficinas sets lblSeleccionTodo again from the first returned row.
        Dim service As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            service.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(dataSet)
            ConsultarAreasOficinas(idPlanAuditoria)
        Catch ex As ExceptionLogicaNegocio
        End Try


    End Sub

    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerarGuia.Click

        Dim serviceAuditoriaSGR As IAuditoriaSGR
        serviceAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' Checkbox states from the page currently shown are saved first, so the generated guide
        ' reflects the latest ticks before the redirect.
        GuardarSeleccionImprimir()
        serviceAuditoriaSGR.GenerarGuiasCumplimientoNormasSGRSinResponder(idPlanAuditoria, 1)
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteGuiaCumplimientoNormasSinDiligenciar.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&TipoAuditoria=" & 1 & "&OpcionAuditoria=" & 1)
    End Sub

    Private Sub GuardarSeleccionImprimir()

        Dim dataSet As New DsOficinaAuditoria

        Dim contador As Integer = 0

        ' Only rows on the current grid page exist here, so selections on other pages are left as
        ' last saved.
        For Each viewRow As GridViewRow In gvAreasYOficinas.Rows
            If viewRow.RowType = DataControlRowType.DataRow Then
                Dim chkSeleccion As CheckBox = CType(viewRow.FindControl("chkSeleccion"), CheckBox)
                Dim lblIdOficinaAuditoria As Label = CType(viewRow.FindControl("lblIdOficinaAuditoria"), Label)
                dataSet.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(dataSet.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                dataSet.TblOficinaAuditoria(contador).idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
                dataSet.TblOficinaAuditoria(contador).seleccionImprimir = chkSeleccion.Checked
                contador = contador + 1
            End If
        Next
        Dim service As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            service.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(dataSet)
        Catch ex As ExceptionLogicaNegocio
        End Try

    End Sub

    Protected Sub gvAreasYOficinas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinas.PageIndexChanging

        ' Saving must come before rebinding, since the new binding replaces the rows and their
        ' checkbox states for the page being left.
        GuardarSeleccionImprimir()

        Dim infoIS As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAreasOficinas As DsOficinaAuditoria

        dsAreasOficinas = infoIS.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)

        ' PageIndex is set before DataBind so the bind renders the requested page.
        gvAreasYOficinas.PageIndex = e.NewPageIndex
        gvAreasYOficinas.DataSource = dsAreasOficinas
        gvAreasYOficinas.DataBind()
    End Sub

    Protected Sub gvAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkSeleccion As CheckBox = CType(e.Row.FindControl("chkSeleccion"), CheckBox)
            Dim lblSeleccionImprimir As Label = CType(e.Row.FindControl("lblSeleccionImprimir"), Label)

            ' The stored print selection arrives as "True" or "False" text in a label and is
            ' copied to the checkbox; unchecked is the default.
            If lblSeleccionImprimir.Text = Boolean.TrueString Then
                chkSeleccion.Checked = True
            End If
        ElseIf e.Row.RowType = DataControlRowType.Header Then
            ' For the header row, chkTodo reflects seleccionTodo, which must be set before
            ' binding.
            Dim chkSeleccion As CheckBox = CType(e.Row.FindControl("chkTodo"), CheckBox)
            If seleccionTodo Then
                chkSeleccion.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the menu with the company and plan ids restored in Page_Load.
        Response.Redirect("MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & Me.idEmpresa.ToString & "&IdPlanAuditoria=" & Me.idPlanAuditoria.ToString)
    End Sub
End Class
