' Shows, for one study, its scenarios in a dropdown, the organizational areas of the chosen
' scenario, the controls linked to a chosen area, and the details of one control. Selection
' cascades downward: choosing a scenario binds its areas and loads the first area's controls,
' which in turn loads the first control's details. The company and study ids come from the query
' string only on the first request. They are then kept in the labels lblIdEmpresa and
' lblIdEstudio, because the page's instance fields start empty on every postback. The checkboxes
' in both grids behave as single selection, with only one row checked at a time.
Imports Com.Alvozo.logicanegocio
Imports Com.Alvozo.logicanegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class VerDistribucionDeControlesEnAreasOrganizacionales
    Inherits BasePage
#Region "Atributos"
    ''' <summary>
    ''' Like the other fields, this is reset on every request; Page_Load copies it back from its
    ''' label before any event handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idEstudioEscenario As Integer
    ''' <summary>
    ''' Set to True by obtenerNombreEmpresaAndEstudio when the study is not finished, and passed to
    ''' the scenario query. For this reason, that method must run before LlenarDatosEscenarios.
    ''' </summary>
    Dim actualizarestado As Boolean

#End Region


#Region "Page Life Cycle"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not (IsPostBack) Then

            ' If a key is missing, its id stays 0 and the label stores "0". A non-numeric value
            ' makes CInt throw.
            If Not (IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not (IsNothing(Request("IdEstudio"))) Then
                idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarDatosEscenarios(idEstudio, idEmpresa)
            End If

            ' For example, ?IdEmpresa=3&IdEstudio=7 leaves "3" and "7" in the labels, so later
            ' postbacks and btnVolver still know both ids.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If

        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        ' Runs on every request, postbacks included, so the profile-based additions are made each
        ' time.
        habilitarControles()
    End Sub
    ''' <summary>
    ''' Adds the three selection controls to the inherited ControlesExcluidosReadOnly collection
    ''' only when the session profile id equals 6, then returns that collection.
    ''' </summary>
    Public Function habilitarControles()
        'Control del perfil 
        Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        If sesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(Me.drpEscenarios)
            ControlesExcluidosReadOnly.Add(Me.gvListaAreas)
            ControlesExcluidosReadOnly.Add(Me.gvListaControles)
        End If
        Return ControlesExcluidosReadOnly
    End Function
#End Region
    'Realiza la carga del dropdownlist con los escenarios existentes
    'parametros ientrada idestudio, idempresa
    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer, ByVal idEmpresa As Integer)
        Dim theSistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsEscenario As DsEstudioEscenario
        'Control del perfil 
        Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        ' With profile 6 the flag is always False, whatever the study state. With any other
        ' profile it keeps the value set while the study was loaded.
        If sesion.IdPerfil <> 6 Then
            If actualizarestado = True Then
                actualizarestado = True
            Else
                actualizarestado = False
            End If
        Else
            actualizarestado = False
        End If
        'obtener escenarios en donde el estudio se haya terminado
        dsEscenario = theSistemaGestionRiesgoEtapaCuatro.ConsultarEscenariosEtapaCuatroPorIdEstudio(idEstudio, idEmpresa, actualizarestado)
        Me.drpEscenarios.DataSource = dsEscenario
        ' The dropdown shows scenario names and uses idEstudioEscenario as each item's value,
        ' which MostrarAreasOrganizacionales later parses with CInt.
        Me.drpEscenarios.DataTextField = dsEscenario.TblEstudioEscenario.nombreEscenarioColumn.ColumnName
        Me.drpEscenarios.DataValueField = dsEscenario.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        Me.drpEscenarios.DataBind()
        'carga áreas asociadas escenarios
        If Not drpEscenarios.SelectedValue = "" Then
            MostrarAreasOrganizacionales()
        End If

    End Sub
    'Muestra las areas asociadas a un escenario
    Private Sub MostrarAreasOrganizacionales()
        Dim theSistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        idEstudioEscenario = CInt(drpEscenarios.SelectedValue)
        Dim dsAreasOrganizacionales As DsEscenarioArea
        'obtener áreas asociadas a un escenario
        dsAreasOrganizacionales = theSistemaGestionRiesgoEtapaCuatro.ConsultarAreasAsociadasAIdEstudioEscenario(idEstudioEscenario)
        If dsAreasOrganizacionales.TblEscenarioArea.Count > 0 Then
            gvListaAreas.DataSource = dsAreasOrganizacionales
            gvListaAreas.DataBind()
            'selecciona las areas relacionadas NECESARIAS que estan en gvListaAreas 
            CargarControlesAsociadosAEscenarioArea(dsAreasOrganizacionales.TblEscenarioArea.Item(0).idEscenarioArea)
            gvListaAreas.Visible = True
            lblAreas.Visible = True
        Else
            ' With no areas, every area and control element is hidden, including the "no controls"
            ' label.
            gvListaAreas.Visible = False
            lblAreas.Visible = False
            lblNoControles.Visible = False
            gvListaControles.Visible = False
            lblControles.Visible = False
            tblControl.Visible = False
            lblControl.Visible = False
        End If


    End Sub
    'Muestra los controles asociados a un area
    'parametro de entrada icheckbox ( evento)
    Protected Sub chkSeleccionarArea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim check As CheckBox = sender
        ' The checkbox sits in a grid template, so its NamingContainer is the row that holds the
        ' area id label.
        Dim row As GridViewRow = CType(check.NamingContainer, GridViewRow)
        ' This lookup must happen before the loop below, because the loop reuses the row variable
        ' for every grid row.
        Dim lblIdEscenarioArea As Label = CType(row.FindControl("lblIdEscenarioArea"), Label)

        If check.Checked = True Then
            For Each row In gvListaAreas.Rows
                If (row.RowType = DataControlRowType.DataRow) Then
                    Dim chklbl As CheckBox = CType(row.FindControl("chkArea"), CheckBox)
                    ' Unchecks every other area row, so at most one area stays selected.
                    If Not (chklbl.Equals(check)) Then
                        chklbl.Checked = False
                    End If
                End If
            Next

            'Se muestrsn los controles que estan relacionados con el areas NECESARIA( chackbox seleccinado) 
            CargarControlesAsociadosAEscenarioArea(CInt(lblIdEscenarioArea.Text))

        Else
            lblNoControles.Visible = True
            gvListaControles.Visible = False
            lblControles.Visible = False
            tblControl.Visible = False
            lblControl.Visible = False

        End If
        gvListaControles.Focus()
    End Sub

    'carga los controles Asociados a un escenarioArea
    'parametro entrada idEscenarioArea
    Public Sub CargarControlesAsociadosAEscenarioArea(ByVal IdEscenarioArea As Integer)
        Dim theSistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsControles As DsControl
        dsControles = theSistemaGestionRiesgoEtapaCuatro.ConsultarControlesRelacionadosConAreas(IdEscenarioArea)
        ' An area with no controls shows the "no controls" label and hides the grid and the detail
        ' table.
        If dsControles.TblControl.Count > 0 Then
            Me.gvListaControles.DataSource = dsControles
            Me.gvListaControles.DataBind()
            Me.gvListaControles.Visible = True
            Me.lblNoControles.Visible = False
            Me.lblControles.Visible = True
            Me.tblControl.Visible = True
            Me.lblControl.Visible = True

            'carga primer control el la tabla decontrol
            CargarControl(dsControles.TblControl.Item(0).idControl)
        Else
            Me.lblNoControles.Visible = True
            Me.gvListaControles.Visible = False
            Me.lblControles.Visible = False
            Me.tblControl.Visible = False
            Me.lblControl.Visible = False
        End If


    End Sub
    'muestra el detalle de cada control que sea selecccionado en ella
    'parametro de entrada evento
    Sub chkSeleccionarControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim check As CheckBox = sender
        Dim row As GridViewRow = CType(check.NamingContainer, GridViewRow)
        ' The id is read from the clicked row before the loop below reuses the row variable.
        Dim lblIdControl As Label = CType(row.FindControl("lblIdControl"), Label)

        ' Unchecking a control changes nothing, so the detail table keeps showing the last control
        ' loaded.
        If check.Checked = True Then
            For Each row In Me.gvListaControles.Rows
                If (row.RowType = DataControlRowType.DataRow) Then
                    Dim chklbl As CheckBox = CType(row.FindControl("chkControl"), CheckBox)
                    If Not (chklbl.Equals(check)) Then
                        chklbl.Checked = False
                    End If
                End If
            Next
            'se carga el detalle del control seleccionado
            CargarControl(CInt(lblIdControl.Text))
            Me.txtDescripcionControl.Focus()
        End If
    End Sub

    'carga la información basica de un control
    'parametro de entrada idcontrol
    Public Sub CargarControl(ByVal idControl As Integer)
        Dim theConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim DatosControl As DsControl
        ' Only row 0 of the result is read. An empty result makes Item(0) throw.
        DatosControl = theConfiguracionElementoSGR.ConsultarControlPorIdControl(idControl)
        Me.txtDescripcionControl.Text = DatosControl.TblControl.Item(0).descripcionControl
        Me.txtDetalleControl.Text = DatosControl.TblControl.Item(0).detalleControl
        Me.txtClaseControl.Text = DatosControl.TblControl.Item(0).nombreClase
        Me.txtTipoControl.Text = DatosControl.TblControl.Item(0).nombreTipo
        Me.txtIdControl.Text = DatosControl.TblControl.Item(0).idControl
        Me.tblControl.Visible = True
        Me.lblControl.Visible = True

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids here were restored from the labels in Page_Load, which runs before this click
        ' handler.
        Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub drpEscenarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged
        ' Repeats the empty check from LlenarDatosEscenarios, so an empty dropdown does not reach
        ' CInt in MostrarAreasOrganizacionales.
        If Not drpEscenarios.SelectedValue = "" Then
            MostrarAreasOrganizacionales()
        End If
    End Sub

    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim theSistemaGestionRiesgoEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim deEstudio As DsEstudio
        deEstudio = theSistemaGestionRiesgoEtapaUno.CargarEstudio(idEstudio)
        ' Fills the company and study name labels from the first study row only.
        lblNombreEstudio.Text = deEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = deEstudio.TblEstudio(0).nombreEmpresa
        ' Only ever sets the flag to True. An unfinished study makes the scenario query receive
        ' True unless the profile check overrides it.
        If Not deEstudio.TblEstudio(0).terminado Then
            actualizarestado = True
        End If
    End Sub

    Protected Sub gvListaAreas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAreas.RowDataBound
        ' Header and footer rows are skipped, because only data rows contain lblColor.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim color As String = lblColor.Text
            ' The hidden color text of each row sets the colors of cells 4 and 6. "rojo" gives red
            ' with white text, while "amarillo", "verde" and "naranja" give yellow, light green
            ' and orange with black text. Any other value keeps the grid's default style.
            If color = "rojo" Then
                e.Row.Cells(4).BackColor = Drawing.Color.Red
                e.Row.Cells(4).ForeColor = Drawing.Color.White
                e.Row.Cells(6).BackColor = Drawing.Color.Red
                e.Row.Cells(6).ForeColor = Drawing.Color.White
            ElseIf color = "amarillo" Then
                e.Row.Cells(4).BackColor = Drawing.Color.Yellow
                e.Row.Cells(4).ForeColor = Drawing.Color.Black
                e.Row.Cells(6).BackColor = Drawing.Color.Yellow
                e.Row.Cells(6).ForeColor = Drawing.Color.Black
            ElseIf color = "verde" Then
                e.Row.Cells(4).BackColor = Drawing.Color.LightGreen
                e.Row.Cells(4).ForeColor = Drawing.Color.Black
                e.Row.Cells(6).BackColor = Drawing.Color.LightGreen
                e.Row.Cells(6).ForeColor = Drawing.Color.Black
            ElseIf color = "naranja" Then
                e.Row.Cells(4).BackColor = Drawing.Color.Orange
                e.Row.Cells(4).ForeColor = Drawing.Color.Black
                e.Row.Cells(6).BackColor = Drawing.Color.Orange
                e.Row.Cells(6).ForeColor = Drawing.Color.Black
            End If
        End If
    End Sub
End Class
