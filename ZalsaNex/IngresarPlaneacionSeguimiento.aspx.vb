Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports System.Web.UI.WebControls

''' <summary>
''' Code-behind page that carries its state across postbacks in label controls rather than in
''' fields. Page_Load restores the three integer fields from those labels on every request, and the
''' other handlers read the labels directly.
''' </summary>
Public Class IngresarPlaneacionSeguimiento
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id as text so it survives postbacks. Page_Load parses it back into
    ''' idEmpresa on each request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Written only by ConsultarMonitoreoPorIdEmpresa. It stays empty when the company has no
    ''' current monitoring row, and Page_Load then leaves idMonitoreoBcp at 0.
    ''' </summary>
    Protected WithEvents lblIdMonitoreoBcp As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the improvement action id. GuardarAccionMejoramiento and the alert grid parse it with
    ''' CInt, so they need it filled, which happens only when the first request carried
    ''' IdAccionMejoramientoBcp.
    ''' </summary>
    Protected WithEvents lblIdAccionMejoramientoBcp As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the text "True" or "False", set by consultarAccionMejoramiento from whether the stored
    ''' commitment date was null. GuardarAccionMejoramiento turns it into the crearRecordatorio
    ''' flag.
    ''' </summary>
    Protected WithEvents lblDebeCrearRecordatorio As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the stored description so that saving writes the same text back into the row it sends.
    ''' </summary>
    Protected WithEvents lblDescripcionAccion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblInfoGeneral As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvAcciones As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEncargados As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEncargadoEjecutar As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEncargadoSupervisar As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAreaOrgEjecutora As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpAreaOrgEjecutora As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblCargoEjecutor As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco0 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpCargoEjecutor As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblAreaOrgSupervisora As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpAreaOrgSupervisora As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblCargoSupervisor As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpCargoSupervisor As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblFuncionarioEjecutor As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpFuncionarioEjecutor As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents rfvFuncionarioEjecutor As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblFuncionarioEjecutorObligatorio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblFuncionarioSupervisor As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpFuncionarioSupervisor As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents rfvFuncionarioSupervisor As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblFuncionarioSupervisorObligatorio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblConfiguracionAlertas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblFechas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblFechaCompromiso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco5 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents cvValidadorFechaCompromiso As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblFormatoFechaCompromiso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblFechaSeguimiento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAsterisco6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents cvFechaDeSeguimiento As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblFechaDeSeguimiento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtFechaCompromiso As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSeleccionarFechaCompromiso As Global.System.Web.UI.WebControls.Button
    Protected WithEvents cdFechaCompromiso As Global.System.Web.UI.WebControls.Calendar
    Protected WithEvents txtFechaDeSeguimiento As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSeleccionarFechaSeguimiento As Global.System.Web.UI.WebControls.Button
    Protected WithEvents cdFechaSeguimiento As Global.System.Web.UI.WebControls.Calendar
    Protected WithEvents lblAlertas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoAlertas As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvAlertas As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnAlertas As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields start at 0 on every request because a new page instance is built for each
    ''' postback. Only the label-based restore at the end of Page_Load gives them values after the
    ''' first load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idAccionMejoramientoBcp As Integer
    'carga los combos y consulta el ID del monitoreo actual
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Errors from an earlier round trip are hidden at the start of each request. Only a
        ' failure during this request shows the error control again.
        ucErroresLN.Visible = False

        ' The query string is read only on the first request. Later postbacks rely on the values
        ' kept in the labels.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws on a non-numeric IdEmpresa. No check guards this conversion.
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ' The function also writes the monitoring id into lblIdMonitoreoBcp, which is what
                ' later postbacks use.
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)

                ' The area lists must be bound before consultarAccionMejoramiento runs below.
                ' Otherwise the stored area ids it assigns as SelectedValue would have no matching
                ' items.
                cargarCombos(idEmpresa)
            End If
            ' Runs after the company block, so the dropdowns and labels it selects from are
            ' already populated. Without IdAccionMejoramientoBcp the id label stays empty and
            ' saving would fail on CInt.
            If Not IsNothing(Request("IdAccionMejoramientoBcp")) Then
                idAccionMejoramientoBcp = CInt(Request("IdAccionMejoramientoBcp"))
                consultarAccionMejoramiento(idAccionMejoramientoBcp)
                lblIdAccionMejoramientoBcp.Text = CStr(idAccionMejoramientoBcp)
            End If
        End If


        ' Runs on every request, first load included. The fields therefore always reflect the
        ' labels, which keep their text in view state between postbacks.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

        If lblIdAccionMejoramientoBcp.Text <> "" Then
            idAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)
        End If

    End Sub

    ''' <summary>
    ''' Shows the company name from the first row returned for the id. A company id with no row
    ''' would make the tblEmpresa(0) access throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim consultaEmpresa As DsEmpresa

        consultaEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = consultaEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object: either the label's text or the integer 0.
    ''' For example, a current monitoring row with id 15 sets the label to "15", returns "15", and
    ''' the caller's Integer assignment converts it to 15. With no rows and an empty label it
    ''' returns 0.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim consulta As DsMonitoreoBcp
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        consulta = servicio.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Only the first row of the current-monitoring query is used. If there are no rows, the
        ' label keeps whatever text it already had.
        If consulta.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = CStr(consulta.TblMonitoreoBcp(0).idMonitoreoBcp)
        End If
        If lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If
        Return lblIdMonitoreoBcp.Text
    End Function



    ''' <summary>
    ''' Fills both area dropdowns with the company's organizational areas. The cargo and funcionario
    ''' lists below them stay unbound until an area is chosen, or until consultarAccionMejoramiento
    ''' cascades from the stored values.
    ''' </summary>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)
        Dim servicioSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim servicioCEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)


        ''Consulta las areas organizacionales para la empresa
        Dim consultaAreas As DsAreaOrganizacional
        consultaAreas = servicioCEmpresa.ConsultarAreas(idEmpresa)
        drpAreaOrgSupervisora.DataSource = consultaAreas
        drpAreaOrgSupervisora.DataTextField = consultaAreas.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaOrgSupervisora.DataValueField = consultaAreas.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreaOrgSupervisora.DataBind()

        ' Runs after DataBind because binding replaces the item list. Anything added before it
        ' would be lost.
        WebCambios.adicionaVacioADropDown(drpAreaOrgSupervisora)
        ''Consulta las areas organizacionales para la empresa
        consultaAreas = servicioCEmpresa.ConsultarAreas(idEmpresa)
        drpAreaOrgEjecutora.DataSource = consultaAreas
        drpAreaOrgEjecutora.DataTextField = consultaAreas.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaOrgEjecutora.DataValueField = consultaAreas.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreaOrgEjecutora.DataBind()

        WebCambios.adicionaVacioADropDown(drpAreaOrgEjecutora)

    End Sub


    ''' <summary>
    ''' First link of the cascade: area, then cargo, then funcionario. A change of cargo rebinds
    ''' only the executing funcionario list.
    ''' </summary>
    Protected Sub cargarFuncionariosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoEjecutor.SelectedIndexChanged
        cargarFuncionariosEjecutores()
    End Sub

    Protected Sub cargarFuncionariosSupervisores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoSupervisor.SelectedIndexChanged
        cargarFuncionariosSupervisores()
    End Sub

    ''' <summary>
    ''' A change of the executing area rebinds the executing cargo list. The funcionario list below
    ''' it keeps its old items until a cargo is chosen again.
    ''' </summary>
    Protected Sub cargarCargosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaOrgEjecutora.SelectedIndexChanged
        cargarCargosEjecutores()

    End Sub

    Protected Sub drpAreaOrgSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaOrgSupervisora.SelectedIndexChanged
        cargarCargosSupervisores()
    End Sub

    ''' <summary>
    ''' Loads the cargos of the selected executing area. An empty selection exits early and leaves
    ''' the cargo list and its visibility unchanged.
    ''' </summary>
    Protected Sub cargarCargosEjecutores()
        Dim consultaCargos As DsCargo
        Dim servicioCEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        If drpAreaOrgEjecutora.SelectedValue = "" Then
            Exit Sub
        End If
        ' The selected value is an area id taken from the idArea column bound in cargarCombos.
        Dim idAreaOrg As Integer = CInt(drpAreaOrgEjecutora.SelectedValue)
        consultaCargos = servicioCEmpresa.ConsultarCargoPoridArea(idAreaOrg)
        drpCargoEjecutor.DataSource = consultaCargos
        drpCargoEjecutor.DataTextField = consultaCargos.TblCargo.nombreCargoColumn.ColumnName
        drpCargoEjecutor.DataValueField = consultaCargos.TblCargo.idCargoColumn.ColumnName
        drpCargoEjecutor.DataBind()
        drpCargoEjecutor.Visible = True
        lblCargoEjecutor.Visible = True
        WebCambios.adicionaVacioADropDown(drpCargoEjecutor)

        ' Focus goes to the funcionario list rather than to the cargo list just filled.
        drpFuncionarioEjecutor.Focus()

    End Sub

    ''' <summary>
    ''' Mirrors cargarCargosEjecutores for the supervising side. It binds drpCargoSupervisor from
    ''' drpAreaOrgSupervisora and exits early on an empty area.
    ''' </summary>
    Protected Sub cargarCargosSupervisores()
        Dim consultaCargos As DsCargo
        Dim servicioCEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        If drpAreaOrgSupervisora.SelectedValue = "" Then
            Exit Sub
        End If
        Dim idAreaOrg As Integer = CInt(drpAreaOrgSupervisora.SelectedValue)
        consultaCargos = servicioCEmpresa.ConsultarCargoPoridArea(idAreaOrg)
        drpCargoSupervisor.DataSource = consultaCargos
        drpCargoSupervisor.DataTextField = consultaCargos.TblCargo.nombreCargoColumn.ColumnName
        drpCargoSupervisor.DataValueField = consultaCargos.TblCargo.idCargoColumn.ColumnName
        drpCargoSupervisor.DataBind()
        drpCargoSupervisor.Visible = True
        lblCargoSupervisor.Visible = True
        WebCambios.adicionaVacioADropDown(drpCargoSupervisor)

        drpFuncionarioSupervisor.Focus()
    End Sub

    ''' <summary>
    ''' Loads the funcionarios holding the selected executing cargo. An empty cargo selection exits
    ''' before anything is queried or rebound.
    ''' </summary>
    Protected Sub cargarFuncionariosEjecutores()
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim consultaFuncionarios As DsFuncionario
        If drpCargoEjecutor.SelectedValue = "" Then
            Exit Sub
        End If
        Dim idCargo As Integer = CInt(drpCargoEjecutor.SelectedValue)
        consultaFuncionarios = servicio.ConsultarFuncionariosPorIdCargo(idCargo)

        drpFuncionarioEjecutor.DataSource = consultaFuncionarios
        drpFuncionarioEjecutor.DataTextField = consultaFuncionarios.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataValueField = consultaFuncionarios.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataBind()

        ' Runs after DataBind so the added entry is not removed by the rebinding.
        WebCambios.adicionaVacioADropDown(drpFuncionarioEjecutor)
        drpFuncionarioEjecutor.Visible = True
        lblFuncionarioEjecutor.Visible = True

    End Sub

    ''' <summary>
    ''' Supervising counterpart of cargarFuncionariosEjecutores, bound from drpCargoSupervisor.
    ''' </summary>
    Protected Sub cargarFuncionariosSupervisores()
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim consultaFuncionarios As DsFuncionario
        If drpCargoSupervisor.SelectedValue = "" Then
            Exit Sub
        End If
        Dim idCargo As Integer = CInt(drpCargoSupervisor.SelectedValue)
        consultaFuncionarios = servicio.ConsultarFuncionariosPorIdCargo(idCargo)

        drpFuncionarioSupervisor.DataSource = consultaFuncionarios
        drpFuncionarioSupervisor.DataTextField = consultaFuncionarios.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionarioSupervisor.DataValueField = consultaFuncionarios.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionarioSupervisor.DataBind()

        WebCambios.adicionaVacioADropDown(drpFuncionarioSupervisor)
        drpFuncionarioSupervisor.Visible = True
        lblFuncionarioSupervisor.Visible = True


    End Sub

    ''' <summary>
    ''' Loads the stored action and copies it into the form: description, detail grid, area, cargo
    ''' and funcionario selections, dates, the reminder flag and the alert list. An id of 0 in any
    ''' assignment field means unassigned and maps to an empty selection.
    ''' </summary>
    Protected Sub consultarAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer)
        Dim consulta As DsAccionMejoramientoBcp
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        consulta = servicio.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
        ' Uses the first row only. An id that returns no rows throws here, before the Try block.
        lblDescripcionAccion.Text = consulta.TblAccionMejoramientoBcp(0).descripcionAccion

        gvAcciones.DataSource = consulta
        gvAcciones.DataBind()
        gvAcciones.Visible = True

        Try
            If consulta.TblAccionMejoramientoBcp(0).idAreaEjecutora = 0 Then
                drpAreaOrgEjecutora.SelectedValue = ""
            Else
                drpAreaOrgEjecutora.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idAreaEjecutora
            End If
            If consulta.TblAccionMejoramientoBcp(0).idAreaSupervisora = 0 Then
                drpAreaOrgSupervisora.SelectedValue = ""
            Else
                drpAreaOrgSupervisora.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idAreaSupervisora
            End If

            If consulta.TblAccionMejoramientoBcp(0).idCargoSupervisor = 0 Then
                drpCargoSupervisor.SelectedValue = ""
            Else
                ' The supervising cargo list is bound from the already selected supervising area
                ' before the stored cargo is selected. The stored value then has items to match.
                cargarCargosSupervisores()
                drpCargoSupervisor.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idCargoSupervisor
                drpCargoSupervisor.Visible = True
                lblCargoSupervisor.Visible = True
            End If

            If consulta.TblAccionMejoramientoBcp(0).idCargoEjecutor = 0 Then
                drpCargoEjecutor.SelectedValue = ""
            Else
                ' The executing cargo and funcionario controls are made visible directly here. The
                ' cargo list is then refreshed from the selected executing area.
                drpCargoEjecutor.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idCargoEjecutor
                drpCargoEjecutor.Visible = True
                drpFuncionarioEjecutor.Visible = True
                lblEncargadoEjecutar.Visible = True

                cargarCargosEjecutores()
            End If

            If consulta.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor = 0 Then
                drpFuncionarioEjecutor.SelectedValue = ""
            Else
                ' Assigns the stored executing funcionario, then rebinds the funcionario list from
                ' the selected executing cargo.
                drpFuncionarioEjecutor.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor
                drpFuncionarioEjecutor.Visible = True
                lblFuncionarioEjecutor.Visible = True

                cargarFuncionariosEjecutores()
            End If

            If consulta.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor = 0 Then
                drpFuncionarioSupervisor.SelectedValue = ""
            Else
                ' Same sequence for the supervising funcionario, with the list rebound from
                ' drpCargoSupervisor.
                drpFuncionarioSupervisor.SelectedValue = consulta.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor
                drpFuncionarioSupervisor.Visible = True
                lblFuncionarioSupervisor.Visible = True

                cargarFuncionariosSupervisores()
            End If


            ' A null commitment date sets the flag to "True", so the next save asks the service to
            ' create a reminder. Once a commitment date is stored, reloading sets the flag to
            ' "False".
            If consulta.TblAccionMejoramientoBcp(0).IsfechaCompromisoNull = True Then
                txtFechaCompromiso.Text = ""
                lblDebeCrearRecordatorio.Text = "True"
            Else
                ' The date is converted to text implicitly, so the shown format follows the
                ' current culture. The date validators later check that format.
                txtFechaCompromiso.Text = consulta.TblAccionMejoramientoBcp(0).fechaCompromiso

                lblDebeCrearRecordatorio.Text = "False"
            End If

            If consulta.TblAccionMejoramientoBcp(0).IsfechaSeguimientoNull = True Then
                txtFechaDeSeguimiento.Text = ""
            Else
                txtFechaDeSeguimiento.Text = consulta.TblAccionMejoramientoBcp(0).fechaSeguimiento
            End If

            lblInfoGeneral.Visible = True
            gvAcciones.Visible = True
            lblEncargadoEjecutar.Visible = True
            lblEncargadoSupervisar.Visible = True
            ' Refreshes the alert grid for this action each time the action is loaded. A
            ' successful save and a deletion from the grid both trigger this.
            ConsultarRecordatoriosAsociados(idAccionMejoramientoBcp)



        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Shows the reminders linked to the action, or a localized "no alerts" message when the first
    ''' table of the result has no rows. Exactly one of the grid and the message ends up visible.
    ''' </summary>
    Protected Sub ConsultarRecordatoriosAsociados(ByVal idAccionMejoramientoBcp As Integer)
        Dim consultaAlertas As DsRecordatorioBcp
        Dim servicio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        consultaAlertas = servicio.ConsultarAlertasAsociadasAccionMejoramiento(idAccionMejoramientoBcp)

        If consultaAlertas.Tables(0).Rows.Count <= 0 Then
            gvAlertas.Visible = False
            ' The message comes from the global resource file "Idioma". String.Format with a
            ' single argument just returns that text.
            lblNoAlertas.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoAlerta"))
            lblNoAlertas.Visible = True

        Else
            gvAlertas.DataSource = consultaAlertas
            gvAlertas.DataBind()
            gvAlertas.Visible = True
            lblNoAlertas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Only reveals the calendar. The text box is filled later, when a date is picked in
    ''' cdFechaCompromiso_SelectionChanged.
    ''' </summary>
    Protected Sub btnSeleccionarFechaCompromiso_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSeleccionarFechaCompromiso.Click
        cdFechaCompromiso.Visible = True
        btnGuardar.Focus()
    End Sub

    Protected Sub btnSeleccionarFechaSeguimiento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSeleccionarFechaSeguimiento.Click
        cdFechaSeguimiento.Visible = True
        btnGuardar.Focus()
    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box through an implicit Date-to-String conversion, so
    ''' it uses the current culture's format. Then the calendar hides again.
    ''' </summary>
    Protected Sub cdFechaCompromiso_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cdFechaCompromiso.SelectionChanged
        txtFechaCompromiso.Text = cdFechaCompromiso.SelectedDate
        cdFechaCompromiso.Visible = False
        btnGuardar.Focus()
    End Sub

    ''' <summary>
    ''' Same as the commitment calendar, but for the follow-up date box.
    ''' </summary>
    Protected Sub cdFechaSeguimiento_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cdFechaSeguimiento.SelectionChanged
        txtFechaDeSeguimiento.Text = cdFechaSeguimiento.SelectedDate
        cdFechaSeguimiento.Visible = False
        btnGuardar.Focus()
    End Sub




    ''' <summary>
    ''' Rejects text that WebCambios.FechaSinHoraEsValida does not accept as a date without time,
    ''' and shows the format hint label. Empty boxes are caught again by the checks in
    ''' GuardarAccionMejoramiento.
    ''' </summary>
    Protected Sub cvValidadorFechaCompromiso_ServerValidate(ByVal source As Object, ByVal args As ServerValidateEventArgs) Handles cvValidadorFechaCompromiso.ServerValidate

        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            lblFormatoFechaCompromiso.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same format check for the follow-up date, with its own hint label.
    ''' </summary>
    Protected Sub cvFechaDeSeguimiento_ServerValidate(ByVal source As Object, ByVal args As ServerValidateEventArgs) Handles cvFechaDeSeguimiento.ServerValidate

        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            lblFechaDeSeguimiento.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Page.IsValid covers the required-field validators for both funcionarios and the two date
    ''' validators. Saving is skipped entirely when any of them fails.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            GuardarAccionMejoramiento()
        End If
    End Sub

    ''' <summary>
    ''' Checks are made in a fixed order: commitment date, follow-up date, supervising area,
    ''' executing area, then distinct funcionarios. The first failure is shown and the method
    ''' returns, so only one message appears per attempt. After that it builds a one-row dataset
    ''' from the form and sends it to the service.
    ''' </summary>
    Private Sub GuardarAccionMejoramiento()

        ' Each check builds a business exception holding one localized error, loads it into the
        ' error control and throws. The local Catch then only makes the control visible and leaves
        ' the method.
        If txtFechaCompromiso.Text = "" Then
            Try
                Dim exConRoles As New ExceptionLogicaNegocio
                Dim errorConRoles As New ErrorLogicaNegocio
                errorConRoles.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaCompromisoObligatoria"))
                exConRoles.agregarError(errorConRoles)
                ucErroresLN.llenarErrores(exConRoles)
                Throw exConRoles
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        If txtFechaDeSeguimiento.Text = "" Then
            Try
                Dim exConRoles As New ExceptionLogicaNegocio
                Dim errorConRoles As New ErrorLogicaNegocio
                errorConRoles.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaSeguimientoObligatoria"))
                exConRoles.agregarError(errorConRoles)
                ucErroresLN.llenarErrores(exConRoles)
                Throw exConRoles
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        If drpAreaOrgSupervisora.SelectedValue = "" Then
            Try
                Dim exConRoles As New ExceptionLogicaNegocio
                Dim errorConRoles As New ErrorLogicaNegocio
                errorConRoles.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaSupervisoraObligatoria"))
                exConRoles.agregarError(errorConRoles)
                ucErroresLN.llenarErrores(exConRoles)
                Throw exConRoles
            Catch ex As Exception
                ucErroresLN.Visible = True

                Exit Sub
            End Try
        End If

        If drpAreaOrgEjecutora.SelectedValue = "" Then
            Try
                Dim exConRoles As New ExceptionLogicaNegocio
                Dim errorConRoles As New ErrorLogicaNegocio
                errorConRoles.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaEjecutoraObligatoria"))
                exConRoles.agregarError(errorConRoles)
                ucErroresLN.llenarErrores(exConRoles)
                Throw exConRoles
            Catch ex As Exception
                ucErroresLN.Visible = True

                Exit Sub
            End Try
        End If

        ' Compares the raw selected values. Two empty selections also count as equal, so leaving
        ' both funcionarios blank fails here too. Choosing id "12" on both sides fails the same
        ' way.
        If drpFuncionarioEjecutor.SelectedValue = drpFuncionarioSupervisor.SelectedValue Then
            Try
                Dim exConRoles As New ExceptionLogicaNegocio
                Dim errorConRoles As New ErrorLogicaNegocio
                errorConRoles.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCamposFuncionarioIgual"))
                exConRoles.agregarError(errorConRoles)
                ucErroresLN.llenarErrores(exConRoles)
                Throw exConRoles
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        ' Builds a new row rather than editing a loaded one. Row 0 is therefore the row just
        ' added, and the service receives only the fields set below.
        Dim consulta As New DsAccionMejoramientoBcp
        consulta.TblAccionMejoramientoBcp.AddTblAccionMejoramientoBcpRow(consulta.TblAccionMejoramientoBcp.NewTblAccionMejoramientoBcpRow)
        ' The action id comes from the label, so this save always targets the action loaded on the
        ' first request.
        consulta.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)

        ' Each empty selection is sent as 0, the same value consultarAccionMejoramiento treats as
        ' unassigned. Both area lists are already known to be non-empty from the checks above.
        If drpAreaOrgSupervisora.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idAreaSupervisora = CInt(drpAreaOrgSupervisora.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idAreaSupervisora = 0
        End If

        If drpAreaOrgEjecutora.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idAreaEjecutora = CInt(drpAreaOrgEjecutora.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idAreaEjecutora = 0
        End If

        If drpFuncionarioEjecutor.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor = CInt(drpFuncionarioEjecutor.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idFuncionarioEjecutor = 0
        End If

        If drpCargoSupervisor.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idCargoSupervisor = CInt(drpCargoSupervisor.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idCargoSupervisor = 0
        End If


        If drpCargoEjecutor.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idCargoEjecutor = CInt(drpCargoEjecutor.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idCargoEjecutor = 0
        End If

        If drpFuncionarioSupervisor.SelectedValue <> "" Then
            consulta.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor = CInt(drpFuncionarioSupervisor.SelectedValue)
        Else
            consulta.TblAccionMejoramientoBcp(0).idFuncionarioSupervisor = 0
        End If


        ' CDate parses with the current culture. The validators have already checked these boxes,
        ' and the empty checks above guarantee text is present.
        consulta.TblAccionMejoramientoBcp(0).fechaSeguimiento = CDate(txtFechaDeSeguimiento.Text)
        consulta.TblAccionMejoramientoBcp(0).fechaCompromiso = CDate(txtFechaCompromiso.Text)

        ' Any text other than "True", including an empty label, sends False.
        If lblDebeCrearRecordatorio.Text = "True" Then
            consulta.TblAccionMejoramientoBcp(0).crearRecordatorio = True
        Else
            consulta.TblAccionMejoramientoBcp(0).crearRecordatorio = False
        End If

        consulta.TblAccionMejoramientoBcp(0).descripcionAccion = lblDescripcionAccion.Text

        Dim servicio As IMonitoreoBcp
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Try
            ' On success, Guardar and Cancelar hide and Volver shows, which ends editing on this
            ' page. The alert grid is then reloaded so a reminder created by the save appears.
            servicio.GuardarPlaneacionSeguimientoAccionMejoramientoBcp(consulta)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnGuardar.Visible = False
            ConsultarRecordatoriosAsociados(CInt(lblIdAccionMejoramientoBcp.Text))

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnGuardar.Visible = True
            btnVolver.Visible = False
        End Try
    End Sub


    ''' <summary>
    ''' Uses the fields restored in Page_Load, so the ids come from the labels set on the first
    ''' request.
    ''' </summary>
    Protected Sub btnAlertas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAlertas.Click
        Response.Redirect("EditarRecordatorioBcp.aspx?IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Goes back to the activity list for the same company.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarActividadesParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Redirects to whatever URL is kept in the session under paginaVolver.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' The command argument carries the reminder id. Editing redirects to the reminder page.
    ''' Deleting removes the reminder and then reloads the whole action, which rebuilds the alert
    ''' grid. That reload also resets the dropdowns, the dates and the reminder flag to their stored
    ''' values, discarding unsaved edits on the form.
    ''' </summary>
    Protected Sub gvAlertas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAlertas.RowCommand
        Dim serAlertas As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        If e.CommandName = "EDITARALERTA" Then
            Dim intIdRecordatorioBcp As Integer = CInt(e.CommandArgument)

            Response.Redirect("EditarRecordatorioBcp.aspx?IdAlertaBcp=" & intIdRecordatorioBcp & "&IdEmpresa=" & idEmpresa)
        ElseIf e.CommandName = "ELIMINARALERTA" Then
            Dim intIdRecordatorioBcp As Integer = CInt(e.CommandArgument)
            serAlertas.EliminarRecordatorio(intIdRecordatorioBcp)
            consultarAccionMejoramiento(CInt(lblIdAccionMejoramientoBcp.Text))

        End If
    End Sub

End Class
