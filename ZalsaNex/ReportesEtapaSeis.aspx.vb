Imports System.Web
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReportesEtapaSeis
    Inherits BasePage

    ''' <summary>
    ''' Shows the organizational areas of a study that pass stage three onward, lets the user tick
    ''' which ones to print, and sends the user to one of three stage-six reports. Page_Load keeps
    ''' the company id, the study id and the select-all flag in labels so they survive postbacks. On
    ''' every request it copies them back into these fields before any event handler runs. Each tick
    ''' is saved through the stage-six service, and the grid is then rebound from the stage-three
    ''' query so the checkboxes show the stored values. Ticks on the visible page are saved before
    ''' paging or reporting, because rebinding would overwrite them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    ''' <summary>
    ''' Select-all state that drives the header checkbox in gvAreas_RowDataBound; it is restored
    ''' from lblSeleccionTodo, which holds "True" or "False".
    ''' </summary>
    Dim seleccionTodo As Boolean


    ''' <summary>
    ''' Método donde se ejecuta toda la lógica del Web Form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Query-string values are read only on the first request; on postbacks they come from the
        ' labels below.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")

                ObtenerNombresDeEstudioYEmpresa(idEstudio)

                'Carga grilla areas
                CargarAreasOrganizacionales(idEstudio)

            End If

            ' The raw request text is stored, so a missing parameter leaves an empty label and the
            ' checks below skip it.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

        End If

        If lblIdEmpresa.Text <> "" Then
            ' The text is converted implicitly to Integer, so a non-numeric value would throw
            ' here.
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If


        ' An empty label leaves the flag False; "True" or "False" converts directly.
        If lblSeleccionTodo.Text <> "" Then
            seleccionTodo = lblSeleccionTodo.Text
        End If

        Me.habilitarControles()


    End Sub

    ''' <summary>
    ''' Adds the report dropdown to the inherited ControlesExcluidosReadOnly collection when the
    ''' session profile id is 6, and returns that collection, which Page_Load ignores. It expects
    ''' the session to hold a Sesion under WebCambios.DATOS_SESION; otherwise reading IdPerfil
    ''' fails.
    ''' </summary>
    Public Function habilitarControles()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        If (datosSesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(drpReportes)
        End If

        Return ControlesExcluidosReadOnly
    End Function
    ''' <summary>
    ''' Carga las areas organizacionales asociadas al idEstudio, siempre y cuando a partir de la etapa 3
    ''' En Adelante
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Private Sub CargarAreasOrganizacionales(ByVal idEstudio As Integer)

        'Consultar areasOrganizacionales
        Dim iSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        ' This is the full set for the study, used on first load and after select-all; the grid's
        ' own paging shows one page of it.
        Dim dsEstudioArea As DsEstudioArea = iSistemaGestionRiesgos.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        'Enlaza datagrid
        gvAreas.DataSource = dsEstudioArea
        gvAreas.DataBind()

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the fields restored in Page_Load; an id that was never supplied stays
        ' 0.
        Response.Redirect("EtapaSeis.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub


    ''' <summary>
    ''' Treats the sender as the header select-all checkbox and writes its state to every area of
    ''' the study, not just the visible page. For example, with five areas and the box ticked, five
    ''' rows with seleccionado True are saved, and the rebind then shows every page ticked.
    ''' </summary>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dsEstudioArea As New DsEstudioArea
        Dim chkTodo As CheckBox = sender
        Dim idx As Integer = 0
        Dim iSistemaEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsTodasAreas As DsEstudioArea = iSistemaEtapaTres.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        If (chkTodo.Checked) Then

            ' This is set before the rebind below so gvAreas_RowDataBound ticks the header to
            ' match.
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text

            For i As Integer = 0 To dsTodasAreas.TblEstudioArea.Count - 1
                ' A fresh row is appended on each pass, so idx always equals i and addresses the
                ' row just added.
                dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow())

                dsEstudioArea.TblEstudioArea(idx).idEstudioArea = dsTodasAreas.TblEstudioArea(i).idEstudioArea
                dsEstudioArea.TblEstudioArea(idx).seleccionado = True
                idx += 1
            Next
        Else
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text
            For i As Integer = 0 To dsTodasAreas.TblEstudioArea.Count - 1
                dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow())

                dsEstudioArea.TblEstudioArea(idx).idEstudioArea = dsTodasAreas.TblEstudioArea(i).idEstudioArea
                dsEstudioArea.TblEstudioArea(idx).seleccionado = False
                idx += 1
            Next
        End If


        Dim iSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaSeis = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)

        ' An ExceptionLogicaNegocio is swallowed, which also skips the rebind and leaves the grid
        ' as it was.
        Try
            'Actualizar para todos los areas
            iSistemaGestionRiesgos.ActualizarSeleccionImprimirDeEstudioArea(dsEstudioArea)
            CargarAreasOrganizacionales(idEstudio)
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    Private Sub GuardarSeleccionImprimir()
        Dim chk As CheckBox
        Dim dsEstudioArea As New DsEstudioArea
        Dim idx As Integer = 0

        ' gvAreas.Rows holds only the current page, so only those areas are saved; areas on other
        ' pages keep their stored values.
        For Each row As GridViewRow In gvAreas.Rows
            If row.RowType = DataControlRowType.DataRow Then
                chk = row.FindControl("chkSeleccion")
                Dim lblIdEstudioArea As Label = row.FindControl("lblIdEstudioArea")

                'Modificar Linea
                dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow())

                ' The hidden label carries the area id, and its text is converted implicitly to
                ' the integer column.
                dsEstudioArea.TblEstudioArea(idx).idEstudioArea = lblIdEstudioArea.Text
                dsEstudioArea.TblEstudioArea(idx).seleccionado = chk.Checked
                idx += 1
            End If
        Next

        'Se actualiza la seleccion a imprimir para cada cambios de pagina
        'Esto se hace antes de que el Binding modifique el checkBox con el
        'valor almacenado en la tablas bd
        Dim iSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaSeis = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)

        ' Errors from the business layer are swallowed, so callers go on as if the save succeeded.
        Try
            iSistemaGestionRiesgos.ActualizarSeleccionImprimirDeEstudioArea(dsEstudioArea)

        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' Guarda La seleccion a Imprimir del grid
    ''' de areas en cada cambio de pagina que se efectue
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvAreas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreas.PageIndexChanging

        GuardarSeleccionImprimir()

        'Consultar areasOrganizacionales
        Dim iSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioArea As DsEstudioArea = iSistemaGestionRiesgos.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        'Enlaza datagrid
        gvAreas.PageIndex = e.NewPageIndex
        ' The new page index is set just before, and the grid then rebinds from data reloaded
        ' after the save, so the checkboxes reflect what was stored.
        gvAreas.DataSource = dsEstudioArea
        gvAreas.DataBind()

    End Sub

    Protected Sub gvAreas_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvAreas.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = e.Row.FindControl("chkSeleccion")
            Dim lblSeleccionImprimir As Label = e.Row.FindControl("lblSeleccionImprimir")

            ' Only the exact text "True" ticks the box; any other value leaves the checkbox as the
            ' template renders it.
            If (lblSeleccionImprimir.Text = Boolean.TrueString) Then
                chk.Checked = True
            End If

        ElseIf e.Row.RowType = DataControlRowType.Header Then
            'Aqui se da el comportamiento esperado
            Dim chkSeleccionTodo As CheckBox = e.Row.FindControl("chkTodo")
            ' seleccionTodo was set in Page_Load or by the select-all handler before this binding
            ' runs; on first load it is False.
            If seleccionTodo Then
                chkSeleccionTodo.Checked = True
            End If

        End If

    End Sub

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim iSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = iSistemaGestionRiesgos.CargarEstudio(idEstudio)
        ' This assumes the study exists, since an empty TblEstudio would make the row-0 access
        ' throw.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        ' The visible page is saved first so the report reads the latest ticks.
        GuardarSeleccionImprimir()

        'Determinar Reporte Seleccionado y Redirigir a esta
        Dim reporteSeleccionado As String = Me.drpReportes.SelectedValue

        ' Values 1, 2 and 3 map to the automatic-controls, manual-controls and
        ' responsibility-assignment reports; any other value leaves the user on this page.
        If reporteSeleccionado = CStr(1) Then
            Response.Redirect("../Reportes/Etapa6/ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf reporteSeleccionado = CStr(2) Then
            Response.Redirect("../Reportes/Etapa6/ReporteControlesManualesEjecutadosPorAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf reporteSeleccionado = CStr(3) Then
            Response.Redirect("../Reportes/Etapa6/ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

End Class
