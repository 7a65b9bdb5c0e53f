Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ConfiguracionFuncionariosAT
    Inherits BasePage

#Region "Atributos"

    ''' <summary>
    ''' Company id. On the first load it comes from the query string. On every request it is rebuilt
    ''' from lblIdEmpresa, because page fields start empty on each request. It is used in the return
    ''' and maintenance redirect URLs.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Study id. Like idEmpresa, it is rebuilt on every request from lblIdEstudio, which
    ''' cargarAccionTratamiento may overwrite with the study stored on the action.
    ''' </summary>
    Private idEstudio As Integer
    ''' <summary>
    ''' Treatment action id. It is only filled on the first load and in btnAlertas_Click. The other
    ''' handlers read lblIdAccionTratamiento directly, because this field is 0 on a postback.
    ''' </summary>
    Private idAccionTratamiento As Integer
    ''' <summary>
    ''' Plan type. The value 4 selects the preventive-plan labels and grid headers; any other value,
    ''' including 0 when nothing was set, selects the mitigation ones. It is kept in
    ''' ViewState("TipoPlan") and restored on postbacks.
    ''' </summary>
    Private tipoPlan As Integer
    Private idEstudioAmenaza As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer

#End Region

#Region "Método de carga de la pagina"
    ''' <summary>
    ''' Carga inicial de la página con los datos de la acción de tratamiento.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Hidden at the start of every request so errors from an earlier postback do not stay on
        ' screen. The load and save code shows it again when a business error occurs.
        Me.ucErroresLN.Visible = False

        If (Not IsPostBack) Then
            ' The label text survives postbacks and acts as the study id store.
            ' cargarAccionTratamiento can later replace it with the study recorded on the action
            ' itself.
            Me.lblIdEstudio.Text = Request("idEstudio")

            'CUANDO EL USUARIO DA CLICK SOBRE EDITAR EN LA GRILLA
            If Not IsNothing(Request("TipoPlan")) Then 'Tipo de Plan de mejoramiento
                ' This is the plan type sent by the caller. On this first load,
                ' cargarAccionTratamiento uses it for the grid headers and then replaces it with
                ' the type stored on the action's plan via ObtenerTipoPlan.
                tipoPlan = CInt(Request("TipoPlan"))
                ' Stored so postbacks can restore tipoPlan.
                ViewState("TipoPlan") = tipoPlan
            End If

            ' The company id is needed before anything else can be loaded.
            If Not IsNothing(Request("IdEmpresa")) Then 'ID de la empresa
                idEmpresa = CInt(Request("IdEmpresa"))
                Me.lblIdEmpresa.Text = CStr(idEmpresa)
                ' The area combos must be filled before cargarAccionTratamiento runs, because that
                ' method selects the action's saved areas in them.
                cargarCombos(idEmpresa)
            End If
            If Not IsNothing(Request("IdAccionTratamiento")) Then 'ID de la acción de tratamiento
                idAccionTratamiento = CInt(Request("IdAccionTratamiento"))
                ' Besides showing the action, this overwrites lblIdEstudio and lblIdEmpresa with
                ' the values stored on the action and sets tipoPlan from its plan.
                cargarAccionTratamiento(idAccionTratamiento)
            End If

            ' By this point tipoPlan may already be the plan's stored type rather than the
            ' query-string value. If neither was given it is 0, so the mitigation labels (step 7)
            ' are shown.
            If tipoPlan = 4 Then 'PLan preventivo
                lblPlanearSeguimiento.Visible = True
                lblRuta.Visible = True
                lblPasoEtapa4.Visible = True
            Else
                lblPlaneacionMejoramiento.Visible = True
                lblRutaSiete.Visible = True
                lblPasoEtapa7.Visible = True
            End If

            ' The labels are re-read here because cargarAccionTratamiento may have replaced the
            ' query-string values with the action's own company and study.
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
            idEstudio = CInt(Me.lblIdEstudio.Text)
            obtenerNombreEmpresaAndEstudio(idEstudio)
        End If

        ' This runs on every request, including postbacks, so the redirect handlers see the ids.
        ' The empty check skips the conversion when the label was never filled.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

        ' On a postback the field is restored from ViewState. CInt of a missing entry gives 0,
        ' which falls into the mitigation branch wherever tipoPlan is tested.
        If IsPostBack Then
            tipoPlan = CInt(ViewState("TipoPlan"))
        End If

    End Sub

    ''' <summary>
    ''' Consulta los datos de la empresa y del estudio identificados
    ''' por el idEstudio dado.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio
        Dim sistemaGestionRiesgoEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = sistemaGestionRiesgoEtapaUno.CargarEstudio(idEstudio)
        ' Only the first row of TblEstudio is read, so the study is expected to exist.
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Consulta las áreas organizacionales y las llena
    ''' en el correspondiente combo de la pagina
    ''' </summary>
    ''' <param name="idEmpresa">Indentificador de la empresa que se necesita</param>
    ''' <remarks></remarks>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)

        Dim configuracionElementos As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsAreaOrganizacional
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The same company areas feed both the supervising and the executing area combos.
        ds = configuracionEmpresa.ConsultarAreas(idEmpresa)

        'Encargado de supervisar
        Me.drpAreaOrgSupervisora.DataSource = ds
        Me.drpAreaOrgSupervisora.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        Me.drpAreaOrgSupervisora.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        Me.drpAreaOrgSupervisora.DataBind()
        ' An empty entry in these combos is what the rest of the page treats as "no selection".
        ' GuardarAccionTratamiento saves it as 0, and cargarAccionTratamiento maps 0 back to "".
        WebCambios.adicionaVacioADropDown(drpAreaOrgSupervisora)

        'combo de ejecutora y de este obtengo los cargos
        ds = configuracionEmpresa.ConsultarAreas(idEmpresa)
        Me.drpAreaOrgEjecutora.DataSource = ds
        Me.drpAreaOrgEjecutora.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        Me.drpAreaOrgEjecutora.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        Me.drpAreaOrgEjecutora.DataBind()
        WebCambios.adicionaVacioADropDown(drpAreaOrgEjecutora)

    End Sub

    ''' <summary>
    ''' Consulta los cargos del area organizacional seleccionada de la empresa y 
    ''' los llena en el combo respectivo de la pagina.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub cargarCargosEjecutores()
        ' Both dependent combos are cleared first so a new area never shows the cargos or
        ' funcionarios of the previously selected area. When the area is empty they stay empty.
        Me.drpCargoEjecutor.Items.Clear()
        Me.drpFuncionarioEjecutor.Items.Clear()
        If drpAreaOrgEjecutora.SelectedValue = "" Then
            Exit Sub
        End If
        Dim ds As DsCargo
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim idArea As Integer = CInt(drpAreaOrgEjecutora.SelectedValue)

        ds = configuracionEmpresa.ConsultarCargoPoridArea(idArea)
        ' The combo is bound and shown only when the area has cargos. Otherwise it remains empty
        ' and its visibility is left as it was.
        If ds.TblCargo.Rows.Count > 0 Then
            Me.drpCargoEjecutor.DataSource = ds
            Me.drpCargoEjecutor.DataTextField = ds.TblCargo.nombreCargoColumn.ColumnName
            Me.drpCargoEjecutor.DataValueField = ds.TblCargo.idCargoColumn.ColumnName
            Me.drpCargoEjecutor.DataBind()
            Me.drpCargoEjecutor.Visible = True
            Me.lblCargoEjecutor.Visible = True
            WebCambios.adicionaVacioADropDown(drpCargoEjecutor)
        End If

    End Sub

    ''' <summary>
    ''' Consulta los cargos del area organizacional seleccionada de la empresa y 
    ''' los llena en el combo respectivo de la pagina.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub cargarCargosSupervisores()

        Dim ds As DsCargo
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' The combo is rebound only when an area is selected. The combo and its label are made
        ' visible either way, so the user sees the cargo field even with no area chosen.
        If Me.drpAreaOrgSupervisora.SelectedValue <> "" Then
            Dim idArea As Integer = CInt(Me.drpAreaOrgSupervisora.SelectedValue)
            ds = configuracionEmpresa.ConsultarCargoPoridArea(idArea)
            Me.drpCargoSupervisor.DataSource = ds
            Me.drpCargoSupervisor.DataTextField = ds.TblCargo.nombreCargoColumn.ColumnName
            Me.drpCargoSupervisor.DataValueField = ds.TblCargo.idCargoColumn.ColumnName
            Me.drpCargoSupervisor.DataBind()
        End If
        Me.drpCargoSupervisor.Visible = True
        Me.lblCargoSupervisor.Visible = True
        WebCambios.adicionaVacioADropDown(drpCargoSupervisor)

    End Sub

    ''' <summary>
    ''' Consulta los funcionarios que tienen el cargo seleccionado y los llena en el combo respectivo.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub cargarFuncionariosEjecutores()

        Dim ds As DsFuncionario
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Funcionarios are loaded only for a selected cargo. With no cargo the combo keeps its
        ' current items, but the combo and label are still shown.
        If Me.drpCargoEjecutor.SelectedValue <> "" Then
            Dim idCargo As Integer = CInt(Me.drpCargoEjecutor.SelectedValue)
            ds = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargo)
            Me.drpFuncionarioEjecutor.DataSource = ds
            Me.drpFuncionarioEjecutor.DataTextField = ds.TblFuncionario.nombreFuncionarioColumn.ColumnName
            Me.drpFuncionarioEjecutor.DataValueField = ds.TblFuncionario.idFuncionarioColumn.ColumnName
            Me.drpFuncionarioEjecutor.DataBind()
            WebCambios.adicionaVacioADropDown(drpFuncionarioEjecutor)
        End If
        Me.drpFuncionarioEjecutor.Visible = True
        Me.lblFuncionarioEjecutor.Visible = True
    End Sub

    ''' <summary>
    ''' Consulta los funcionarios que tienen el cargo seleccionado y los llena en el combo respectivo.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub cargarFuncionariosSupervisores()

        Dim ds As DsFuncionario
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' This is the same rule as for executors, but applied to the supervising cargo and
        ' funcionario combos.
        If Me.drpCargoSupervisor.SelectedValue <> "" Then
            Dim idCargo As Integer = CInt(Me.drpCargoSupervisor.SelectedValue)
            ds = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargo)
            Me.drpFuncionarioSupervisor.DataSource = ds
            Me.drpFuncionarioSupervisor.DataTextField = ds.TblFuncionario.nombreFuncionarioColumn.ColumnName
            Me.drpFuncionarioSupervisor.DataValueField = ds.TblFuncionario.idFuncionarioColumn.ColumnName
            Me.drpFuncionarioSupervisor.DataBind()
            WebCambios.adicionaVacioADropDown(drpFuncionarioSupervisor)
        End If
        Me.drpFuncionarioSupervisor.Visible = True
        Me.lblFuncionarioSupervisor.Visible = True

    End Sub

    ''' <summary>
    ''' Consulta la acción de tratamiento dada para cargarla en la pagina.
    ''' </summary>
    ''' <param name="idAccionTratamiento">Identificador de la accion de tratamiento</param>
    ''' <remarks></remarks>
    Protected Sub cargarAccionTratamiento(ByVal idAccionTratamiento As Integer)

        Dim ds As DsAccionTratamiento
        Dim sistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ds = sistemaGestionRiesgoEtapaCuatro.CargarAccionTratamiento(idAccionTratamiento)
        ' The column headers below must be set before DataBind at the end of this block, or the
        ' grid renders the default headers.
        Me.gvAccionesTratamiento.DataSource = ds

        With Me.gvAccionesTratamiento
            ' Here tipoPlan is still the caller's value: the query string on the first load, or
            ' ViewState after deleting an alert. ObtenerTipoPlan only updates it at the end of
            ' this method. Columns 1 and 2 are the general and detailed description columns.
            If tipoPlan = 4 Then 'PLan preventivo
                Dim descripcionGeneralPreventivo As String = CType(Me.GetGlobalResourceObject("Idioma", "lblDescripcionAccionT"), String)
                Dim descripcionDetalladaPreventivo As String = CStr(Me.GetLocalResourceObject("lblDescripcionDetalladaAccionT"))
                .Columns(1).HeaderText = descripcionGeneralPreventivo
                .Columns(2).HeaderText = descripcionDetalladaPreventivo
            Else
                Dim descripcionGeneralMitigacion As String = CType(Me.GetGlobalResourceObject("Idioma", "lblDescripcionAccionM"), String)
                Dim descripcionDetalladaMitigacion As String = CStr(Me.GetLocalResourceObject("lblDescripcionDetalladaAccionM"))
                .Columns(1).HeaderText = descripcionGeneralMitigacion
                .Columns(2).HeaderText = descripcionDetalladaMitigacion
            End If
        End With

        gvAccionesTratamiento.DataBind()
        gvAccionesTratamiento.Visible = True

        ' Only row 0 is used. Its study, company and action ids replace whatever the labels held,
        ' so later saves and redirects use the action's own data.
        lblIdEstudio.Text = CStr(ds.TblAccionTratamiento(0).idEstudio)
        Me.lblIdEmpresa.Text = CStr(ds.TblAccionTratamiento(0).idEmpresa)
        Me.lblIdAccionTratamiento.Text = CStr(ds.TblAccionTratamiento(0).idAccionTratamiento)
        Me.lblDescripcionAccion.Text = ds.TblAccionTratamiento(0).descripcionAccion

        ' Only business-logic exceptions are caught here. They are shown in ucErroresLN, and the
        ' rest of the loading stops at the failing step.
        Try
            'Dropdownlist
            If ds.TblAccionTratamiento(0).idAreaEjecutora = 0 Then
                Me.drpAreaOrgEjecutora.SelectedValue = ""
            Else
                Me.drpAreaOrgEjecutora.SelectedValue = CStr(ds.TblAccionTratamiento(0).idAreaEjecutora)
            End If

            If ds.TblAccionTratamiento(0).idAreaSupervisora = 0 Then
                Me.drpAreaOrgSupervisora.SelectedValue = ""
            Else
                Me.drpAreaOrgSupervisora.SelectedValue = CStr(ds.TblAccionTratamiento(0).idAreaSupervisora)
            End If


            ' For a stored supervisor cargo, the cargos of the already selected supervising area
            ' are loaded first so the saved id can be selected in the combo.
            If ds.TblAccionTratamiento(0).idCargoSupervisor = 0 Then
                Me.drpCargoSupervisor.SelectedValue = ""
            Else
                cargarCargosSupervisores()
                Me.drpCargoSupervisor.SelectedValue = CStr(ds.TblAccionTratamiento(0).idCargoSupervisor)
                Me.drpCargoSupervisor.Visible = True
                Me.lblCargoSupervisor.Visible = True
            End If

            ' With no stored executor cargo, cargarFuncionariosEjecutores finds an empty cargo. It
            ' only reveals the funcionario combo and label.
            If ds.TblAccionTratamiento(0).idCargoEjecutor = 0 Then
                Me.drpCargoEjecutor.SelectedValue = ""
                cargarFuncionariosEjecutores()
            Else
                Me.drpCargoEjecutor.SelectedValue = CStr(ds.TblAccionTratamiento(0).idCargoEjecutor)
                Me.drpCargoEjecutor.Visible = True
                Me.drpFuncionarioEjecutor.Visible = True
                Me.lblEncargadoEjecutar.Visible = True
                cargarCargosEjecutores()
                cargarFuncionariosEjecutores()
            End If

            If ds.TblAccionTratamiento(0).idFuncionarioEjecutor = 0 Then
                Me.drpFuncionarioEjecutor.SelectedValue = ""
            Else
                Me.drpFuncionarioEjecutor.SelectedValue = CStr(ds.TblAccionTratamiento(0).idFuncionarioEjecutor)
                Me.drpFuncionarioEjecutor.Visible = True
                Me.lblFuncionarioEjecutor.Visible = True
            End If

            If ds.TblAccionTratamiento(0).idFuncionarioSupervisor = 0 Then
                Me.drpFuncionarioSupervisor.SelectedValue = ""
                cargarFuncionariosSupervisores()
            Else
                Me.drpFuncionarioSupervisor.SelectedValue = CStr(ds.TblAccionTratamiento(0).idFuncionarioSupervisor)
                Me.drpFuncionarioSupervisor.Visible = True
                Me.lblFuncionarioSupervisor.Visible = True
                cargarFuncionariosSupervisores()
            End If

            'Llena los textbox y edita el flag de crear recordatorio de la fecha compromiso en el formulario
            If ds.TblAccionTratamiento(0).IsfechaCompromisoNull Then
                Me.txtFechaCompromiso.Text = ""
                Me.lblDebeCrearRecordatorio.Text = "True"
            Else
                ' The stored date is shown as text. This text goes back through the date
                ' validators and CDate when the form is saved.
                Me.txtFechaCompromiso.Text = CStr(ds.TblAccionTratamiento(0).fechaCompromiso)
                Me.lblDebeCrearRecordatorio.Text = "False"
            End If

            If ds.TblAccionTratamiento(0).IsfechaSeguimientoNull Then
                Me.txtFechaDeSeguimiento.Text = ""
            Else
                Me.txtFechaDeSeguimiento.Text = CStr(ds.TblAccionTratamiento(0).fechaSeguimiento)
            End If

            ' These are shown here because the layout sections only make sense once an action has
            ' loaded.
            Me.lblInfoGeneral.Visible = True
            Me.gvAccionesTratamiento.Visible = True
            Me.lblEncargadoEjecutar.Visible = True
            Me.lblEncargadoSupervisar.Visible = True

            ' The alerts grid is refreshed for the same action.
            ConsultarAlertas(idAccionTratamiento)
            ' This replaces tipoPlan and ViewState with the type recorded on the action's general
            ' plan. The headers above were already set from the previous value.
            ObtenerTipoPlan(ds.TblAccionTratamiento(0).idPlanMejoramientoGeneral)
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the type of the given general plan from its first row and keeps it in both the field
    ''' and ViewState. Later postbacks, redirects and label choices then follow the plan's real
    ''' type.
    ''' </summary>
    Protected Sub ObtenerTipoPlan(ByVal idPlanMejoramientoGeneral As Integer)
        Dim ds As DsPlanMejoramientoGeneral
        Dim sistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ds = sistemaGestionRiesgoEtapaCuatro.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
        tipoPlan = ds.TblPlanMejoramientoGeneral(0).tipoPlan
        ViewState("TipoPlan") = tipoPlan
    End Sub

    ''' <summary>
    ''' Consulta las alertas de una accion de tratamiento
    ''' </summary>
    ''' <param name="idAccionTratamiento">Identificador de la accion de tratamiento</param>
    ''' <remarks></remarks>
    Protected Sub ConsultarAlertas(ByVal idAccionTratamiento As Integer)

        Dim ds As DsAlerta
        Dim sistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ds = sistemaGestionRiesgoEtapaCuatro.ConsultarAlertasPorAccionTratamiento(idAccionTratamiento)

        ' With no rows, the grid is hidden and the localized "no alerts" message is shown instead.
        ' Otherwise the grid is bound and the message hidden.
        If ds.Tables(0).Rows.Count <= 0 Then
            gvAlertas.Visible = False
            Me.lblNoAlertas.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblNoAlerta"), String))
            Me.lblNoAlertas.Visible = True
        Else
            Me.gvAlertas.DataSource = ds
            Me.gvAlertas.DataBind()
            Me.gvAlertas.Visible = True
            Me.lblNoAlertas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Consulta la existencia de un plan de mejoramiento general de una amenaza de un estudio dado.
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <param name="tipoPlan"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As Object

        Dim ds As DsPlanMejoramientoGeneral
        Dim sistemaGestionRiesgoEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' Only the first row is read, so a plan of this type is expected to exist for the study.
        ds = sistemaGestionRiesgoEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
        ' The id is kept in a label so it survives postbacks. The same text is returned, as a
        ' string inside an Object.
        Me.lblIdPlanMejoramientoGeneral.Text = CStr(ds.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral)

        Return Me.lblIdPlanMejoramientoGeneral.Text

    End Function

    ''' <summary>
    ''' Muestra los controles de la pagina.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub mostrarControles()
        ' Makes the area combos, date boxes and action buttons visible. The cargo and funcionario
        ' combos are not touched here, because their own load methods show them.
        Me.drpAreaOrgEjecutora.Visible = True
        Me.drpAreaOrgSupervisora.Visible = True
        Me.lblEncargados.Visible = True
        Me.lblConfiguracionAlertas.Visible = True
        Me.btnAlertas.Visible = True
        Me.lblEncargadoEjecutar.Visible = True
        Me.lblEncargadoSupervisar.Visible = True
        Me.btnGuardar.Visible = True
        Me.lblAreaOrgEjecutora.Visible = True
        Me.lblAreaOrgSupervisora.Visible = True
        Me.txtFechaCompromiso.Visible = True
        Me.txtFechaDeSeguimiento.Visible = True
    End Sub

#End Region

#Region "Eventos Click y Selección de RowCommand, SelectionChanged"
    ''' <summary>
    ''' Evento que envía valores al servidor del cliente.
    ''' Valida si la página fue validada. Y llama a la función de guardado.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' IsValid includes both custom date validators below, so nothing is saved while either
        ' date text fails to parse.
        If Me.Page.IsValid Then
            GuardarAccionTratamiento()
        End If
    End Sub

    ''' <summary>
    ''' Guarda los encargados y las fechas de la acción de tratamiento
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GuardarAccionTratamiento()

        'Validaciones de fecha compromiso y fecha de seguimiento
        If Me.txtFechaCompromiso.Text = "" Then
            ' The business exception is thrown and caught in this same block. The catch only
            ' reveals the already-filled error control and leaves the method, so nothing is saved.
            Try
                Dim exc As New ExceptionLogicaNegocio
                Dim err As New ErrorLogicaNegocio
                err.Descripcion = String.Format(CStr(Me.GetLocalResourceObject("lblFechaCompromisoObligatoria")))
                exc.agregarError(err)
                ucErroresLN.llenarErrores(exc)
                Throw exc
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        ' This check only runs when a commitment date exists. With both dates empty, only the
        ' commitment-date message appears.
        If Me.txtFechaDeSeguimiento.Text = "" Then
            Try
                Dim exc As New ExceptionLogicaNegocio
                Dim err As New ErrorLogicaNegocio
                err.Descripcion = String.Format(CStr(Me.GetLocalResourceObject("lblFechaSeguimientoObligatoria")))
                exc.agregarError(err)
                ucErroresLN.llenarErrores(exc)
                Throw exc
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' A new dataset with a single row carries the values to save. The row's id comes from the
        ' label filled when the action was loaded.
        Dim dsAccionTratamiento As New DsAccionTratamiento

        dsAccionTratamiento.TblAccionTratamiento.AddTblAccionTratamientoRow(dsAccionTratamiento.TblAccionTratamiento.NewTblAccionTratamientoRow)
        dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = CInt(Me.lblIdAccionTratamiento.Text)
        ' Each empty combo selection becomes 0, the same value cargarAccionTratamiento reads back
        ' as "none". Example: with no supervising funcionario chosen, idFuncionarioSupervisor is
        ' 0, and the next load selects the empty entry.
        If Me.drpAreaOrgEjecutora.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = CInt(Me.drpAreaOrgEjecutora.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = 0
        End If
        If Me.drpCargoEjecutor.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = CInt(Me.drpCargoEjecutor.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = 0
        End If
        If Me.drpFuncionarioEjecutor.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor = CInt(Me.drpFuncionarioEjecutor.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor = 0
        End If
        If Me.drpAreaOrgSupervisora.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaSupervisora = CInt(Me.drpAreaOrgSupervisora.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idAreaSupervisora = 0
        End If
        If Me.drpCargoSupervisor.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoSupervisor = CInt(Me.drpCargoSupervisor.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idCargoSupervisor = 0
        End If
        If Me.drpFuncionarioSupervisor.SelectedValue <> "" Then
            dsAccionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor = CInt(Me.drpFuncionarioSupervisor.SelectedValue)
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor = 0
        End If

        ' Both texts are already non-empty and have passed the date validators when this runs.
        dsAccionTratamiento.TblAccionTratamiento(0).fechaSeguimiento = CDate(Me.txtFechaDeSeguimiento.Text)
        dsAccionTratamiento.TblAccionTratamiento(0).fechaCompromiso = CDate(Me.txtFechaCompromiso.Text)
        ' The label text set at load time becomes the boolean the service receives.
        If Me.lblDebeCrearRecordatorio.Text = "True" Then
            dsAccionTratamiento.TblAccionTratamiento(0).crearRecordatorio = True
        Else
            dsAccionTratamiento.TblAccionTratamiento(0).crearRecordatorio = False
        End If

        ' The description is copied unchanged from the loaded action because the page does not
        ' edit it.
        dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion = Me.lblDescripcionAccion.Text

        Dim sistemaRiesgo As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' Llama la función del DAO para guardar la acción de tratamiento
        Try
            ' On success, saving and cancelling are hidden and only the back button remains. The
            ' alerts are then re-queried for the action.
            sistemaRiesgo.GuardarPlaneacionSeguimientoAccionTratamiento(dsAccionTratamiento)
            Me.lblExito.Text = String.Format(CType((Me.GetGlobalResourceObject("Idioma", "lblExito")), String))
            Me.ucErroresLN.Visible = False
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnGuardar.Visible = False

            ConsultarAlertas(CInt(Me.lblIdAccionTratamiento.Text))

        Catch exc As ExceptionLogicaNegocio
            ' On a business error the form stays editable: save and cancel are shown again and the
            ' back button is hidden.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exc)
            Me.btnCancelar.Visible = True
            Me.btnGuardar.Visible = True
            Me.btnVolver.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Metodo para Validar la fecha compromiso
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Protected Sub cvValidadorFechaCompromiso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFechaCompromiso.ServerValidate
        ' On failure this reveals the format message next to the commitment date. The result also
        ' feeds Page.IsValid, checked before saving.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            Me.lblFormatoFechaCompromiso.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Metodo para Validar la fecha seguimiento
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub cvFechaDeSeguimiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFechaDeSeguimiento.ServerValidate
        ' This is the same check as for the commitment date, applied to the follow-up date and its
        ' own message label.
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            Me.lblFechaDeSeguimiento.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Manipula los eventos generados en la grilla de alertas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvAlertas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAlertas.RowCommand

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' CommandArgument carries the alert id. Editing leaves for EditarAlertas.aspx with the
        ' alert id, plan type and study id.
        If e.CommandName = "EDITARALERTA" Then
            'permitir Editar
            Dim idAlerta As Integer = CInt(e.CommandArgument)
            Response.Redirect("EditarAlertas.aspx?IdAlerta=" & idAlerta & "&TipoPlan=" & tipoPlan & "&idEstudio=" & Me.lblIdEstudio.Text)
        ElseIf e.CommandName = "ELIMINARALERTA" Then
            'Elimina la alerta en la fila que se dio click
            Dim idAlerta As Integer = CInt(e.CommandArgument)
            ' After deleting, the whole action is reloaded. This reselects its combos and rebuilds
            ' the alerts grid, using the plan type restored from ViewState in Page_Load.
            sistemaGestionRiesgosEtapaCuatro.EliminarAlerta(idAlerta)
            cargarAccionTratamiento(CInt(Me.lblIdAccionTratamiento.Text))
        End If

    End Sub

    ''' <summary>
    ''' Evento del boton de configuracion de alertas que configura las alertas de una accion de tratamiento.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAlertas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlertas.Click

        ' Read from the label, because the field is not kept between requests.
        idAccionTratamiento = CInt(Me.lblIdAccionTratamiento.Text)

        ' Without an alert id, EditarAlertas.aspx receives the action id, plan type and study id
        ' instead.
        Response.Redirect("EditarAlertas.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&TipoPlan=" & tipoPlan & "&idEstudio=" & Me.lblIdEstudio.Text)

    End Sub

    ''' <summary>
    ''' Metodo del clic del botón volver  que dirige a la pagina de seleccionar acciones de tratamiento.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' These ids and the plan type were rebuilt in Page_Load from the labels and ViewState.
        Response.Redirect("PlanearSeguimientoAccionTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)

    End Sub

    ''' <summary>
    ''' Metodo del click del boton cancelar que dirige a la pagina anterior.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        'Redirige a la pagina de donde fue llamada.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    ''' <summary>
    ''' This handler has the same name as the parameterless loader. The call inside resolves to that
    ''' overload, not to itself. Focus then moves to the commitment date button.
    ''' </summary>
    Protected Sub cargarFuncionariosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoEjecutor.SelectedIndexChanged
        cargarFuncionariosEjecutores()
        btnSeleccionarFechaCompromiso.Focus()
    End Sub

    ''' <summary>
    ''' This reloads the supervising funcionarios when the supervising cargo changes.
    ''' </summary>
    Protected Sub cargarFuncionariosSupervisores(ByVal sender As Object, ByVal e As EventArgs) Handles drpCargoSupervisor.SelectedIndexChanged
        cargarFuncionariosSupervisores()
        btnSeleccionarFechaCompromiso.Focus()
    End Sub

    ''' <summary>
    ''' An executing-area change clears and reloads the executing cargos and funcionarios.
    ''' </summary>
    Protected Sub cargarCargosEjecutores(ByVal sender As Object, ByVal e As EventArgs) Handles drpAreaOrgEjecutora.SelectedIndexChanged
        cargarCargosEjecutores()
        btnSeleccionarFechaCompromiso.Focus()
    End Sub

    ''' <summary>
    ''' A supervising-area change rebinds the supervising cargos. The supervising funcionario combo
    ''' keeps its current items.
    ''' </summary>
    Protected Sub drpAreaOrgSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreaOrgSupervisora.SelectedIndexChanged
        cargarCargosSupervisores()
        btnSeleccionarFechaCompromiso.Focus()
    End Sub

    ''' <summary>
    ''' The calendar stays hidden until requested and is hidden again once a date is picked.
    ''' </summary>
    Protected Sub btnSeleccionarFechaCompromiso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFechaCompromiso.Click
        cdFechaCompromiso.Visible = True
        btnSeleccionarFechaCompromiso.Focus()
    End Sub

    Protected Sub btnSeleccionarFechaSeguimiento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSeleccionarFechaSeguimiento.Click
        cdFechaSeguimiento.Visible = True
        btnSeleccionarFechaSeguimiento.Focus()
    End Sub

    ''' <summary>
    ''' Captura fecha seleccionada en el calendario de fecha de compromiso
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub cdFechaCompromiso_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaCompromiso.SelectionChanged
        ' The picked date is written as text, so it goes through the same validators and CDate
        ' conversion as a typed date.
        Me.txtFechaCompromiso.Text = CStr(cdFechaCompromiso.SelectedDate)
        cdFechaCompromiso.Visible = False
    End Sub

    ''' <summary>
    ''' Captura fecha seleccionada en el calendario de fecha de Seguimiento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub cdFechaSeguimiento_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaSeguimiento.SelectionChanged
        ' This works the same way as the commitment calendar, writing into the follow-up date box.
        Me.txtFechaDeSeguimiento.Text = CStr(cdFechaSeguimiento.SelectedDate)
        cdFechaSeguimiento.Visible = False
    End Sub


    ''' <summary>
    ''' The maintenance pages receive the company id, plus this action's id under
    ''' ConfiguracionFuncionarios and the study id.
    ''' </summary>
    Protected Sub btnMantenimientoArea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoArea.Click
        Response.Redirect("..\Configuracion\ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & Me.lblIdAccionTratamiento.Text & "&idEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnMantenimientoCargo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoCargo.Click
        ' This uses the same query parameters as the area maintenance redirect, pointing to the
        ' cargo list.
        Response.Redirect("..\Configuracion\ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & Me.lblIdAccionTratamiento.Text & "&idEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnMantenimientoFuncionario_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoFuncionario.Click
        ' This uses the same query parameters again, pointing to the funcionario list.
        Response.Redirect("..\Configuracion\ListarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & Me.lblIdAccionTratamiento.Text & "&idEstudio=" & Me.lblIdEstudio.Text)
    End Sub

#End Region


End Class
