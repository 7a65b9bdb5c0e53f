Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Partial Public Class DistribucionDeControlesEnObjetivos
    Inherits BasePage

    ''' <summary>
    ''' These fields are set again on every request: Page_Load fills idEmpresa and idEstudio from
    ''' the hidden labels, and MostrarObjetivosControl fills idEstudioEscenario from the selected
    ''' scenario.
    ''' </summary>
    Dim idEmpresa, idEstudio, idEstudioEscenario As Integer
    ''' <summary>
    ''' Starts as False on every request. obtenerNombreEmpresaAndEstudio sets it to True only when
    ''' the study is not finished, and LlenarDatosEscenarios then passes it to the scenario service.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Siempre inicializamos el error
        ucErroresLN.Visible = False

        ' The query string is read only on the first load. Postbacks rely on the values kept in
        ' lblIdEmpresa and lblIdEstudio.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query string value is converted implicitly to Integer, so a non-numeric
                ' value fails here.
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' The order matters: this call may set actualizarEstado to True, and
                ' LlenarDatosEscenarios must see that value when it queries the scenarios.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarDatosEscenarios(idEstudio, idEmpresa)
            End If
            ' The labels keep the ids across postbacks, because the fields lose their values
            ' between requests.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If

        ' This runs on every request, including the first. An empty label leaves the id at its
        ' default of 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        ' Runs on every request, so the read-only exclusions for profile 6 are registered before
        ' the page renders.
        habilitarControles()

    End Sub

    ''' <summary>
    ''' For session profile 6, adds the report selector, scenario selector, report button and both
    ''' grids to the ControlesExcluidosReadOnly collection inherited from BasePage. It then returns
    ''' that collection.
    ''' </summary>
    Public Function habilitarControles()
        Dim sesionSistema As Sesion

        sesionSistema = Session(WebCambios.DATOS_SESION)
        ' The session object comes from Session(WebCambios.DATOS_SESION) and is used without a
        ' null check, so the page requires an existing session.
        If sesionSistema.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(drpEscenarios)
            ControlesExcluidosReadOnly.Add(btnReporte)
            ControlesExcluidosReadOnly.Add(gvListaControles)
            ControlesExcluidosReadOnly.Add(gvListaobjetivos)
        End If

        Return ControlesExcluidosReadOnly

    End Function

    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer, ByVal idEmpresa As Integer)

        Dim servicioEstudioEscenario As ISistemaGestionRiesgosEtapaCuatro
        servicioEstudioEscenario = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        'Si anteriormente se dio estado al estudio significa que ya no amerita actualizaciones
        Dim sesion As Sesion
        sesion = Session(WebCambios.DATOS_SESION)
        ' For profiles other than 6, both branches keep actualizarEstado as it already is. For
        ' example, an unfinished study viewed under profile 3 sends True, and the same study
        ' viewed under profile 6 sends False.
        If sesion.IdPerfil <> 6 Then
            If Me.actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            'el estudio nunca se actualiza para el caso de la vista de  solo consulta del patrocinador
            actualizarEstado = False
        End If
        Dim dsEscenarios As DsEstudioEscenario
        ' The third argument tells the service whether the study state may be updated during this
        ' query.
        dsEscenarios = servicioEstudioEscenario.ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo(idEstudio, idEmpresa, actualizarEstado)
        Me.drpEscenarios.DataSource = dsEscenarios
        ' Each item shows the scenario name and carries idEstudioEscenario as its value, which
        ' MostrarObjetivosControl reads back.
        Me.drpEscenarios.DataTextField = dsEscenarios.TblEstudioEscenario.nombreEscenarioColumn.ColumnName
        Me.drpEscenarios.DataValueField = dsEscenarios.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        Me.drpEscenarios.DataBind()
        ' After DataBind the first scenario is selected by default. An empty list leaves
        ' SelectedValue as "", and then no objectives are loaded.
        If drpEscenarios.SelectedValue <> "" Then
            MostrarObjetivosControl()
        End If

    End Sub

    Private Sub MostrarObjetivosControl()

        Dim servicioEstudioEscenario As ISistemaGestionRiesgosEtapaCuatro
        servicioEstudioEscenario = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        ' Converts the selected value to Integer and stores it in the page field.
        idEstudioEscenario = drpEscenarios.SelectedValue

        Dim dsObjetivosControl As DsEscenarioObjetivoEstudio
        dsObjetivosControl = servicioEstudioEscenario.ConsultarPEyRRDeObjetivosPorIdEstudioEscenario(idEstudioEscenario)
        gvListaobjetivos.DataSource = dsObjetivosControl
        gvListaobjetivos.DataBind()
        gvListaobjetivos.Visible = True
        lblObjetivos.Visible = True
        ' When the scenario has objectives, the controls of the first objective row are loaded
        ' straight away. Otherwise the "no controls" label is shown and every control-related
        ' panel is hidden.
        If dsObjetivosControl.TblEscenarioObjetivoEstudio.Count > 0 Then
            CargarControlesAsociadosAObjetivo(dsObjetivosControl.TblEscenarioObjetivoEstudio(0).idEscenarioObjetivoEstudio)
        Else
            lblNoControles.Visible = True
            Me.gvListaControles.Visible = False
            lblControles.Visible = False
            tblControl.Visible = False
            lblControl.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Makes the objective checkboxes behave like a single selection. Checking one clears the
    ''' others and loads that objective's controls. Unchecking it hides the control panels.
    ''' </summary>
    Protected Sub chkSeleccionarObjetivo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

        'Obtiene el objetivo de control
        Dim chkSeleccionarObjetivo As CheckBox = sender
        ' Each checkbox sits inside a grid row, so its NamingContainer is that GridViewRow. The
        ' row gives access to the hidden id label.
        Dim grdFilaObjetivo As GridViewRow = chkSeleccionarObjetivo.NamingContainer
        Dim lblIdEscenarioObjetivoEstudio As Label = CType(grdFilaObjetivo.FindControl("lblIdEscenarioObjetivoEstudio"), Label)

        'Valida si el objetivo de control fue seleccionado
        If chkSeleccionarObjetivo.Checked Then

            'Se deselecciona el objetivo de control que fue seleccionado
            Dim row As GridViewRow
            For Each row In gvListaobjetivos.Rows
                If row.RowType = DataControlRowType.DataRow Then
                    Dim chkObjetivo As CheckBox = DirectCast(row.FindControl("chkObjetivo"), CheckBox)
                    ' Only the checkbox that raised the event stays checked. Every other data row
                    ' is cleared.
                    If Not chkObjetivo.Equals(chkSeleccionarObjetivo) Then
                        chkObjetivo.Checked = False
                    End If

                End If
            Next

            'Carga los controles que satisfacen el objetivo de control
            CargarControlesAsociadosAObjetivo(lblIdEscenarioObjetivoEstudio.Text)

        Else
            'Si no se seleccionó el objetivo de control se ocultan y se deja en blanco las etiquetas y tablas 
            'relacionadas al control asociado al objetivo.
            lblNoControles.Visible = True
            ' This hides the same set of controls as the empty-result branches in
            ' MostrarObjetivosControl and CargarControlesAsociadosAObjetivo.
            gvListaControles.Visible = False
            lblControles.Visible = False
            tblControl.Visible = False
            lblControl.Visible = False

        End If

        'Da foco al gridview que contiene los controles del objetivo
        gvListaControles.Focus()

    End Sub
    ''' <summary>
    ''' Binds the controls related to one escenario-objetivo id. When there is at least one, it also
    ''' shows the details of the first control through CargarControl. With none, it shows
    ''' lblNoControles and hides the grid and the detail table.
    ''' </summary>
    Public Sub CargarControlesAsociadosAObjetivo(ByVal IdEscenarioObjetivoEstudio As Integer)

        Dim servicioEstudioEscenario As ISistemaGestionRiesgosEtapaCuatro
        servicioEstudioEscenario = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim dsControlesP As DsControl
        dsControlesP = servicioEstudioEscenario.ConsultarControlesRelacionadosConObjetivos(IdEscenarioObjetivoEstudio)
        ' Checking Count first means CargarControl is never called with row 0 of an empty table.
        If dsControlesP.TblControl.Count > 0 Then

            Me.gvListaControles.DataSource = dsControlesP
            Me.gvListaControles.DataBind()
            Me.gvListaControles.Visible = True
            lblNoControles.Visible = False
            lblControles.Visible = True
            tblControl.Visible = True
            lblControl.Visible = True

            'Carga datos de los controles que satisfacen el objetivo
            CargarControl(dsControlesP.TblControl(0).idControl)
        Else
            lblNoControles.Visible = True
            Me.gvListaControles.Visible = False
            lblControles.Visible = False
            tblControl.Visible = False
            lblControl.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' Works like the objective handler, but for the control grid. Unchecking a control has no Else
    ''' branch, so the current details stay on screen.
    ''' </summary>
    Public Sub chkSeleccionarControl_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

        'Obtiene el control asociado al objetivo de control
        Dim chkSeleccionarControl As CheckBox = sender
        Dim grdFilaControl As GridViewRow = chkSeleccionarControl.NamingContainer
        Dim lblIdControl As Label = CType(grdFilaControl.FindControl("lblIdControl"), Label)

        'Valida si el control asociado al objetivo  fue seleccionado
        If chkSeleccionarControl.Checked Then

            'Se deselecciona el control  asociado al objetivo que fue seleccionado
            Dim row As GridViewRow
            ' Clears every other control checkbox so that one control is selected at a time.
            For Each row In gvListaControles.Rows
                If row.RowType = DataControlRowType.DataRow Then
                    Dim chkControl As CheckBox = DirectCast(row.FindControl("chkControl"), CheckBox)
                    If Not chkControl.Equals(chkSeleccionarControl) Then
                        chkControl.Checked = False
                    End If

                End If
            Next

            'Carga el control asociado al objetivo de control
            CargarControl(lblIdControl.Text)

            'Da foco a la descripcion del control que comienza el proceso de identificacion de las caracteristicas 
            'del Diseño Técnico del control.
            txtDescripcionControl.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Fetches a single control through the configuration service rather than the stage-four
    ''' service. It fills the read-only detail fields from row 0, so the result must contain at
    ''' least one row.
    ''' </summary>
    Public Sub CargarControl(ByVal idControl As Integer)
        Dim servicioReglasNegocio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsControl As DsControl = servicioReglasNegocio.ConsultarControlPorIdControl(idControl)

        txtDescripcionControl.Text = dsControl.TblControl(0).descripcionControl
        txtDetalleControl.Text = dsControl.TblControl(0).detalleControl
        txtClaseControl.Text = dsControl.TblControl(0).nombreClase
        txtTipoControl.Text = dsControl.TblControl(0).nombreTipo
        txtIdControl.Text = dsControl.TblControl(0).idControl

        ' Makes the detail table visible, because callers may have hidden it after an earlier
        ' empty selection.
        tblControl.Visible = True
        lblControl.Visible = True

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' Both ids were restored from the labels earlier in Page_Load, so they are correct on this
        ' postback.
        Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub drpEscenarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged

        If drpEscenarios.SelectedValue <> "" Then
            MostrarObjetivosControl()
        End If

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Only the values "1" and "2" redirect. Any other selection falls through the Select Case
        ' and the page simply posts back.
        Dim nroReporte As String = drpReportes.SelectedValue

        Select Case nroReporte
            Case "1"
                Response.Redirect("../Reportes/Etapa4/ReporteObjetivosControlPorEscenariosDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
            Case "2"
                Response.Redirect("../Reportes/Etapa4/ReporteControlesQueSatisfacenObjetivosDeControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the header with the study and company names from row 0 of the loaded study. It also
    ''' decides whether the scenario query may update the study state.
    ''' </summary>
    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno
        servicioEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioEstudio.CargarEstudio(idEstudio)

        'Encabezado
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        ' A finished study leaves actualizarEstado at its default of False. Only terminado = False
        ' turns it on.
        If dsEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Colors cells 4 and 6 of each objective row according to the hidden lblColor text. Header and
    ''' footer rows are skipped.
    ''' </summary>
    Protected Sub gvListaobjetivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaobjetivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = e.Row.FindControl("lblColor")

            ' A color text other than the four listed leaves the row with the grid's default
            ' colors. For example, "naranja" gives both cells an orange background with white
            ' text.
            Select Case lblColor.Text
                Case "rojo"
                    e.Row.Cells(4).BackColor = Drawing.Color.Red
                    e.Row.Cells(4).ForeColor = Drawing.Color.White
                    e.Row.Cells(6).BackColor = Drawing.Color.Red
                    e.Row.Cells(6).ForeColor = Drawing.Color.White
                Case "amarillo"
                    e.Row.Cells(4).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(4).ForeColor = Drawing.Color.Black
                    e.Row.Cells(6).BackColor = Drawing.Color.Yellow
                    e.Row.Cells(6).ForeColor = Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(4).BackColor = Drawing.Color.Orange
                    e.Row.Cells(4).ForeColor = Drawing.Color.White
                    e.Row.Cells(6).BackColor = Drawing.Color.Orange
                    e.Row.Cells(6).ForeColor = Drawing.Color.White
                Case "verde"
                    e.Row.Cells(4).BackColor = Drawing.Color.LightGreen
                    e.Row.Cells(4).ForeColor = Drawing.Color.Black
                    e.Row.Cells(6).BackColor = Drawing.Color.LightGreen
                    e.Row.Cells(6).ForeColor = Drawing.Color.Black
            End Select
        End If


    End Sub
End Class
