Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Page that lists the areas and offices of an audit plan, keeps their print marks, and generates
''' the completed control-compliance guide. Ids live in hidden labels because the fields below are
''' reset on every request.
''' </summary>
Public Class ImprimirGuiaCumplControlesDiligenciada
    Inherits BasePage

#Region "Controles"

    Protected WithEvents lblIdEmpresa As Label
    Protected WithEvents lblIdEstudio As Label
    Protected WithEvents lblIdPlanAuditoria As Label
    Protected WithEvents lblSeleccionTodo As Label
    Protected WithEvents lblRuta As Label
    Protected WithEvents lblNomEmpresa As Label
    Protected WithEvents lblNombreEmpresa As Label
    Protected WithEvents lblEstudio As Label
    Protected WithEvents lblNombreEstudio As Label
    Protected WithEvents lblPaso As Label
    Protected WithEvents lblTitulo As Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio
    Protected WithEvents lblSeleccionGenerarReporte As Label
    Protected WithEvents gvAreasYOficinasMonitoreo As GridView
    Protected WithEvents btnGenerarGuia As Button
    Protected WithEvents btnVolver As Button

#End Region

#Region "Atributos"

    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idPlanAuditoria As Integer
    Dim seleccionTodo As Boolean

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Evento Load de la pagina para crear los componentes que contiene
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request so that an earlier error is not shown again after a postback.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            'Verifica si se esta llamando la pagina desde el menu principal
            If Not IsNothing(Request("IdEmpresa")) Then idEmpresa = Request("IdEmpresa")
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                ' This also fills the study and company names. It expects at least one row at
                ' index 0.
                idEstudio = Me.ConsultarDatosEstudioAuditado(idPlanAuditoria)
                ConsultarAreasOficinas(idPlanAuditoria)
                lblIdEstudio.Text = idEstudio
            End If
            ' Stores the raw query text, not the converted value, so an absent IdEmpresa leaves
            ' the label empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            ' Without IdPlanAuditoria the field stays 0 and the label holds "0".
            lblIdPlanAuditoria.Text = idPlanAuditoria
        End If

        ' Restores state on every request. This must run before any rebinding, because the header
        ' binding reads seleccionTodo.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdEstudio.Text <> "" Then idEstudio = lblIdEstudio.Text
        If lblIdPlanAuditoria.Text <> "" Then idPlanAuditoria = lblIdPlanAuditoria.Text
        ' The text is "True" or "False" from an earlier Boolean assignment, and it converts back
        ' here.
        If lblSeleccionTodo.Text <> "" Then seleccionTodo = lblSeleccionTodo.Text

    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Metodo para consultar los datos del estudio seleccionado para la auditoria 
    ''' </summary>
    ''' <param name="idPlanAuditoria"></param>
    Private Function ConsultarDatosEstudioAuditado(ByVal idPlanAuditoria) As Integer
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsEstudioAud As DsEstudioAuditoria

        dsEstudioAud = servicioAuditoria.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        CargarNombreEstudio(dsEstudioAud.TblEstudioAuditoria(0).idEstudio)
        Return dsEstudioAud.TblEstudioAuditoria(0).idEstudio
    End Function

    ''' <summary>
    ''' Metodo para consultar el nombre del estudio y de la empresa
    ''' </summary>
    ''' <param name="idEstudioSel">int</param>
    Private Sub CargarNombreEstudio(ByVal idEstudioSel As Integer)
        'Logica de negocios para Estudios 
        Dim logicaEstudios As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Variable que contiene los datos del estudio
        Dim dsEstudios As DsEstudio = logicaEstudios.CargarEstudio(idEstudioSel)

        lblNombreEstudio.Text = dsEstudios.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudios.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Metodo para consultar las areas y oficinas del plan de auditoria
    ''' </summary>
    ''' <param name="idPlanAuditoria"></param>
    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsConsultar As DsEstudioOficina

        dsConsultar = servicioAuditoria.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)

        ' With no rows, the grid and the generate button are hidden, so no guide can be requested.
        If dsConsultar.TblEstudioOficina.Count <> 0 Then
            ' The first row's flag stands for the whole plan and drives the header checkbox.
            lblSeleccionTodo.Text = dsConsultar.TblEstudioOficina(0).seleccionTodo
            seleccionTodo = lblSeleccionTodo.Text
            gvAreasYOficinasMonitoreo.DataSource = dsConsultar
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            btnGenerarGuia.Visible = True
        Else
            gvAreasYOficinasMonitoreo.Visible = False
            btnGenerarGuia.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Metodo para quitar la informacion de las fechas en la fila del registro
    ''' que no ha sido creado por el usuario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub gvLAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound

        'Se verifica si la fila es de tipo datos
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' This handler and gvAreasYOficinasMonitoreo_RowDataBound both run for each row.
            Dim lblCreada As Label = e.Row.FindControl("lblCreadaPorUsuario")

            'Se verifica si la actividad ha sido creada por el usuario
            If lblCreada.Text = Boolean.FalseString Then
                ' Cells 2 and 3 are blanked when the hidden label reads "False".
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If

    End Sub

    ''' <summary>
    ''' Metodo para seleccionar o desseleccionar todas las oficinas a imprimir
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim auditoriasSGR As IAuditoriaSGR
        Dim dsEstudio As New DsEstudioOficina
        Dim chkSeleccion As CheckBox
        Dim cont As Integer = 0
        Dim lblIdEstudioOficinaAuditoria As Label
        Dim fila As GridViewRow

        chkSeleccion = CType(sender, CheckBox)
        If chkSeleccion.Checked Then
            ' Assigning a Boolean to Text stores "True" or "False".
            lblSeleccionTodo.Text = chkSeleccion.Checked
            seleccionTodo = lblSeleccionTodo.Text
            ' With paging on, Rows holds only the current page, so only those rows are updated.
            For Each fila In gvAreasYOficinasMonitoreo.Rows
                If (fila.RowType = DataControlRowType.DataRow) Then
                    lblIdEstudioOficinaAuditoria = fila.FindControl("lblIdEstudioOficinaAuditoria")
                    ' The new row sits at index cont, which the next lines rely on. cont is
                    ' increased only for data rows.
                    dsEstudio.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudio.TblEstudioOficina.NewTblEstudioOficinaRow)
                    dsEstudio.TblEstudioOficina(cont).idEstudioOficinaAuditoria = lblIdEstudioOficinaAuditoria.Text
                    dsEstudio.TblEstudioOficina(cont).seleccionImprimir = True
                    cont = cont + 1
                End If
            Next
        Else
            lblSeleccionTodo.Text = chkSeleccion.Checked
            seleccionTodo = lblSeleccionTodo.Text
            For Each fila In gvAreasYOficinasMonitoreo.Rows
                If (fila.RowType = DataControlRowType.DataRow) Then
                    lblIdEstudioOficinaAuditoria = fila.FindControl("lblIdEstudioOficina")
                    dsEstudio.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudio.TblEstudioOficina.NewTblEstudioOficinaRow)
                    dsEstudio.TblEstudioOficina(cont).idEstudioOficinaAuditoria = lblIdEstudioOficinaAuditoria.Text
                    dsEstudio.TblEstudioOficina(cont).seleccionImprimir = False
                    cont = cont + 1
                End If
            Next
        End If

        auditoriasSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            auditoriasSGR.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(dsEstudio)
            ' Rebinding reloads the stored marks, so each checkbox reflects what was saved.
            ConsultarAreasOficinas(idPlanAuditoria)
        Catch ex As ExceptionLogicaNegocio
        End Try

    End Sub

    ''' <summary>
    ''' Metodo para generar el pdf de la guia de Cumplimiento de Contros
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerarGuia.Click
        Dim auditoriasSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' Saves the current page's marks first, so the report uses them.
        GuardarSeleccionImprimir()
        ' The report is built from the study id, not from the plan id.
        auditoriasSGR.GenerarReporteGuiasCumplControlesDiligenciada(idEstudio)
        ' Response.Redirect ends the response here, so nothing after it runs.
        Response.Redirect("../Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text & "&Opcion=" & 1)
    End Sub

    ''' <summary>
    ''' Metodo para guardar la seleccion para imprimir estudios y areas para 
    ''' auditoria de cumplimiento de controles
    ''' </summary>
    Private Sub GuardarSeleccionImprimir()
        Dim auditoriasSGR As IAuditoriaSGR
        Dim dsEstudio As New DsEstudioOficina
        Dim chkSeleccion As CheckBox
        Dim cont As Integer = 0
        Dim lblIdEstudioOficinaAuditoria As Label
        Dim fila As GridViewRow
        ' Only the visible page is read. Marks on other pages keep their stored values.
        For Each fila In gvAreasYOficinasMonitoreo.Rows
            If (fila.RowType = DataControlRowType.DataRow) Then
                chkSeleccion = fila.FindControl("chkSeleccion")
                lblIdEstudioOficinaAuditoria = fila.FindControl("lblIdEstudioOficinaAuditoria")
                dsEstudio.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudio.TblEstudioOficina.NewTblEstudioOficinaRow)
                dsEstudio.TblEstudioOficina(cont).idEstudioOficinaAuditoria = lblIdEstudioOficinaAuditoria.Text
                dsEstudio.TblEstudioOficina(cont).seleccionImprimir = chkSeleccion.Checked
                cont = cont + 1
            End If
        Next

        auditoriasSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' If ExceptionLogicaNegocio is raised, nothing is shown and the caller goes on as if the
        ' marks were saved.
        Try
            auditoriasSGR.ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(dsEstudio)
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    ''' <summary>
    ''' Metodo para llenar el grid cuando se cambia de pagina
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">GridViewPageEventArgs</param>
    Protected Sub gvControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinasMonitoreo.PageIndexChanging
        Dim auditoriasSGR As IAuditoriaSGR
        Dim dsEstudio As DsEstudioOficina

        ' The current page's checkboxes must be saved before the page changes, or they are lost.
        GuardarSeleccionImprimir()
        auditoriasSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' Fresh data brings back the saved marks for the new page.
        dsEstudio = auditoriasSGR.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)

        ' PageIndex must be set before DataBind so the right slice is bound.
        gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        gvAreasYOficinasMonitoreo.DataSource = dsEstudio
        gvAreasYOficinasMonitoreo.DataBind()
    End Sub

    ''' <summary>
    ''' Metodo para setear el chuleo de los checks de las oficinas seleccionadas para chulear
    ''' </summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">GridViewRowEventArgs</param>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim checkVistaRequerido As CheckBox
            Dim lblSeleccionImprimir As Label
            checkVistaRequerido = e.Row.FindControl("chkSeleccion")
            lblSeleccionImprimir = e.Row.FindControl("lblSeleccionImprimir")
            ' Rows are only ever checked here. Unchecked is left as the control's default.
            If lblSeleccionImprimir.Text = Boolean.TrueString Then
                checkVistaRequerido.Checked = True
            End If
        ElseIf (e.Row.RowType = DataControlRowType.Header) Then
            Dim chkTodo As CheckBox
            chkTodo = e.Row.FindControl("chkTodo")
            ' seleccionTodo must already be restored from its label when the header binds.
            If seleccionTodo Then
                chkTodo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Metodo para redirigir al menu principal
    ''' </summary>
    ''' <param name="sender">object</param>
    ''' <param name="e">EventArgs</param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Passes both ids back so the menu can reopen the same plan.
        Response.Redirect("MenuPrincipalVerificacionSGR.aspx" & "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

#End Region

End Class
