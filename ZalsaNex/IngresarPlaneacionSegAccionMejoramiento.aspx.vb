Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class IngresarPlaneacionSegAccionMejoramiento
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request. Page_Load fills it from the query on first load and, on
    ''' every request, from the hidden lblIdEmpresa label, because a page field does not keep its
    ''' value between postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Id of the company's current audit plan, taken from lblIdPlanAuditoria on each request. It
    ''' stays 0 when no current audit plan was found.
    ''' </summary>
    Dim idPlanAuditoria As Integer
    ''' <summary>
    ''' Id of the improvement action being planned, restored from lblIdAccionMejoramientoAuditoria
    ''' on each request. The alerts button builds its link from this field.
    ''' </summary>
    Dim idAccionMejoramientoAuditoria As Integer

#Region "Eventos"

    ''' <summary>
    ''' Evento que carga los datos en la parte inferior 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The business-error panel starts hidden on every request; only a failed check or a failed
        ' service call turns it on again.
        ucErroresLN.Visible = False
        ' Company data, combos and the stored action load only on the first request; postbacks
        ' keep them in view state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request(...) looks through the query string, form, cookies and server variables.
                ' The value is converted to Integer, so a non-numeric id fails here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' The plan id is copied only when a current audit exists. Otherwise
                ' idPlanAuditoria keeps its default of 0 until the label is read below.
                If consultarAuditoriaActual(idEmpresa) <> "" Then idPlanAuditoria = lblIdPlanAuditoria.Text
                ' The area combos must be filled before consultarAccionMejoramiento runs below,
                ' because that method selects stored values in them.
                cargarCombos(idEmpresa)
                
            End If

            ' The action is handled after the company block, so its stored area, cargo and
            ' funcionario ids can be matched against lists that are already bound.
            If Not IsNothing(Request("IdAccionMejoramientoAuditoria")) Then
                idAccionMejoramientoAuditoria = Request("IdAccionMejoramientoAuditoria")
                consultarAccionMejoramiento(idAccionMejoramientoAuditoria)
                lblIdAccionMejoramientoAuditoria.Text = idAccionMejoramientoAuditoria
            End If
        End If
        ' The labels act as the page's memory. Reading them on every request, postbacks included,
        ' lets the click handlers use the ids.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If lblIdAccionMejoramientoAuditoria.Text <> "" Then
            idAccionMejoramientoAuditoria = lblIdAccionMejoramientoAuditoria.Text
        End If
    End Sub

    ''' <summary>
    ''' Evento que carga el nombre de la empresa. 
    ''' </summary>
    ''' <param name="IdEmpresa">Parámetro de entrada</param>

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim empresa As DsEmpresa
        Dim configuracionEmpresa As IConfiguracionEmpresa
        ' The company service comes from the service locator. The result is taken to implement
        ' IConfiguracionEmpresa.
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so the company id must match at least one row. With no rows
        ' the index fails.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Evento que consulta de id de auditoria actual. 
    ''' </summary>

    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)

        Dim planeacionAuditoria As IPlaneacionAuditoria
        Dim dsAuditoria As DsPlanAuditoria
        planeacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        ' Asks the audit-planning service for the company's current audit. The second argument is
        ' passed as given.
        dsAuditoria = planeacionAuditoria.CargarAuditoriaActual(idEmpresa, 1)
        ' With no rows the label is left unchanged, so the function returns whatever the label
        ' already held.
        If dsAuditoria.TblPlanAuditoria.Count > 0 Then
            lblIdPlanAuditoria.Text = dsAuditoria.TblPlanAuditoria(0).idPlanAuditoria

        End If
        ' The return value is the label text, not the dataset. Page_Load only tests it against an
        ' empty string.
        Return lblIdPlanAuditoria.Text
    End Function

    ''' <summary>
    ''' Evento que carga los combos 
    ''' </summary>
    ''' <param name="idEmpresa">Parámetro de entrada</param>

    Private Sub cargarCombos(ByVal idEmpresa As Integer)

        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Both area combos list all of the company's areas. Each is bound to its own dataset from
        ' a separate service call.
        Dim areasEjecutora As DsAreaOrganizacional = configuracionEmpresa.ConsultarAreas(idEmpresa)
        drpAreaOrgSupervisora.DataSource = areasEjecutora
        drpAreaOrgSupervisora.DataTextField = areasEjecutora.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaOrgSupervisora.DataValueField = areasEjecutora.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreaOrgSupervisora.DataBind()
        ' The extra entry is added after DataBind, because binding replaces the list's items.
        ' Every check on this page treats an empty SelectedValue as "nothing chosen".
        WebCambios.adicionaVacioADropDown(drpAreaOrgSupervisora)

        ' A second, independent query feeds the executing-area combo. The two selections never
        ' share one data source.
        Dim areasOrg As DsAreaOrganizacional = configuracionEmpresa.ConsultarAreas(idEmpresa)
        drpAreaOrgEjecutora.DataSource = areasOrg
        drpAreaOrgEjecutora.DataTextField = areasOrg.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpAreaOrgEjecutora.DataValueField = areasOrg.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpAreaOrgEjecutora.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreaOrgEjecutora)

    End Sub
    ''' <summary>
    ''' Evento que carga los funcionarios ejecutores 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub cargarFuncionariosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoEjecutor.SelectedIndexChanged
        ' Changing the executor's cargo reloads the executor funcionarios. This is the last step
        ' of the area → cargo → funcionario chain.
        cargarFuncionariosEjecutores()
    End Sub

    ''' <summary>
    ''' Evento que carga los funcionarios supervisores 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub cargarFuncionariosSupervisores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoSupervisor.SelectedIndexChanged
        cargarFuncionariosSupervisores()
    End Sub

    ''' <summary>
    ''' Evento que carga los cargos ejecutores 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub cargarCargosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaOrgEjecutora.SelectedIndexChanged
        ' Picking an executing area reloads that area's cargos. The funcionario list is not
        ' cleared here.
        cargarCargosEjecutores()
    End Sub
    ''' <summary>
    ''' Evento que carga los cargos supervisores  
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub drpAreaOrgSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaOrgSupervisora.SelectedIndexChanged
        ' Mirrors the executor chain for the supervising side: a new area reloads its cargos.
        cargarCargosSupervisores()
    End Sub

    ''' <summary>
    ''' Evento que carga los cargos ejecutores 
    ''' </summary>

    Protected Sub cargarCargosEjecutores()

        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim configuracionEmpresaDS As DsCargo
        Dim idCargo As Integer

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Leaves the cargo list as it was when the empty area entry is chosen, so no service call
        ' is made with no id.
        If drpAreaOrgEjecutora.SelectedValue = "" Then Exit Sub
        ' Despite the variable's name, the value is the selected area's id. It is what
        ' ConsultarCargoPoridArea expects.
        idCargo = drpAreaOrgEjecutora.SelectedValue
        configuracionEmpresaDS = configuracionEmpresa.ConsultarCargoPoridArea(idCargo)
        drpCargoEjecutor.DataSource = configuracionEmpresaDS
        drpCargoEjecutor.DataTextField = configuracionEmpresaDS.TblCargo.nombreCargoColumn.ColumnName
        drpCargoEjecutor.DataValueField = configuracionEmpresaDS.TblCargo.idCargoColumn.ColumnName
        drpCargoEjecutor.DataBind()
        drpCargoEjecutor.Visible = True
        lblCargoEjecutor.Visible = True
        ' The empty entry is added after binding, as in cargarCombos, so the user can leave the
        ' cargo unselected.
        WebCambios.adicionaVacioADropDown(drpCargoEjecutor)
        ' Focus moves to the funcionario combo, which is the next field in the cascade.
        drpFuncionarioEjecutor.Focus()

    End Sub

    ''' <summary>
    ''' Evento que carga los cargos, para los funcionarios supervisores 
    ''' </summary>

    Protected Sub cargarCargosSupervisores()

        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim configuracionEmpresaDS As DsCargo
        Dim idCargo As Integer

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Same guard as on the executor side: with no supervising area chosen, the cargo list
        ' keeps its current items.
        If drpAreaOrgSupervisora.SelectedValue = "" Then Exit Sub
        idCargo = drpAreaOrgSupervisora.SelectedValue
        configuracionEmpresaDS = configuracionEmpresa.ConsultarCargoPoridArea(idCargo)
        drpCargoSupervisor.DataSource = configuracionEmpresaDS
        drpCargoSupervisor.DataTextField = configuracionEmpresaDS.TblCargo.nombreCargoColumn.ColumnName
        drpCargoSupervisor.DataValueField = configuracionEmpresaDS.TblCargo.idCargoColumn.ColumnName
        drpCargoSupervisor.DataBind()
        drpCargoSupervisor.Visible = True
        lblCargoSupervisor.Visible = True
        WebCambios.adicionaVacioADropDown(drpCargoSupervisor)
        ' Focus goes to the supervising funcionario combo once its cargo list is ready.
        drpFuncionarioSupervisor.Focus()

    End Sub

    ''' <summary>
    ''' Evento que carga los funcionarios ejecutores 
    ''' </summary>

    Protected Sub cargarFuncionariosEjecutores()

        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim configuracionEmpresaDS As DsFuncionario
        Dim idCargo As Integer

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' An empty cargo stops the reload, so the funcionario list keeps its previous items.
        If drpCargoEjecutor.SelectedValue = "" Then Exit Sub
        idCargo = drpCargoEjecutor.SelectedValue
        ' Funcionarios are looked up by the selected cargo's id, not by area.
        configuracionEmpresaDS = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargo)
        drpFuncionarioEjecutor.DataSource = configuracionEmpresaDS
        drpFuncionarioEjecutor.DataTextField = configuracionEmpresaDS.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataValueField = configuracionEmpresaDS.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataBind()
        ' Here the empty entry is added before the controls are shown. The save reads that empty
        ' value as "no executor".
        WebCambios.adicionaVacioADropDown(drpFuncionarioEjecutor)
        drpFuncionarioEjecutor.Visible = True
        lblFuncionarioEjecutor.Visible = True

    End Sub

    ''' <summary>
    ''' Evento que carga los funcionarios supervisores 
    ''' </summary>

    Protected Sub cargarFuncionariosSupervisores()

        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim configuracionEmpresaDS As DsFuncionario
        Dim idCargo As Integer

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        If drpCargoSupervisor.SelectedValue = "" Then Exit Sub
        idCargo = drpCargoSupervisor.SelectedValue
        configuracionEmpresaDS = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargo)
        drpFuncionarioSupervisor.DataSource = configuracionEmpresaDS
        drpFuncionarioSupervisor.DataTextField = configuracionEmpresaDS.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionarioSupervisor.DataValueField = configuracionEmpresaDS.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionarioSupervisor.DataBind()
        WebCambios.adicionaVacioADropDown(drpFuncionarioSupervisor)
        drpFuncionarioSupervisor.Visible = True
        lblFuncionarioSupervisor.Visible = True

    End Sub

    ''' <summary>
    ''' Evento que consulta la accion de mejoramiento 
    ''' </summary>
    ''' <param name="idAccionMejoramientoAuditoria">Parámetro de entrada</param>

    Protected Sub consultarAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer)

        Dim auditoriaSGR As IAuditoriaSGR
        Dim dsAccionMejoramiento As DsAccionMejoramientoCapitulo

        auditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Loads the action by id. Every value below is read from row 0 of the result.
        dsAccionMejoramiento = auditoriaSGR.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)
        ' This read sits outside the Try, so an action with no row is not caught by the
        ' ExceptionLogicaNegocio handler below.
        lblDescripcionAccion.Text = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).descripcionAccion
        gvAcciones.DataSource = dsAccionMejoramiento
        gvAcciones.DataBind()
        gvAcciones.Visible = True

        ' Each stored id is compared with Nothing, the default of its type. A match selects the
        ' empty entry; any other value selects the matching combo item.
        Try

            ' The areas are restored first because the cargo and funcionario lists below are
            ' loaded from the selected area and cargo.
            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaEjecutora = Nothing Then
                drpAreaOrgEjecutora.SelectedValue = ""
            Else
                drpAreaOrgEjecutora.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaEjecutora

            End If

            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaSupervisora = Nothing Then
                drpAreaOrgSupervisora.SelectedValue = ""
            Else
                drpAreaOrgSupervisora.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idAreaSupervisora

            End If

            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoSupervisor = Nothing Then
                drpCargoSupervisor.SelectedValue = ""
            Else
                ' The supervisor cargo list is rebuilt from the area just selected before the
                ' stored cargo is selected. A list control only accepts a SelectedValue that
                ' exists among its items.
                cargarCargosSupervisores()
                drpCargoSupervisor.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoSupervisor
                drpCargoSupervisor.Visible = True
                lblCargoSupervisor.Visible = True
            End If

            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoEjecutor = Nothing Then
                drpCargoEjecutor.SelectedValue = ""

            Else
                ' Selects the stored executor cargo and shows the executor controls, then rebinds
                ' the cargo list from the selected executing area.
                drpCargoEjecutor.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idCargoEjecutor
                drpCargoEjecutor.Visible = True
                drpFuncionarioEjecutor.Visible = True
                lblEncargadoEjecutar.Visible = True
                cargarCargosEjecutores()
            End If

            ' Selects the stored executor funcionario, then reloads the funcionario list from the
            ' selected executor cargo.
            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor = Nothing Then
                drpFuncionarioEjecutor.SelectedValue = ""
            Else
                drpFuncionarioEjecutor.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor
                drpFuncionarioEjecutor.Visible = True
                lblFuncionarioEjecutor.Visible = True
                cargarFuncionariosEjecutores()
            End If

            ' Same restore step for the supervising funcionario: select the stored id, show the
            ' controls, then reload from the supervisor cargo.
            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor = Nothing Then
                drpFuncionarioSupervisor.SelectedValue = ""
            Else
                drpFuncionarioSupervisor.SelectedValue = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor
                drpFuncionarioSupervisor.Visible = True
                lblFuncionarioSupervisor.Visible = True
                cargarFuncionariosSupervisores()
            End If

            ' A missing commitment date marks the action as still needing a reminder. The flag
            ' travels in lblDebeCrearRecordatorio as the text "True" or "False" until the save
            ' reads it.
            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).IsfechaCompromisoNull = True Then
                txtFechaCompromiso.Text = ""
                lblDebeCrearRecordatorio.Text = "True"
            Else

                ' The date is turned into text in the current culture's format. The server
                ' validators later check that same text.
                txtFechaCompromiso.Text = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).fechaCompromiso
                lblDebeCrearRecordatorio.Text = "False"
            End If
            If dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).IsfechaSeguimientoNull = True Then
                txtFechaDeSeguimiento.Text = ""
            Else
                txtFechaDeSeguimiento.Text = dsAccionMejoramiento.TblAccionMejoramientoCapitulo(0).fechaSeguimiento
            End If

            lblInfoGeneral.Visible = True

            gvAcciones.Visible = True
            lblEncargadoEjecutar.Visible = True
            lblEncargadoSupervisar.Visible = True

            ' Refreshes the alerts grid, so reopening the action also shows its reminders.
            ConsultarRecordatoriosAsociados(idAccionMejoramientoAuditoria)

        Catch ex As ExceptionLogicaNegocio

            ' Business exceptions from the service calls are shown in the error panel instead of
            ' being raised. The remaining fields keep whatever was set before the failure.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub
    ''' <summary>
    ''' Evento que consulta los recordatorios de auditoria 
    ''' </summary>
    ''' <param name="idAccionMejoramientoAuditoria">Parámetro de entrada</param>
    Protected Sub ConsultarRecordatoriosAsociados(ByVal idAccionMejoramientoAuditoria As Integer)

        Dim auditoriaSGR As IAuditoriaSGR
        Dim dsRecordatorios As DsRecordatorioAuditoria
        auditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Asks for the reminders linked to this action. Only the dataset's first table is
        ' inspected below.
        dsRecordatorios = auditoriaSGR.ConsultarRecordatoriosAsociadosAccionMejoramientoCumplNormas(idAccionMejoramientoAuditoria)

        ' With zero rows the grid is hidden and a localized message from the "Idioma" global
        ' resource file is shown. Otherwise the grid is bound and the message is hidden.
        If dsRecordatorios.Tables(0).Rows.Count <= 0 Then
            gvAlertas.Visible = False
            lblNoAlertas.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoAlerta"))
            lblNoAlertas.Visible = True
        Else
            gvAlertas.DataSource = dsRecordatorios
            gvAlertas.DataBind()
            gvAlertas.Visible = True
            lblNoAlertas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Evento que muestra el calendario de la fecha de Compromiso
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnSeleccionarFechaCompromiso_Click(sender As Object, e As EventArgs) Handles btnSeleccionarFechaCompromiso.Click
        ' Shows the calendar only. The date field changes when a day is picked in
        ' cdFechaCompromiso_SelectionChanged.
        cdFechaCompromiso.Visible = True
        btnGuardar.Focus()

    End Sub

    ''' <summary>
    ''' Evento que muestra el calendario de la fecha de Seguimiento
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnSeleccionarFechaSeguimiento_Click(sender As Object, e As EventArgs) Handles btnSeleccionarFechaSeguimiento.Click
        ' Shows the follow-up calendar. The date field changes when a day is picked in
        ' cdFechaSeguimiento_SelectionChanged.
        cdFechaSeguimiento.Visible = True
        btnGuardar.Focus()
    End Sub
    ''' <summary>
    ''' Evento que selecciona la fecha de compromiso 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>
    Protected Sub cdFechaCompromiso_SelectionChanged(sender As Object, e As EventArgs) Handles cdFechaCompromiso.SelectionChanged

        ' SelectedDate becomes text through implicit conversion, so the result carries the
        ' culture's date format and may include a time part. The calendar is hidden again once a
        ' day is chosen.
        txtFechaCompromiso.Text = cdFechaCompromiso.SelectedDate
        cdFechaCompromiso.Visible = False
        btnGuardar.Focus()

    End Sub

    ''' <summary>
    ''' Evento que selecciona la fecha de seguimiento
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub cdFechaSeguimiento_SelectionChanged(sender As Object, e As EventArgs) Handles cdFechaSeguimiento.SelectionChanged
        ' Same as the commitment calendar: write the picked date as text, hide the calendar, focus
        ' Save.
        txtFechaDeSeguimiento.Text = cdFechaSeguimiento.SelectedDate
        cdFechaSeguimiento.Visible = False
        btnGuardar.Focus()
    End Sub

    ''' <summary>
    ''' Evento que valida el formato de la fecha de Compromiso 
    ''' </summary>
    ''' <param name="source">Objeto del control</param>
    ''' <param name="args">Argumentos del evento</param>

    Protected Sub cvValidadorFechaCompromiso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFechaCompromiso.ServerValidate

        ' The format test is done by WebCambios.FechaSinHoraEsValida. A false result makes
        ' Page.IsValid false, which blocks btnGuardar_Click.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then

            ' The format label is only made visible here. This handler never hides it.
            lblFormatoFechaCompromiso.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Evento que valida el formato de la fecha de Seguimiento 
    ''' </summary>
    ''' <param name="source">Objeto del control</param>
    ''' <param name="args">Argumentos del evento</param>

    Protected Sub cvFechaDeSeguimiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFechaDeSeguimiento.ServerValidate

        ' Same check for the follow-up date, with its own label.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then

            lblFechaDeSeguimiento.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Evento que guarda la planeacion de Seguimiento y Mejoramiento 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' IsValid reflects the server validators above, so a bad date format stops the save before
        ' any business check runs.
        If Me.Page.IsValid Then
            GuardarAccionMejoramiento()
        End If

    End Sub

    ''' <summary>
    ''' Evento que guarda la planeacion y seguimiento de la acciones de mejoramiento 
    ''' </summary>
    Private Sub GuardarAccionMejoramiento()
        ' The required-field rules run one after another. Each builds an ExceptionLogicaNegocio
        ' with one localized message, hands it to the error control, then throws and catches it at
        ' once so the panel is shown and the method exits. Only the first broken rule is reported.
        If txtFechaCompromiso.Text = "" Then
            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaCompromisoObligatoria"))
                excepcion.agregarError(error1)
                ucErroresLN.llenarErrores(excepcion)
                ' The throw is caught by the Catch just below, never by a caller. Its only effect
                ' is to jump to the code that shows the panel and exits.
                Throw excepcion
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub

            End Try
        End If

        ' The follow-up date is required too. An empty field ends the save here.
        If txtFechaDeSeguimiento.Text = "" Then
            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaSeguimientoObligatoria"))
                excepcion.agregarError(error1)
                ucErroresLN.llenarErrores(excepcion)
                Throw excepcion
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub

            End Try
        End If

        ' The supervising area is required. Its empty entry comes from adicionaVacioADropDown.
        If drpAreaOrgSupervisora.SelectedValue = "" Then
            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaSupervisoraObligatoria"))
                excepcion.agregarError(error1)
                ucErroresLN.llenarErrores(excepcion)
                Throw excepcion

            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub

            End Try

        End If

        ' The executing area is required. It is checked after the supervising area, so if both are
        ' empty only the supervising message appears.
        If drpAreaOrgEjecutora.SelectedValue = "" Then
            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaEjecutoraObligatoria"))
                excepcion.agregarError(error1)
                ucErroresLN.llenarErrores(excepcion)
                Throw excepcion
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub

            End Try
        End If


        ' Executor and supervisor must be different people. Two empty selections compare equal
        ' too, so at least one funcionario must be chosen before the save goes on.
        If drpFuncionarioEjecutor.SelectedValue = drpFuncionarioSupervisor.SelectedValue Then
            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCamposFuncionarioIgual"))
                excepcion.agregarError(error1)
                ucErroresLN.llenarErrores(excepcion)
                Throw excepcion
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub

            End Try
        End If


        ' Builds a fresh one-row dataset rather than editing the loaded one. The service receives
        ' only the values gathered from the form.
        Dim DsAccionMejCumplNorma As New DsAccionMejoramientoCapitulo
        DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo.AddTblAccionMejoramientoCapituloRow(DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo.NewTblAccionMejoramientoCapituloRow)
        ' The action id comes from the hidden label, which keeps it across postbacks.
        DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria = lblIdAccionMejoramientoAuditoria.Text
        If drpAreaOrgSupervisora.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idAreaSupervisora = drpAreaOrgSupervisora.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idAreaSupervisora = Nothing
        End If
        If drpAreaOrgEjecutora.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idAreaEjecutora = drpAreaOrgEjecutora.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idAreaEjecutora = Nothing
        End If

        ' Each optional id follows the same rule: the selected value when one is chosen, otherwise
        ' Nothing, the default of the column's type.
        If drpFuncionarioEjecutor.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor = drpFuncionarioEjecutor.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idFuncionarioEjecutor = Nothing
        End If

        If drpCargoSupervisor.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idCargoSupervisor = drpCargoSupervisor.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idCargoSupervisor = Nothing
        End If

        If drpCargoEjecutor.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idCargoEjecutor = drpCargoEjecutor.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idCargoEjecutor = Nothing
        End If
        If drpFuncionarioSupervisor.SelectedValue <> "" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor = drpFuncionarioSupervisor.SelectedValue
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).idFuncionarioSupervisor = Nothing
        End If

        ' Both dates are assigned from text and converted to the columns' types. The server
        ' validators have already checked their format.
        DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).fechaSeguimiento = txtFechaDeSeguimiento.Text
        DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).fechaCompromiso = txtFechaCompromiso.Text
        ' The reminder flag becomes True only for the text "True", which is set when the loaded
        ' action had no commitment date. Any other text gives False.
        If lblDebeCrearRecordatorio.Text = "True" Then
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).crearRecordatorio = True
        Else
            DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).crearRecordatorio = False
        End If
        DsAccionMejCumplNorma.TblAccionMejoramientoCapitulo(0).descripcionAccion = lblDescripcionAccion.Text

        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            ' Saves planning and follow-up data in one service call. The success branch runs only
            ' if the call does not throw.
            auditoriaSGR.GuardarPlaneacionSeguimientoAccionMejoramientoCumplNorma(DsAccionMejCumplNorma)

            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            ' After a successful save only Back stays available, so the same data cannot be saved
            ' twice from this view.
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnGuardar.Visible = False
            ' Reloads the reminders, since the save may have created one when the reminder flag
            ' was True.
            ConsultarRecordatoriosAsociados(lblIdAccionMejoramientoAuditoria.Text)
        Catch ex As ExceptionLogicaNegocio
            ' On a business error the panel lists the errors, and Save and Cancel come back so the
            ' user can correct the data and try again.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnCancelar.Visible = True
            btnGuardar.Visible = True
            btnVolver.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Evento que crea alertas 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnAlertas_Click(sender As Object, e As EventArgs) Handles btnAlertas.Click
        ' The alerts editor receives the action and company ids restored in Page_Load. With empty
        ' labels, both values are 0.
        Response.Redirect("EditarRecordatorioAuditoria.aspx?IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Evento que redirecciona a la página anterior
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Back returns to the chapter list for this company and plan, with the plan id taken
        ' straight from its label.
        Response.Redirect("ListarCapitulosParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

    ''' <summary>
    ''' Evento de cancelar 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Cancel goes to whatever address is stored under the "paginaVolver" session key.
        Response.Redirect(Session("paginaVolver"))
    End Sub
    ''' <summary>
    ''' Evento de grilla de recordatorios 
    ''' </summary>
    ''' <param name="sender">Objeto del control</param>
    ''' <param name="e">Argumentos del evento</param>

    Protected Sub gvAlertas_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvAlertas.RowCommand
        Dim auditoriaSGR As IAuditoriaSGR
        auditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' The command names must match the ones set on the grid's buttons. Any other command does
        ' nothing.
        If e.CommandName = "EDITARALERTA" Then
            ' CommandArgument is converted to Integer. Editing opens the reminder editor with that
            ' id and the company id.
            Dim idRecordatorioAuditoria As Integer = e.CommandArgument
            Response.Redirect("EditarRecordatorioAuditoria.aspx?IdRecordatorioAuditoria=" & idRecordatorioAuditoria & "&IdEmpresa=" & idEmpresa)
        ElseIf e.CommandName = "ELIMINARALERTA" Then
            Dim idRecordatorio As Integer = e.CommandArgument
            ' Deletes the reminder through the audit service obtained at the top of this handler.
            auditoriaSGR.EliminarRecordatorioAccionMejCumplNormas(idRecordatorio)
            ' After a delete, the whole action is reloaded, not just the grid. This rebinds the
            ' combos and dates and refreshes the alerts list through
            ' ConsultarRecordatoriosAsociados.
            consultarAccionMejoramiento(lblIdAccionMejoramientoAuditoria.Text)
        End If

    End Sub

#End Region

End Class
