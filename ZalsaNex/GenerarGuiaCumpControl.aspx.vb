' Lets a user choose the study for an audit plan, link area and office pairs of that study to a
' compliance-control audit, mark which pairs to print, and then open the guide or the report
' pages. The query string is read only on the first load. Its ids are copied into labels, whose
' text is kept in view state, and every Page_Load copies them back into the instance fields,
' because those fields start empty on each request. The user must save a study with btnGuardar
' before the area and office controls appear, and
' ConsultarSeleccionEstudioParaVerificarCumplimientoControles switches them on or off. Once a pair
' exists, ConsultarAreasOficinas locks the study list. Each business service is fetched from
' LocalizadorServicios inside the method that uses it.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio


Public Class GenerarGuiaCumpControl
    Inherits BasePage

    ''' <summary>
    ''' Page fields are reset on every request, so the code below reads them only after Page_Load
    ''' has copied them back from lblIdEmpresa, lblIdEstudio, lblIdPlanAuditoria, lblIdArea and
    ''' lblSeleccionTodo.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idMonitoreo As Integer
    Dim idArea As Integer
    ''' <summary>
    ''' Decides whether the header checkbox chkTodo is drawn checked when the grid binds. It mirrors
    ''' lblSeleccionTodo as the text "True" or "False".
    ''' </summary>
    Dim seleccionTodo As Boolean
    Dim idPlanAuditoria As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden again on every request, so only a failed save in
        ' btnAgregar_Click leaves it showing.
        ucErroresLN.Visible = False
        If Not Page.IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then

                ' The query value is converted to Integer implicitly, so a non-numeric IdEmpresa
                ' raises an InvalidCastException here.
                Me.idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Me.idEmpresa)

                'Carga la lista de estudios que la empresa tempralmente ha ido creando
                cargarEstudios(Me.idEmpresa)

                Me.lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            ' This runs after cargarEstudios. When the plan already has a saved study, the
            ' dropdown is bound again to that selection only, replacing the full company list.
            If Not IsNothing(Request("IdPlanAuditoria")) Then

                Me.idPlanAuditoria = Request("IdPlanAuditoria")
                ConsultarSeleccionEstudioParaVerificarCumplimientoControles(Me.idPlanAuditoria)
                Me.lblIdPlanAuditoria.Text = Me.idPlanAuditoria
            End If
        End If
        ' These copies run on every request, including the first. They are what makes ids taken
        ' from the query string survive later postbacks.
        If Me.lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = Me.lblIdEmpresa.Text
        End If

        If Me.lblIdEstudio.Text <> "" Then
            Me.idEstudio = Me.lblIdEstudio.Text
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            Me.idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If
        If Me.lblIdArea.Text <> "" Then
            Me.idArea = Me.lblIdArea.Text
        End If

        If Me.lblSeleccionTodo.Text <> "" Then
            ' Converts the label text "True" or "False" to Boolean. Any other non-empty text would
            ' make the conversion throw.
            Me.seleccionTodo = Me.lblSeleccionTodo.Text
        End If


    End Sub

    ''' <summary>
    ''' Reads only the first company row. An empty result makes the row index fail with an
    ''' exception.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim objConfigEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa = objConfigEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = DsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Binds every study of the company, with the study name as text and idEstudio as value. This
    ''' is the list a user chooses from before any study is saved for the plan.
    ''' </summary>
    Protected Sub cargarEstudios(ByVal idEmpresa As Integer)
        Dim sistemaGestionEtapaUno As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim dsEstudios As DsEstudio = sistemaGestionEtapaUno.ConsultarEstudios(idEmpresa)

        Me.drpEstudios.DataSource = dsEstudios
        Me.drpEstudios.DataTextField = dsEstudios.TblEstudio.nombreEstudioColumn.ColumnName
        Me.drpEstudios.DataValueField = dsEstudios.TblEstudio.idEstudioColumn.ColumnName
        Me.drpEstudios.DataBind()

    End Sub

    ''' <summary>
    ''' If the plan already has a saved study, the dropdown shows it and all area, office, grid and
    ''' button controls become visible. The method then loads the areas of that study and the pairs
    ''' already linked to the plan. If there is no saved study, the same controls are hidden, so
    ''' only the study choice and btnGuardar remain usable.
    ''' </summary>
    Protected Sub ConsultarSeleccionEstudioParaVerificarCumplimientoControles(ByVal idPlanAuditoria As Integer)

        Dim objAuditoriaSGR As AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim dsEstudiosParaVerifControl As DsEstudioAuditoria = objAuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)

        If dsEstudiosParaVerifControl.TblEstudioAuditoria.Count > 0 Then
            Me.drpEstudios.DataSource = dsEstudiosParaVerifControl
            Me.drpEstudios.DataTextField = dsEstudiosParaVerifControl.TblEstudioAuditoria.nombreEstudioColumn.ColumnName
            Me.drpEstudios.DataValueField = dsEstudiosParaVerifControl.TblEstudioAuditoria.idEstudioColumn.ColumnName
            Me.drpEstudios.DataBind()

            Me.lblAreas.Visible = True
            Me.lblSeleccionGenerarReporte.Visible = False
            Me.lblSeleccionOficinasMonitoreo.Visible = True
            Me.lblOficinas.Visible = True
            Me.lblAsteriescoDos.Visible = True
            Me.lblAsterisco.Visible = True
            Me.drpAreas.Visible = True
            Me.drpOficinas.Visible = True
            Me.btnAgregar.Visible = True
            Me.gvAreasYOficinasMonitoreo.Visible = True
            Me.btnReporte.Visible = True
            Me.btnGenerarGuia.Visible = True

            ' Areas are taken from the first returned study row only.
            CargarAreasorganizacionales(dsEstudiosParaVerifControl.TblEstudioAuditoria(0).idEstudio)
            ConsultarAreasOficinas(idPlanAuditoria)
        Else
            Me.lblAreas.Visible = False
            Me.lblSeleccionGenerarReporte.Visible = False
            Me.lblSeleccionOficinasMonitoreo.Visible = False
            Me.lblOficinas.Visible = False
            Me.lblAsteriescoDos.Visible = False
            Me.lblAsterisco.Visible = False
            Me.drpAreas.Visible = False
            Me.drpOficinas.Visible = False
            Me.btnAgregar.Visible = False
            Me.gvAreasYOficinasMonitoreo.Visible = False
            Me.btnReporte.Visible = False
            Me.btnGenerarGuia.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' An empty selection does nothing. Otherwise the choice is stored for the plan and read back,
    ''' which switches the page into the area and office stage.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        Dim objAuditoriaSGR As AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        If Me.drpEstudios.SelectedValue <> "" Then

            Me.idEstudio = CInt(Me.drpEstudios.SelectedValue)
            objAuditoriaSGR.GuardarSeleccionEstudio(Me.idPlanAuditoria, Me.idEstudio)
            Me.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(Me.idPlanAuditoria)

        End If

    End Sub

    ''' <summary>
    ''' Each area item shows identificadorNombre and carries idEstudioArea as its value, not idArea.
    ''' drpAreas_SelectedIndexChanged converts it later.
    ''' </summary>
    Private Sub CargarAreasorganizacionales(ByVal idEstudio As Integer)

        Dim objSistemasGestion As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsEstudioArea As Com.Alvozo.LogicaNegocio.DsEstudioArea = objSistemasGestion.ConsultarAreasPorIdEstudio(idEstudio)

        Me.drpAreas.DataSource = dsEstudioArea
        Me.drpAreas.DataTextField = dsEstudioArea.TblEstudioArea.identificadorNombreColumn.ColumnName
        Me.drpAreas.DataValueField = dsEstudioArea.TblEstudioArea.idEstudioAreaColumn.ColumnName
        Me.drpAreas.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpAreas)
    End Sub

    ''' <summary>
    ''' When pairs exist, the grid is bound, btnGenerarGuia is shown and the study can no longer be
    ''' changed. When none exist, the grid and btnGenerarGuia are hidden.
    ''' </summary>
    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)

        Dim objAuditoriaSGR As AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsOficinasParaAuditoria As DsEstudioOficina = objAuditoriaSGR.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)

        If dsOficinasParaAuditoria.TblEstudioOficina.Count <> 0 Then

            ' The first row's seleccionTodo is saved before DataBind, so the header branch of
            ' gvAreasYOficinasMonitoreo_RowDataBound already sees it. For example, a first row
            ' holding True gives the label "True", the field becomes True, and chkTodo is drawn
            ' checked.
            Me.lblSeleccionTodo.Text = dsOficinasParaAuditoria.TblEstudioOficina(0).seleccionTodo
            Me.seleccionTodo = Me.lblSeleccionTodo.Text
            Me.gvAreasYOficinasMonitoreo.DataSource = dsOficinasParaAuditoria
            Me.gvAreasYOficinasMonitoreo.DataBind()
            Me.gvAreasYOficinasMonitoreo.Visible = True
            Me.btnGenerarGuia.Visible = True

            'Vuelve inactivo el botón guardar y bloquea la lista de estudios
            Me.btnGuardar.Visible = False
            Me.drpEstudios.Enabled = False
            Me.lblSeleccionGenerarReporte.Visible = True
        Else
            Me.gvAreasYOficinasMonitoreo.Visible = False
            Me.btnGenerarGuia.Visible = False
        End If

    End Sub

    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreas.SelectedIndexChanged
        ' An empty value means no area is chosen, so no office lookup is made.
        If Me.drpAreas.SelectedValue = "" Then
            Exit Sub
        End If
        Dim idEstudioArea As Integer = CInt(Me.drpAreas.SelectedValue)
        ' The dropdown value is an idEstudioArea, so the service is asked for the matching idArea.
        ' The result is kept in lblIdArea, so btnAgregar_Click on a later postback gets it back
        ' through Page_Load.
        Me.idArea = CInt(ObtenerIdArea(idEstudioArea))

        Me.lblIdArea.Text = Me.idArea

        CargarOficinas(Me.idArea)
    End Sub


    ''' <summary>
    ''' Has no As clause, so it returns Object and the caller converts it with CInt. Only the first
    ''' row is read.
    ''' </summary>
    Private Function ObtenerIdArea(ByVal idEstudioArea As Integer)

        Dim sgr As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsa As DsEstudioArea = sgr.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
        Return dsa.TblEstudioArea(0).idArea
    End Function

    ''' <summary>
    ''' Three outcomes. If the first office has creadaPorUsuario False, the office dropdown is
    ''' hidden, lblNoOficina is shown and that office is preselected. If there are no offices,
    ''' lblAunNoOficinas is shown. Otherwise the dropdown is left for the user to choose from.
    ''' </summary>
    Private Sub CargarOficinas(ByVal idArea As Integer)

        Me.drpOficinas.Visible = True
        Me.lblOficinas.Visible = True
        Me.lblNoOficina.Visible = False
        Me.lblAunNoOficinas.Visible = False

        Dim objConfigEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsOficinas As DsOficina = objConfigEmpresa.ConsultarOficinasRealesYFicticias(idArea)
        Me.drpOficinas.DataSource = dsOficinas
        Me.drpOficinas.DataTextField = dsOficinas.TblOficina.nombreOficinaColumn.ColumnName
        Me.drpOficinas.DataValueField = dsOficinas.TblOficina.idOficinaColumn.ColumnName
        Me.drpOficinas.DataBind()

        If dsOficinas.TblOficina.Count > 0 Then
            ' Only row 0 is checked. A list whose first office is user-created is shown in full
            ' even if later rows are not.
            If dsOficinas.TblOficina(0).creadaPorUsuario = False Then
                Me.drpOficinas.Visible = False
                Me.lblOficinas.Visible = False
                Me.lblNoOficina.Visible = True
                Me.lblAunNoOficinas.Visible = False
                ' Preselecting the office lets btnAgregar_Click read its id from SelectedValue
                ' without the user picking it.
                Me.drpOficinas.SelectedValue = dsOficinas.TblOficina(0).idOficina
            End If
        Else
            Me.lblAunNoOficinas.Visible = True
            Me.drpOficinas.Visible = False
            Me.lblOficinas.Visible = False
            Me.lblNoOficina.Visible = False

        End If

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click

        ' Adding needs both an area and an office, so an empty value in either ends the click
        ' without saving.
        If Me.drpAreas.SelectedValue = "" Or Me.drpOficinas.SelectedValue = "" Then
            Exit Sub
        Else
            Dim objSistemaGestion As AuditoriaSGR.IAuditoriaSGR
            ' Builds a one-row dataset describing the new pair. idEstudioOficinaAuditoria is set
            ' to 0 for a row that does not exist yet.
            Dim dsEstudioOficina As DsEstudioOficina = New DsEstudioOficina
            Dim idEstudioArea As Integer = Me.drpAreas.SelectedValue
            Dim idOficina As Integer = Me.drpOficinas.SelectedValue

            'idEstudioOficinaAuditoria,idEstudio,idOficina,
            'idArea, idEstudioArea, idPlanAuditoria,seleccionImprimir

            dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
            dsEstudioOficina.TblEstudioOficina(0).idEstudioOficinaAuditoria = 0
            dsEstudioOficina.TblEstudioOficina(0).idEstudio = CInt(Me.drpEstudios.SelectedValue)
            dsEstudioOficina.TblEstudioOficina(0).idOficina = idOficina
            dsEstudioOficina.TblEstudioOficina(0).idEstudioArea = idEstudioArea

            dsEstudioOficina.TblEstudioOficina(0).idPlanAuditoria = Me.idPlanAuditoria
            ' idArea comes from the field that Page_Load restored from lblIdArea. It was set when
            ' the area was chosen.
            dsEstudioOficina.TblEstudioOficina(0).idArea = Me.idArea

            objSistemaGestion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
            Try
                objSistemaGestion.GuardarEstudioOficinaParaAuditoriaCumplControl(dsEstudioOficina)
                ' The grid is refreshed only after a successful save. A business exception skips
                ' the refresh and fills ucErroresLN instead.
                ConsultarAreasOficinas(Me.idPlanAuditoria)
            Catch ex As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' For rows whose lblCreadaPorUsuario reads "False", the third and fourth cells are blanked, in
    ''' the same case where CargarOficinas hides the office dropdown. The indexes depend on the
    ''' column order in the markup. Both RowDataBound handlers in this class run for every row.
    ''' </summary>
    Protected Sub gvLAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then

                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If


    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where the markup wires it to chkTodo. It writes the
    ''' same seleccionImprimir value for every data row the grid currently holds. For example, three
    ''' data rows on the shown page give dataset rows 0 to 2, all True or all False. The grid is
    ''' then read back from the service.
    ''' </summary>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim objSistemaGestion As AuditoriaSGR.IAuditoriaSGR
        Dim dsEstudioOficina As DsEstudioOficina = New DsEstudioOficina
        Dim chkTodo As CheckBox = CType(sender, CheckBox)
        Dim i As Integer = 0

        If chkTodo.Checked = True Then

            Me.lblSeleccionTodo.Text = chkTodo.Checked
            Me.seleccionTodo = Me.lblSeleccionTodo.Text

            For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then

                    Dim lblIdEstudioOficinaAuditoria As Label = DirectCast(fila.FindControl("lblIdEstudioOficinaAuditoria"), Label)

                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                    ' i counts only the rows added to the dataset, so skipped header or footer
                    ' rows leave no gaps.
                    dsEstudioOficina.TblEstudioOficina(i).idEstudioOficinaAuditoria = CInt(lblIdEstudioOficinaAuditoria.Text)
                    dsEstudioOficina.TblEstudioOficina(i).seleccionImprimir = True
                    i += 1
                End If
            Next

        Else

            Me.lblSeleccionTodo.Text = chkTodo.Checked
            Me.seleccionTodo = Me.lblSeleccionTodo.Text

            For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then

                    Dim lblIdEstudioOficinaAuditoria As Label = DirectCast(fila.FindControl("lblIdEstudioOficinaAuditoria"), Label)

                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                    dsEstudioOficina.TblEstudioOficina(i).idEstudioOficinaAuditoria = CInt(lblIdEstudioOficinaAuditoria.Text)
                    dsEstudioOficina.TblEstudioOficina(i).seleccionImprimir = False
                    i += 1
                End If
            Next

        End If

        objSistemaGestion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            objSistemaGestion.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(dsEstudioOficina)
            ConsultarAreasOficinas(Me.idPlanAuditoria)
        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    ''' <summary>
    ''' The checkbox states are saved first, so guide generation sees the current print choices. The
    ''' redirect then carries the company and the study from the dropdown.
    ''' </summary>
    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenerarGuia.Click

        Dim objSistemaGestion As AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        GuardarSeleccionImprimir()
        objSistemaGestion.GenerarGuiasCumplimientoControlSinResponder(Me.idEstudio)

        Me.idEstudio = Me.drpEstudios.SelectedValue
        ' Response.Redirect with only a URL ends the current response, so nothing after it runs.
        Response.Redirect("../Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoDeControlesPorArea.aspx?IdEmpresa=" & Me.idEmpresa & "&IdEstudio=" & Me.idEstudio & "&Opcion=" & 1)

    End Sub


    ''' <summary>
    ''' Copies each grid row's id and checkbox state into a dataset and sends them in one update. It
    ''' covers only the rows on the page the grid currently shows.
    ''' </summary>
    Private Sub GuardarSeleccionImprimir()

        Dim objSistemaGestion As AuditoriaSGR.IAuditoriaSGR
        Dim dsEstudioOficina As DsEstudioOficina = New DsEstudioOficina
        Dim checkSeleccion As CheckBox
        Dim lblIdEstudioOficinaAuditoria As Label
        Dim i As Integer = 0

        For Each fila As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                checkSeleccion = CType(fila.FindControl("chkSeleccion"), CheckBox)
                lblIdEstudioOficinaAuditoria = CType(fila.FindControl("lblIdEstudioOficinaAuditoria"), Label)

                dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                dsEstudioOficina.TblEstudioOficina(i).idEstudioOficinaAuditoria = CInt(lblIdEstudioOficinaAuditoria.Text)
                dsEstudioOficina.TblEstudioOficina(i).seleccionImprimir = checkSeleccion.Checked
                i += 1
            End If
        Next

        objSistemaGestion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            objSistemaGestion.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(dsEstudioOficina)
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' Saves the current page's checks before leaving it, because the grid holds only one page of
    ''' rows. The pairs are queried again, so the new page shows the saved flags. PageIndex is set
    ''' before DataBind so that the bind renders the requested page.
    ''' </summary>
    Protected Sub gvControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinasMonitoreo.PageIndexChanging
        Dim objSistemaOGR As AuditoriaSGR.IAuditoriaSGR

        'metodo para guardar la seleccion que el usaurio haya hecho hasta el momento
        GuardarSeleccionImprimir()

        objSistemaOGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsControles As Com.Alvozo.LogicaNegocio.DsEstudioOficina

        dsControles = objSistemaOGR.ConsultarAreasOficinasParaAuditoriaCumplControl(Me.idPlanAuditoria)
        Me.gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        Me.gvAreasYOficinasMonitoreo.DataSource = dsControles
        Me.gvAreasYOficinasMonitoreo.DataBind()
    End Sub

    ''' <summary>
    ''' Each data row's checkbox is restored from the bound lblSeleccionImprimir text, which is
    ''' checked only when it equals "True". The header checkbox follows the seleccionTodo field.
    ''' </summary>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim chkSeleccion As CheckBox = DirectCast(e.Row.FindControl("chkSeleccion"), CheckBox)
            Dim lblSeleccionImprimir As Label = DirectCast(e.Row.FindControl("lblSeleccionImprimir"), Label)

            If lblSeleccionImprimir.Text = Boolean.TrueString Then

                chkSeleccion.Checked = True

            End If

        ElseIf e.Row.RowType = DataControlRowType.Header Then
            Dim chkTodo As CheckBox = CType(e.Row.FindControl("chkTodo"), CheckBox)
            If Me.seleccionTodo Then
                chkTodo.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The study for the report comes from the dropdown, which by this stage holds the study
        ' saved for the plan.
        Me.idEstudio = Me.drpEstudios.SelectedValue
        Response.Redirect("../Reportes/Etapa7/ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual.aspx?IdEmpresa=" & Me.idEmpresa & "&IdEstudio=" & Me.idEstudio & "&Opcion=" & 1)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' Returns to the verification menu with the company and plan ids restored in Page_Load, so
        ' that page can reload the same plan.
        Response.Redirect("MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & Me.idEmpresa & "&IdPlanAuditoria=" & Me.idPlanAuditoria & "&Opcion=" & 1)

    End Sub
End Class
