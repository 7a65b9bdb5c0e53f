Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Public Class GenerarGuiasAutocontrol
    Inherits BasePage

    ''' <summary>
    ''' These fields are not kept between requests. On first load Page_Load fills them from the
    ''' query string and copies them into labels. On postbacks it reads them back from those labels
    ''' before any event handler runs.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioArea As Integer
    ''' <summary>
    ''' Holds the text "True" or "False", matching the values of rblClaseControl. "True" selects
    ''' automatic controls, and a stored class of 1 maps to "True".
    ''' </summary>
    Private claseControl As String
    Private idEstudioAreaControl As Integer
    ''' <summary>
    ''' Set to True only by ObtenerdatosDeEstudioYEmpresa, when the study is not finished. On
    ''' postbacks it starts as False, so CargarAreas called from btnGuardar_Click passes False.
    ''' </summary>
    Private actualizarEstado As Boolean
    ''' <summary>
    ''' Page_Load also runs before every postback event, so the handlers below can rely on the
    ''' restored fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'limpiar errores LN
        ucErroresLN.Visible = False

        If Not IsPostBack Then


            lblIdEstudio.Text = Request("IdEstudio")

            ' Without IdEmpresa, idEmpresa stays 0 and lblIdEmpresa ends up as "0".
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarAreasSupervisoras(idEmpresa)
            End If

            If lblIdEstudio.Text <> "" Then
                idEstudio = CInt(Request("IdEstudio"))
                ' Order matters here. ObtenerdatosDeEstudioYEmpresa sets actualizarEstado before
                ' CargarAreas uses it, and the areas list is bound before MostrarControles reads
                ' its selection.
                ObtenerdatosDeEstudioYEmpresa(CInt(lblIdEstudio.Text))
                ActualizacionRelacionAreaControl(CInt(lblIdEstudio.Text))
                CargarAreas(CInt(lblIdEstudio.Text))
                ' Automatic controls are the default class on first load.
                rblClaseControl.SelectedValue = "True"
                MostrarControles()
            End If

            ' When a specific control is requested, its area and class override the defaults
            ' chosen above. The study id is also derived from that control, so IdEstudio may be
            ' absent.
            If Not IsNothing(Request("IdEstudioAreaControl")) Then
                idEstudioAreaControl = CInt(Request("IdEstudioAreaControl"))
                ObtenerIdEstudioAreaAndClase(idEstudioAreaControl)
            End If

            ' Persist the ids in labels so that postbacks can restore them. lblIdEstudioArea is
            ' written elsewhere, by MostrarControles or ObtenerIdEstudioAreaAndClase.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
            lblIdentificadorEstudioAreaControl.Text = CStr(idEstudioAreaControl)
            lblCC.Text = claseControl
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdentificadorEstudioAreaControl.Text <> "" Then
            idEstudioAreaControl = CInt(lblIdentificadorEstudioAreaControl.Text)
        End If

        If lblCC.Text <> "" Then
            claseControl = lblCC.Text
        End If

        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = CInt(lblIdEstudioArea.Text)
        End If
        ' Runs on every request, including postbacks.
        habilitarControles()
    End Sub

    ''' <summary>
    ''' For session profile 6, adds the areas list, class selector and controls grid to the BasePage
    ''' collection ControlesExcluidosReadOnly. It returns that collection.
    ''' </summary>
    Public Function habilitarControles() As Object
        Dim miSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If miSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpAreas)
            ControlesExcluidosReadOnly.Add(rblClaseControl)
            ControlesExcluidosReadOnly.Add(gvControles)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Binds drpAreas to the study's areas. The second argument of ConsultarAreasPorIdEstudio is
    ''' forced to False for profile 6; otherwise it is whatever actualizarEstado currently holds.
    ''' </summary>
    Private Sub CargarAreas(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)
        Dim miSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If miSesion.IdPerfil <> 6 Then
            If actualizarEstado = True Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            'revisa si el perfil de la sesion es el de cliente por lo que se asume que esta consultando
            actualizarEstado = False
        End If

        ' The item text is identificadorNombre and the value is idEstudioArea. MostrarControles
        ' and btnGuardar_Click select items by that id.
        Dim dsEstudioArea As DsEstudioArea = servicio.ConsultarAreasPorIdEstudio(idEstudio, actualizarEstado)

        drpAreas.DataSource = dsEstudioArea
        drpAreas.DataTextField = dsEstudioArea.TblEstudioArea.identificadorNombreColumn.ColumnName
        drpAreas.DataValueField = dsEstudioArea.TblEstudioArea.idEstudioAreaColumn.ColumnName

        drpAreas.DataBind()
    End Sub

    ''' <summary>
    ''' Reloads the controls grid for the chosen area and class. It hides the supervisor and
    ''' executor panels and the save buttons, so a control must be checked again before saving.
    ''' </summary>
    Private Sub MostrarControles()
        ' If the list is empty, idEstudioArea keeps its previous value, which may be 0.
        If drpAreas.SelectedValue <> "" Then idEstudioArea = CInt(drpAreas.SelectedValue)
        lblIdEstudioArea.Text = CStr(idEstudioArea)
        claseControl = rblClaseControl.SelectedValue
        lblCC.Text = claseControl
        obtenerControles(idEstudioArea, claseControl)

        tblEjecutor.Visible = False
        gvCargoEjecutor.Visible = False
        tblSupervisor.Visible = False
        gvCargoSupervisor.Visible = False
        tdBotonesGuarde.Visible = False
        gvControles.Focus()
        lblExito.Visible = False
    End Sub

    ''' <summary>
    ''' A claseControl of "True" queries automatic controls, and any other value queries manual
    ''' ones. With no rows, the message for that class is shown and the grid is hidden.
    ''' </summary>
    Private Sub obtenerControles(ByVal idEstudioArea As Integer, ByVal claseControl As String)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)

        Dim dsAreasControles As DsEstudioAreaControl
        If claseControl = "True" Then
            dsAreasControles = servicio.ConsultarControlesAutomaticosPorArea(idEstudioArea)
        Else
            dsAreasControles = servicio.ConsultarControlesManualesPorArea(idEstudioArea)
        End If

        If dsAreasControles.TblEstudioAreaControl.Count = 0 Then
            If claseControl = "True" Then
                lblNoControlesAutomaticos.Visible = True
                lblNoControlesManuales.Visible = False
                gvControles.Visible = False
            Else
                lblNoControlesManuales.Visible = True
                lblNoControlesAutomaticos.Visible = False
                gvControles.Visible = False
            End If
        Else
            gvControles.DataSource = dsAreasControles
            gvControles.DataBind()
            gvControles.Visible = True
            lblNoControlesManuales.Visible = False
            lblNoControlesAutomaticos.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For each data row, turns the hidden boolean text into the localized Yes/No resource. It also
    ''' re-checks the row whose id equals lblIdentificadorEstudioAreaControl, so the selection
    ''' survives a rebind such as the one after saving.
    ''' </summary>
    Protected Sub gvControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvControles.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblSi As Label = DirectCast(e.Row.FindControl("lblSi"), Label)
            Dim lblEstado As Label = DirectCast(e.Row.FindControl("lblEstado"), Label)

            If lblSi.Text = Boolean.TrueString Then
                lblEstado.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblSi")))
            Else
                lblEstado.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblNo")))
            End If

            Dim chkCheckBox As CheckBox = DirectCast(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblIdEstudioAreaControl As Label = DirectCast(e.Row.FindControl("lblIdEstudioAreaControl"), Label)

            If lblIdEstudioAreaControl.Text = lblIdentificadorEstudioAreaControl.Text Then
                chkCheckBox.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the checked row's control id in the label so that btnGuardar_Click can use it.
    ''' Unchecking only moves focus.
    ''' </summary>
    Protected Sub chkSeleccionarControl_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim chk As CheckBox = CType(sender, CheckBox) 'Obtains the Sender
        Dim gvRow As GridViewRow = CType(chk.NamingContainer, GridViewRow) 'Obtains the row from the checkbox
        Dim lblIdEstudioAreaControl As Label = DirectCast(gvRow.FindControl("lblIdEstudioAreaControl"), Label)
        Dim lblClase As Label = DirectCast(gvRow.FindControl("lblClaseDeControl"), Label)
        Dim lblIdCargoSupervisor As Label = DirectCast(gvRow.FindControl("lblIdCargoSupervisor"), Label)
        Dim lblIdCargoEjecutor As Label = DirectCast(gvRow.FindControl("lblIdCargoEjecutor"), Label)
        idEstudioAreaControl = CInt(lblIdEstudioAreaControl.Text)
        lblIdentificadorEstudioAreaControl.Text = CStr(idEstudioAreaControl)

        If chk.Checked Then
            tblEjecutor.Visible = False
            tblSupervisor.Visible = False
            ' Class 1 rows get only the supervisor panel. Other classes also get the executor
            ' panel, which matches btnGuardar_Click zeroing the executor for automatic controls.
            If CDbl(lblClase.Text) = 1 Then
                tblSupervisor.Visible = True
                ' A supervisor id of 0 means none is assigned yet. The area list is reset to its
                ' blank entry and the position grid is hidden.
                If CDbl(lblIdCargoSupervisor.Text) <> 0 Then
                    CargarAreaSupervisora(CInt(lblIdCargoSupervisor.Text), CInt(lblIdEstudioAreaControl.Text))
                Else
                    drpAreaSupervisora.SelectedValue = ""
                    gvCargoSupervisor.Visible = False
                End If
            Else
                tblSupervisor.Visible = True
                tblEjecutor.Visible = True
                If CDbl(lblIdCargoSupervisor.Text) <> 0 Then
                    CargarAreaSupervisora(CInt(lblIdCargoSupervisor.Text), CInt(lblIdEstudioAreaControl.Text))
                Else
                    drpAreaSupervisora.SelectedValue = ""
                    gvCargoSupervisor.Visible = False
                End If
                ' The executor area is the currently displayed study area, read from
                ' lblIdEstudioArea, not from the row.
                CargarAreaEjecutora(CInt(lblIdEstudioArea.Text), CInt(lblIdEstudioAreaControl.Text))
            End If
            lblExito.Visible = False
            lblIdEjecutorNoIgualIdSupervisor.Visible = False
            tdBotones.Visible = True
            tdBotonesGuarde.Visible = True
        End If
        chk.Focus()

    End Sub

    ''' <summary>
    ''' Reads the first row only, so the study area must exist. Its organizational idArea is then
    ''' used to list executor positions.
    ''' </summary>
    Private Sub CargarAreaEjecutora(ByVal idEstudioArea As Integer, ByVal idEstudioAreaControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaTres
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioArea As DsEstudioArea = servicio.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
        lblAreaEjecutora.Text = dsEstudioArea.TblEstudioArea(0).nombreArea
        lblAreaEjecutora.Visible = True
        Dim idArea As Integer = dsEstudioArea.TblEstudioArea(0).idArea
        CargarCargosEjecutores(idArea, idEstudioAreaControl)
    End Sub

    ''' <summary>
    ''' Rows with a non-null, nonzero idCargoEjecutor get seleccionado = "checked" before binding,
    ''' for the grid to use when rendering that row.
    ''' </summary>
    Private Sub CargarCargosEjecutores(ByVal idArea As Integer, ByVal idEstudioAreaControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)

        Dim dsCargoEjecutor As DsCargo = servicio.ConsultarCargosEjecutores(idArea, idEstudioAreaControl)
        For Each tblCargo As DsCargo.TblCargoRow In dsCargoEjecutor.TblCargo
            If Not tblCargo.IsidCargoEjecutorNull Then
                If tblCargo.idCargoEjecutor <> 0 Then
                    tblCargo.seleccionado = "checked"
                End If
            End If
        Next
        gvCargoEjecutor.DataSource = dsCargoEjecutor
        gvCargoEjecutor.DataBind()
        gvCargoEjecutor.Visible = True
    End Sub

    ''' <summary>
    ''' Lists all organizational areas of the company. WebCambios.adicionaVacioADropDown is called
    ''' after DataBind so that the binding does not drop the added entry.
    ''' </summary>
    Private Sub CargarAreasSupervisoras(ByVal idEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsAreas As DsAreaOrganizacional = servicio.ConsultarAreas(idEmpresa)

        drpAreaSupervisora.DataSource = dsAreas
        drpAreaSupervisora.DataTextField = dsAreas.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaSupervisora.DataValueField = dsAreas.TblAreaOrganizacional.idAreaColumn.ColumnName

        drpAreaSupervisora.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreaSupervisora)
    End Sub

    ''' <summary>
    ''' Finds the area that owns the given supervisor position. It rebinds the area list so that the
    ''' value exists, selects it, and then loads that area's supervisor positions.
    ''' </summary>
    Private Sub CargarAreaSupervisora(ByVal idCargoSupervisor As Integer, ByVal idEstudioAreaControl As Integer)
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsCargo As DsCargo = servicio.CargarCargo(idCargoSupervisor)
        Dim idAreaSupervisora As Integer = dsCargo.TblCargo(0).idArea
        CargarAreasSupervisoras(idEmpresa)
        drpAreaSupervisora.SelectedValue = CStr(idAreaSupervisora)
        CargarCargosSupervisores(idAreaSupervisora, idEstudioAreaControl)
        gvCargoSupervisor.Focus()
    End Sub

    ''' <summary>
    ''' Same marking rule as CargarCargosEjecutores, but applied to idCargoSupervisor.
    ''' </summary>
    Private Sub CargarCargosSupervisores(ByVal idAreaSupervisora As Integer, ByVal idEstudioAreaControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)
        Dim dsCargosSupervisores As DsCargo = servicio.ConsultarCargosSupervisores(idAreaSupervisora, idEstudioAreaControl)
        For Each tblCargo As DsCargo.TblCargoRow In dsCargosSupervisores.TblCargo
            If Not tblCargo.IsidCargoSupervisorNull Then
                If tblCargo.idCargoSupervisor <> 0 Then
                    tblCargo.seleccionado = "checked"
                End If
            End If
        Next
        gvCargoSupervisor.DataSource = dsCargosSupervisores
        gvCargoSupervisor.DataBind()
        gvCargoSupervisor.Visible = True
    End Sub

    ''' <summary>
    ''' Called on first load before CargarAreas, so the area list is read after the service's
    ''' update.
    ''' </summary>
    Private Sub ActualizacionRelacionAreaControl(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)
        servicio.ActualizacionRelacionAreaControl(idEstudio)
    End Sub

    ''' <summary>
    ''' idEstudioAreaControl comes from the label restored in Page_Load. A value of 0 means no
    ''' control was checked.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        If idEstudioAreaControl = 0 Then
            lblSeleccionControlObligatoria.Visible = True
            Exit Sub
        End If
        lblIdEjecutorNoIgualIdSupervisor.Visible = False
        lblSeleccionControlObligatoria.Visible = False
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)
        Dim dsEstudioAreaControl As New DsEstudioAreaControl
        ' A single new row carries the assignment to the service. Only the two position ids and
        ' idEstudioAreaControl are set.
        dsEstudioAreaControl.TblEstudioAreaControl.AddTblEstudioAreaControlRow(dsEstudioAreaControl.TblEstudioAreaControl.NewTblEstudioAreaControlRow)
        'capturamos el id de cargo del supervisor seleccionado
        Dim idCargoSupervisor As String = Request.Form("rbtCargoSupervisor")
        ' The position ids arrive as posted form values named rbtCargoSupervisor and
        ' rbtCargoEjecutor. A missing value becomes 0.
        If idCargoSupervisor <> "" Then
            dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor = CInt(idCargoSupervisor)
        Else
            dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor = 0
        End If
        'capturamos el id de cargo del ejecutor seleccionado
        Dim idCargoEjecutor As String = Request.Form("rbtCargoEjecutor")
        If idCargoEjecutor <> "" Then
            dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor = CInt(idCargoEjecutor)
        Else
            dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor = 0
        End If

        ' Automatic controls never store an executor, whatever was posted.
        If claseControl = "True" Then
            dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor = 0
        End If

        ' Supervisor and executor are compared only when both are nonzero. For example, 5 and 5 is
        ' rejected; 5 and 0, or 0 and 0, passes.
        If dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor = 0 Or dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor = 0 Then
        Else
            If dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor Then
                lblIdEjecutorNoIgualIdSupervisor.Visible = True
                Exit Sub
            End If
        End If

        dsEstudioAreaControl.TblEstudioAreaControl(0).idEstudioAreaControl = idEstudioAreaControl
        Try
            servicio.GuardarCargoEjecutorYCargoSupervisor(dsEstudioAreaControl)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnGuardar.Visible = True
            btnVolverDos.Visible = True
            ' Rebuilds the page after a successful save. Areas are rebound, the previous area is
            ' reselected, and the controls grid is rebound so RowDataBound re-checks the saved
            ' row. The role panels are then reloaded from the posted ids.
            CargarAreas(idEstudio)
            drpAreas.SelectedValue = CStr(idEstudioArea)
            obtenerControles(idEstudioArea, claseControl)
            If idCargoSupervisor <> "" Then
                CargarAreaSupervisora(CInt(idCargoSupervisor), idEstudioAreaControl)
            End If
            If idCargoEjecutor <> "" Then
                CargarAreaEjecutora(idEstudioArea, idEstudioAreaControl)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub

    Protected Sub btnVolverDos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolverDos.Click
        ' Returns to the stage-six page using the restored company id and study label.
        Response.Redirect("EtapaSeis.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' The blank entry has value "" and loads nothing.
    ''' </summary>
    Protected Sub drpAreaSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaSupervisora.SelectedIndexChanged
        If drpAreaSupervisora.SelectedValue <> "" Then
            CargarCargosSupervisores(CInt(drpAreaSupervisora.SelectedValue), idEstudioAreaControl)
        End If
    End Sub

    Protected Sub btnMantenimientoCargo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoCargo.Click
        ' The query keys match the ones Page_Load reads on first load, including
        ' IdEstudioAreaControl.
        Response.Redirect("..\Configuracion\EditarCargo.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudioAreaControl=" + CStr(idEstudioAreaControl) + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Loads one control and derives its class, study area and study. It fills the controls grid,
    ''' selects the area, shows the study and company names, and rebinds the areas.
    ''' </summary>
    Private Sub ObtenerIdEstudioAreaAndClase(ByVal idEstudioAreaControl As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaSeis
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSeis)
        Dim dsEstudioAreasControles As DsEstudioAreaControl = servicio.CargarControlPorIdEstudioAreaControl(idEstudioAreaControl)

        ' The stored class 1 maps to "True" (automatic). Any other value maps to "False" (manual).
        If dsEstudioAreasControles.TblEstudioAreaControl(0).clase = 1 Then
            claseControl = "True"
        Else
            claseControl = "False"
        End If
        rblClaseControl.SelectedValue = claseControl
        obtenerControles(dsEstudioAreasControles.TblEstudioAreaControl(0).idEstudioArea, claseControl)
        idEstudioArea = dsEstudioAreasControles.TblEstudioAreaControl(0).idEstudioArea
        lblIdEstudioArea.Text = CStr(idEstudioArea)
        ' Set before CargarAreas at the end rebinds drpAreas. A value set on an unbound list is
        ' applied once it is bound.
        drpAreas.SelectedValue = lblIdEstudioArea.Text

        Dim servicioEtapa3 As ISistemaGestionRiesgosEtapaTres
        servicioEtapa3 = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioArea As DsEstudioArea = servicioEtapa3.ConsultarEstudioAreaPorIdEstudioArea(dsEstudioAreasControles.TblEstudioAreaControl(0).idEstudioArea)
        ' The study id is taken from the control's area, so it overrides any IdEstudio in the
        ' query string.
        idEstudio = dsEstudioArea.TblEstudioArea(0).idEstudio
        ObtenerdatosDeEstudioYEmpresa(idEstudio)
        CargarAreas(idEstudio)
    End Sub

    ''' <summary>
    ''' Reads the first study row for the names shown in the header. It sets actualizarEstado to
    ''' True when the study is not finished and never resets it to False.
    ''' </summary>
    Protected Sub ObtenerdatosDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        If dsEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Changing the class reloads the grid and clears the role panels.
    ''' </summary>
    Protected Sub rblClaseControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rblClaseControl.SelectedIndexChanged
        MostrarControles()
    End Sub

    ''' <summary>
    ''' Changing the area has the same effect as changing the class.
    ''' </summary>
    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreas.SelectedIndexChanged
        MostrarControles()
    End Sub

End Class
