Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class EditarPlanSeguimientoAmenazaCumplControles
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request. Page fields start at zero on every request, so Page_Load
    ''' rebuilds this value from lblIdEmpresa, which keeps it in view state across postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAccionTratamiento As Integer
    Private tipoPlan As Integer

    Private idEstudioAmenaza As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer

    ''' <summary>
    ''' Audit plan id. Like idEmpresa, it is restored from lblIdPlanAuditoria on each request and is
    ''' used only to build the query strings of the navigation redirects.
    ''' </summary>
    Private idPlanAuditoria As Integer

    ''' <summary>
    ''' On the first request, query string values feed hidden labels, and the labels are then the
    ''' page's memory across postbacks. Each Request value is assigned to an Integer, so it must be
    ''' numeric when present.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'oculta el tag de error de logica de negocio
        Me.ucErroresLN.Visible = False

        ' Only the first GET fills the lists and loads the action. On postbacks the controls keep
        ' their items and selections through view state, so reloading here would overwrite what
        ' the user picked.
        If Not IsPostBack Then

            'carga la empresa
            If Not IsNothing(Request("IdEmpresa")) Then

                idEmpresa = Request("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' The area lists must be filled before cargarAccionTratamiento runs further down,
                ' because that method selects the stored area ids in these lists.
                cargarCombos(idEmpresa)
            End If

            'carga el plan de auditoria
            If Not IsNothing(Request("IdPlanAuditoria")) Then

                idPlanAuditoria = Request("IdPlanAuditoria")
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria

            End If

            'carga la accion de tratamiento
            If Not IsNothing(Request("IdAccionTratamiento")) Then

                idAccionTratamiento = Request("IdAccionTratamiento")
                ' Loads the action, selects its areas, positions and officials, and lists its
                ' alerts. It also overwrites lblIdEmpresa with the company stored on the action
                ' row.
                cargarAccionTratamiento(idAccionTratamiento)

            End If
        End If

        ' carga los identificadores en variables locales
        If Me.lblIdEmpresa.Text <> "" Then
            ' Runs on every request, postbacks included. Click handlers such as btnAlertas_Click
            ' read the idEmpresa field, which would otherwise stay 0 after a postback.
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows the company name taken from the first row returned for the id. A company with no row
    ''' makes the index 0 access throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        'Obtener la empresa
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Typed dataset; only its first row in tblEmpresa is read.
        Dim datosEmpresaPlanDeMejoramiento As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        'Mostrar informacion del plan de mejoramiento
        Me.lblNombreEmpresa.Text = datosEmpresaPlanDeMejoramiento.tblEmpresa(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Carga los combos al inicio de la página
    ''' </summary>
    Private Sub cargarCombos(ByVal idEmpresa As Integer)
        ' carga los cargos ejecutores
        Dim configuracionSGR As IConfiguracionElementoSGR
        configuracionSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'carga Area Supervisora
        Dim oConsulta As DsAreaOrganizacional
        ' Both area lists get their own query result with the same content: every area of the
        ' company, shown by name and valued by area id.
        oConsulta = configuracionEmpresa.ConsultarAreas(idEmpresa)
        Me.drpAreaOrgSupervisora.DataSource = oConsulta
        Me.drpAreaOrgSupervisora.DataTextField = oConsulta.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        Me.drpAreaOrgSupervisora.DataValueField = oConsulta.TblAreaOrganizacional.idAreaColumn.ColumnName
        Me.drpAreaOrgSupervisora.DataBind()
        ' Called after DataBind, because DataBind replaces the list's items. Elsewhere the page
        ' treats a SelectedValue of "" as "no selection".
        WebCambios.adicionaVacioADropDown(Me.drpAreaOrgSupervisora)


        'Carga Area Ejecutora
        Dim oConsultaEjecutora As DsAreaOrganizacional
        oConsultaEjecutora = configuracionEmpresa.ConsultarAreas(idEmpresa)
        Me.drpAreaOrgEjecutora.DataSource = oConsultaEjecutora
        Me.drpAreaOrgEjecutora.DataTextField = oConsultaEjecutora.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        Me.drpAreaOrgEjecutora.DataValueField = oConsultaEjecutora.TblAreaOrganizacional.idAreaColumn.ColumnName
        Me.drpAreaOrgEjecutora.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpAreaOrgEjecutora)

    End Sub

    ''' <summary>
    ''' First step of the executor cascade, area to position to official. It fills the position list
    ''' for the area selected in drpAreaOrgEjecutora and then makes the list visible.
    ''' </summary>
    Protected Sub cargarCargosEjecutores()

        ' carga los cargos de acuerdo al idAreaEjecutora 
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'carga los cargos ejecutores

        Dim oConsultaCargos As DsCargo

        ' No selected area becomes 0 before the service call. For example, SelectedValue "" gives
        ' 0, and "7" gives 7.
        Dim idAreaEjecutora As Integer = If(drpAreaOrgEjecutora.SelectedValue = "", 0, CInt(drpAreaOrgEjecutora.SelectedValue))
        oConsultaCargos = configuracionEmpresa.ConsultarCargoPoridArea(idAreaEjecutora)

        drpCargoEjecutor.DataSource = oConsultaCargos
        drpCargoEjecutor.DataTextField = oConsultaCargos.TblCargo.nombreCargoColumn.ColumnName
        drpCargoEjecutor.DataValueField = oConsultaCargos.TblCargo.idCargoColumn.ColumnName
        drpCargoEjecutor.DataBind()
        drpCargoEjecutor.Visible = True
        lblCargoEjecutor.Visible = True
        ' Added after binding, so the position list also carries the entry the save step reads as
        ' "" and stores as 0.
        WebCambios.adicionaVacioADropDown(drpCargoEjecutor)
    End Sub

    ''' <summary>
    ''' Same cascade as cargarCargosEjecutores, for the supervising area and position lists.
    ''' </summary>
    Protected Sub cargarCargosSupervisores()

        ' carga los cargos de acuerdo al idAreaSupervisora
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)


        'carga los cargos supervisores
        Dim oConsultaCargos As DsCargo

        ' An empty area selection is sent as id 0, the same convention the save step uses for
        ' missing ids.
        Dim idAreaSupervisora As Integer = If(drpAreaOrgSupervisora.SelectedValue = "", 0, CInt(drpAreaOrgSupervisora.SelectedValue))
        oConsultaCargos = configuracionEmpresa.ConsultarCargoPoridArea(idAreaSupervisora)

        drpCargoSupervisor.DataSource = oConsultaCargos
        drpCargoSupervisor.DataTextField = oConsultaCargos.TblCargo.nombreCargoColumn.ColumnName
        drpCargoSupervisor.DataValueField = oConsultaCargos.TblCargo.idCargoColumn.ColumnName
        drpCargoSupervisor.DataBind()
        drpCargoSupervisor.Visible = True
        lblCargoSupervisor.Visible = True
        WebCambios.adicionaVacioADropDown(drpCargoSupervisor)
    End Sub


    ''' <summary>
    ''' Fills the executor official list from the position selected in drpCargoEjecutor.
    ''' cargarAccionTratamiento calls it once the position selection is in place, and so does the
    ''' position change handler.
    ''' </summary>
    Protected Sub cargarFuncionariosEjecutores()
        ' carga los funcionarios de acuerdo al idCargoEjecutor
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Carga los funcionarios ejecutores
        Dim oConsultaFuncionario As DsFuncionario
        Dim idCargoEjecutor As Integer
        ' "" becomes 0; otherwise the selected position id is parsed as an integer.
        idCargoEjecutor = If(drpCargoEjecutor.SelectedValue = "", 0, CInt(drpCargoEjecutor.SelectedValue))
        oConsultaFuncionario = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargoEjecutor)
        drpFuncionarioEjecutor.DataSource = oConsultaFuncionario
        drpFuncionarioEjecutor.DataTextField = oConsultaFuncionario.TblFuncionario.nombreFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataValueField = oConsultaFuncionario.TblFuncionario.idFuncionarioColumn.ColumnName
        drpFuncionarioEjecutor.DataBind()
        WebCambios.adicionaVacioADropDown(drpFuncionarioEjecutor)
        drpFuncionarioEjecutor.Visible = True
        lblFuncionarioEjecutor.Visible = True
    End Sub

    ''' <summary>
    ''' Fills the supervising official list from the position selected in drpCargoSupervisor. It
    ''' mirrors cargarFuncionariosEjecutores.
    ''' </summary>
    Protected Sub cargarFuncionariosSupervisores()
        ' carga los funcionarios de acuerdo al idCargoSupervisor
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Carga los funcionarios supervisores
        Dim oConsultaFuncionario As DsFuncionario
        Dim idCargoSupervisor As Integer
        idCargoSupervisor = If(Me.drpCargoSupervisor.SelectedValue = "", 0, CInt(Me.drpCargoSupervisor.SelectedValue))
        oConsultaFuncionario = configuracionEmpresa.ConsultarFuncionariosPorIdCargo(idCargoSupervisor)
        Me.drpFuncionarioSupervisor.DataSource = oConsultaFuncionario
        Me.drpFuncionarioSupervisor.DataTextField = oConsultaFuncionario.TblFuncionario.nombreFuncionarioColumn.ColumnName
        Me.drpFuncionarioSupervisor.DataValueField = oConsultaFuncionario.TblFuncionario.idFuncionarioColumn.ColumnName
        Me.drpFuncionarioSupervisor.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpFuncionarioSupervisor)
        Me.drpFuncionarioSupervisor.Visible = True
        Me.lblFuncionarioSupervisor.Visible = True
    End Sub

    ''' <summary>
    ''' Loads one treatment action. Its first row fills the read-only grid, the id and description
    ''' labels, the six selection lists, the two date boxes and the reminder flag, and then the
    ''' alert grid is loaded. The row accesses before the Try run unguarded: an empty result throws,
    ''' and it is not caught here.
    ''' </summary>
    Protected Sub cargarAccionTratamiento(ByVal idAccionTratamiento As Integer) 'carga la accion de tratamiento
        'llamar servicio que devuelve acciones de tratamiento(IdAccionTratamiento)
        Dim serviciosSGR As ISistemaGestionRiesgosEtapaCuatro
        serviciosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim resultadoAccionTratamiento As DsAccionTratamiento
        resultadoAccionTratamiento = serviciosSGR.CargarAccionTratamiento(idAccionTratamiento)
        Me.gvAccionesTratamiento.DataSource = resultadoAccionTratamiento
        Me.gvAccionesTratamiento.DataBind()
        Me.gvAccionesTratamiento.Visible = True

        ' carga los identificadores en las etiquetas
        Me.lblIdEmpresa.Text = resultadoAccionTratamiento.TblAccionTratamiento(0).idEmpresa
        ' These labels round-trip the action id and its description to GuardarAccionTratamiento,
        ' which copies them back into the saved row.
        Me.lblIdAccionTratamiento.Text = resultadoAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento
        Me.lblDescripcionAccion.Text = resultadoAccionTratamiento.TblAccionTratamiento(0).descripcionAccion

        ' Only business-logic exceptions are caught and shown in ucErroresLN. Any other exception
        ' leaves this method.
        Try
            'Carga los valores en los controles de lectura escritura

            'manejo de que idAreaEjecutora = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = 0 Then
                Me.drpAreaOrgEjecutora.SelectedValue = ""
            Else
                ' The area list was bound by cargarCombos on first load, so the stored area id can
                ' be selected directly.
                Me.drpAreaOrgEjecutora.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idAreaEjecutora
            End If

            'manejo de que idAreaSupervisora = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idAreaSupervisora = 0 Then
                Me.drpAreaOrgSupervisora.SelectedValue = ""
            Else
                Me.drpAreaOrgSupervisora.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idAreaSupervisora
            End If


            'manejo de que idCargoSupervisor = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idCargoSupervisor = 0 Then
                Me.drpCargoSupervisor.SelectedValue = ""
            Else
                ' The selection is set before cargarCargosSupervisores binds the list. When the
                ' list is still empty, ASP.NET keeps the value and applies it during DataBind. The
                ' binding itself uses the supervising area chosen just above.
                Me.drpCargoSupervisor.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idCargoSupervisor
                Me.drpCargoSupervisor.Visible = True
                Me.lblCargoSupervisor.Visible = True
                cargarCargosSupervisores()
            End If


            'manejo de que idCargoEjecutor = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = 0 Then
                Me.drpCargoEjecutor.SelectedValue = ""
            Else
                ' Order matters: the executor area was selected above, cargarCargosEjecutores
                ' binds positions for that area and applies this position, and
                ' cargarFuncionariosEjecutores then loads officials for that position.
                Me.drpCargoEjecutor.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idCargoEjecutor
                Me.drpCargoEjecutor.Visible = True
                Me.drpFuncionarioEjecutor.Visible = True
                Me.lblEncargadoEjecutar.Visible = True
                cargarCargosEjecutores()
                cargarFuncionariosEjecutores()
            End If


            'manejo de que idFuncionarioEjecutor = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor = 0 Then
                Me.drpFuncionarioEjecutor.SelectedValue = ""
            Else
                ' The official is selected, and the official list is bound again with the executor
                ' position chosen above, so the selection is applied to the freshly loaded items.
                Me.drpFuncionarioEjecutor.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor
                Me.drpFuncionarioEjecutor.Visible = True
                Me.lblFuncionarioEjecutor.Visible = True
                cargarFuncionariosEjecutores()

            End If

            'manejo de que idFuncionarioSupervisor = 0 (NULL)
            If resultadoAccionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor = 0 Then
                Me.drpFuncionarioSupervisor.SelectedValue = ""
            Else

                ' This relies on drpCargoSupervisor already holding the stored position, because
                ' cargarFuncionariosSupervisores reads that selection to pick the officials to
                ' load.
                Me.drpFuncionarioSupervisor.SelectedValue = resultadoAccionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor
                Me.drpFuncionarioSupervisor.Visible = True
                Me.lblFuncionarioSupervisor.Visible = True
                cargarFuncionariosSupervisores()

            End If

            'manejo de que fechaCompromiso es null 
            If resultadoAccionTratamiento.TblAccionTratamiento(0).IsfechaCompromisoNull Then
                Me.txtFechaCompromiso.Text = ""
                Me.lblDebeCrearRecordatorio.Text = "True"
            Else
                ' The Date is converted to text with the current culture's format. The save step
                ' parses the text back with the same conversion.
                Me.txtFechaCompromiso.Text = resultadoAccionTratamiento.TblAccionTratamiento(0).fechaCompromiso
                Me.lblDebeCrearRecordatorio.Text = "False"
            End If


            'manejo de que fechaSeguimiento es null 
            If resultadoAccionTratamiento.TblAccionTratamiento(0).IsfechaSeguimientoNull Then
                Me.txtFechaDeSeguimiento.Text = ""
            Else
                Me.txtFechaDeSeguimiento.Text = resultadoAccionTratamiento.TblAccionTratamiento(0).fechaSeguimiento
            End If

            Me.lblInfoGeneral.Visible = True
            Me.gvAccionesTratamiento.Visible = True
            Me.lblEncargadoEjecutar.Visible = True
            Me.lblEncargadoSupervisar.Visible = True

            ' Lists the alerts after the action data is shown; ConsultarAlertas is also called
            ' again after a save.
            ConsultarAlertas(idAccionTratamiento)

        Catch oEx As ExceptionLogicaNegocio
                Me.ucErroresLN.Visible = True
                Me.ucErroresLN.llenarErrores(oEx)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the alert grid for the given action. When the first table has no rows, the grid is
    ''' hidden and a localized "no alerts" message is shown instead.
    ''' </summary>
    Protected Sub ConsultarAlertas(ByVal idAccionTratamiento As Integer)
        Dim servicios As ISistemaGestionRiesgosEtapaCuatro
        servicios = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim resultado As DsAlerta

        resultado = servicios.ConsultarAlertasPorAccionTratamiento(idAccionTratamiento)

        'borra los datos de la grilla de alertas
        If resultado.Tables(0).Rows.Count <= 0 Then
            Me.gvAlertas.Visible = False
            Me.lblNoAlertas.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoAlerta"))
            Me.lblNoAlertas.Visible = True
        Else
            Me.gvAlertas.DataSource = resultado
            Me.gvAlertas.DataBind()
            Me.gvAlertas.Visible = True
            Me.lblNoAlertas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Page.IsValid already includes the two date validators below, which ASP.NET runs on postback
    ''' before this click handler.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            GuardarAccionTratamiento()
        End If
    End Sub


    ''' <summary>
    ''' Saves the planning fields of the current action. It runs checks in a fixed order, builds a
    ''' one-row typed dataset from the controls, sends it to the service, and updates the buttons
    ''' and alert grid based on the outcome.
    ''' </summary>
    Private Sub GuardarAccionTratamiento() 'guarda la accion de tratamiento

        'valida que los valores obligatorios fueron capturados
        If Me.txtFechaCompromiso.Text = "" Then
            ' Each check builds a business exception with one localized error, fills ucErroresLN
            ' and throws. The catch right below only makes the control visible and exits, so just
            ' the first failing check is reported. Example: with both dates empty, only the
            ' commitment date message appears.
            Try
                ' crear error
                Dim ole As New ExceptionLogicaNegocio()
                Dim oError As New ErrorLogicaNegocio()
                oError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaCompromisoObligatoria"))
                ole.agregarError(oError)
                Me.ucErroresLN.llenarErrores(ole)
                Throw ole
            Catch ex As Exception
                Me.ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If


        'valida que los valores obligatorios fueron capturados
        If Me.txtFechaDeSeguimiento.Text = "" Then
            Try
                ' crear error
                Dim ole As New ExceptionLogicaNegocio()
                Dim oError As New ErrorLogicaNegocio()
                oError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblFechaSeguimientoObligatoria"))
                ole.agregarError(oError)
                Me.ucErroresLN.llenarErrores(ole)
                Throw ole
            Catch ex As Exception
                Me.ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        ' Both areas are required. The positions and officials are optional and are saved as 0
        ' when empty.
        If Me.drpAreaOrgSupervisora.SelectedValue = "" Then
            Try
                ' crear error
                Dim ole As New ExceptionLogicaNegocio()
                Dim oError As New ErrorLogicaNegocio()
                oError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaSupervisoraObligatoria"))
                ole.agregarError(oError)
                Me.ucErroresLN.llenarErrores(ole)
                Throw ole
            Catch ex As Exception
                Me.ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        If Me.drpAreaOrgEjecutora.SelectedValue = "" Then
            Try
                ' crear error
                Dim ole As New ExceptionLogicaNegocio()
                Dim oError As New ErrorLogicaNegocio()
                oError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblAreaEjecutoraObligatoria"))
                ole.agregarError(oError)
                Me.ucErroresLN.llenarErrores(ole)
                Throw ole
            Catch ex As Exception
                Me.ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        'valida que los funcionarios no sean el mismo
        If Me.drpFuncionarioEjecutor.SelectedValue <> "" AndAlso Me.drpFuncionarioEjecutor.SelectedValue = Me.drpFuncionarioSupervisor.SelectedValue Then
            Try
                ' crear error
                Dim ole As New ExceptionLogicaNegocio()
                Dim oError As New ErrorLogicaNegocio()
                oError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCamposFuncionarioIgual"))
                ole.agregarError(oError)
                Me.ucErroresLN.llenarErrores(ole)
                Throw ole
            Catch ex As Exception
                Me.ucErroresLN.Visible = True
                Exit Sub
            End Try
        End If

        ' carga el servicio
        Dim serviciosSGR As ISistemaGestionRiesgosEtapaCuatro
        serviciosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        'crear DsAccionTratamiento
        Dim dsAccionTratamientoGuardar As New DsAccionTratamiento

        'carga la accion de tratamiento de la fila
        dsAccionTratamientoGuardar.TblAccionTratamiento.AddTblAccionTratamientoRow(dsAccionTratamientoGuardar.TblAccionTratamiento.NewTblAccionTratamientoRow)


        'carga los datos de los identificadores
        dsAccionTratamientoGuardar.TblAccionTratamiento(0).idAccionTratamiento = Me.lblIdAccionTratamiento.Text
        ' Assigned without the "" check used for the other ids, because the earlier check already
        ' exited when no executor area was selected.
        dsAccionTratamientoGuardar.TblAccionTratamiento(0).idAreaEjecutora = Me.drpAreaOrgEjecutora.SelectedValue

        'control para saber si el idCargoEjecutor es nulo
        If Me.drpCargoEjecutor.SelectedValue <> "" Then
            ' SelectedValue is text; the assignment converts it to the integer column. An empty
            ' selection is stored as 0, matching the load convention.
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idCargoEjecutor = Me.drpCargoEjecutor.SelectedValue
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idCargoEjecutor = 0
        End If

        'control para saber si el idFuncionarioEjecutor es nulo
        If Me.drpFuncionarioEjecutor.SelectedValue <> "" Then
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idFuncionarioEjecutor = Me.drpFuncionarioEjecutor.SelectedValue
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idFuncionarioEjecutor = 0
        End If

        'control para saber si el IdAreaSupervisora es nulo
        If Me.drpAreaOrgSupervisora.SelectedValue <> "" Then
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idAreaSupervisora = Me.drpAreaOrgSupervisora.SelectedValue
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idAreaSupervisora = 0
        End If

        'control para saber si el idCargoSupervisor es nulo
        If Me.drpCargoSupervisor.SelectedValue <> "" Then
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idCargoSupervisor = Me.drpCargoSupervisor.SelectedValue
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idCargoSupervisor = 0
        End If

        'control para saber si el idFuncionarioSupervisor es nulo
        If Me.drpFuncionarioSupervisor.SelectedValue <> "" Then
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idFuncionarioSupervisor = Me.drpFuncionarioSupervisor.SelectedValue
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).idFuncionarioSupervisor = 0
        End If

        'carga los datos de las fechas
        dsAccionTratamientoGuardar.TblAccionTratamiento(0).fechaSeguimiento = Me.txtFechaDeSeguimiento.Text
        dsAccionTratamientoGuardar.TblAccionTratamiento(0).fechaCompromiso = Me.txtFechaCompromiso.Text

        'control para saber si se crea recordatorio o no
        If Me.lblDebeCrearRecordatorio.Text = "True" Then
            ' Uses the flag set in cargarAccionTratamiento, so the value depends on the date as it
            ' was loaded, not on whether the user typed one now.
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).crearRecordatorio = True
        Else
            dsAccionTratamientoGuardar.TblAccionTratamiento(0).crearRecordatorio = False
        End If

        ' The description is not editable here; the label only carries the loaded value back into
        ' the row.
        dsAccionTratamientoGuardar.TblAccionTratamiento(0).descripcionAccion = Me.lblDescripcionAccion.Text

        ' llama al servicio
        Dim serviciosSGR1 As ISistemaGestionRiesgosEtapaCuatro
        serviciosSGR1 = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            ' On success, save and cancel are hidden and only the return button stays. On a
            ' business error, the messages are shown and the form stays editable.
            serviciosSGR1.GuardarPlaneacionSeguimientoAccionTratamiento(dsAccionTratamientoGuardar)
            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.ucErroresLN.Visible = False
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnGuardar.Visible = False

            'Consulta las alertas, en el caso de que se hayan guardado
            ConsultarAlertas(Me.lblIdAccionTratamiento.Text)

        Catch oEx As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(oEx)
            Me.btnCancelar.Visible = True
            Me.btnGuardar.Visible = True
            Me.btnVolver.Visible = False
        End Try
    End Sub


    ''' <summary>
    ''' Runs during page validation. The format message is shown when the entered text is rejected
    ''' as a date without time.
    ''' </summary>
    Protected Sub cvValidadorFechaCompromiso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValidadorFechaCompromiso.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            Me.lblFormatoFechaCompromiso.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same check as the commitment date validator, applied to the follow-up date.
    ''' </summary>
    Protected Sub cvFechaDeSeguimiento_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFechaDeSeguimiento.ServerValidate
        args.IsValid = WebCambios.FechaSinHoraEsValida(args.Value)
        If Not args.IsValid Then
            Me.lblFechaDeSeguimiento.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Sends the user to whatever URL the session holds under "paginaVolver". Response.Redirect
    ''' ends the current response.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub


    ''' <summary>
    ''' Position change handler. It shares its name with the parameterless loader; VB picks the
    ''' overload by signature. Only the official list is reloaded.
    ''' </summary>
    Protected Sub cargarFuncionariosEjecutores(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpCargoEjecutor.SelectedIndexChanged
        cargarFuncionariosEjecutores()
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub

    Protected Sub cargarFuncionariosSupervisores(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpCargoSupervisor.SelectedIndexChanged
        cargarFuncionariosSupervisores()
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub


    ''' <summary>
    ''' Area change handler. It reloads the executor positions only and leaves the official list as
    ''' it was.
    ''' </summary>
    Protected Sub cargarCargosEjecutores(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreaOrgEjecutora.SelectedIndexChanged
        cargarCargosEjecutores()
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub

    Protected Sub drpAreaOrgSupervisora_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreaOrgSupervisora.SelectedIndexChanged
        cargarCargosSupervisores()
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub

    ''' <summary>
    ''' Shows the calendar. The date is applied only when a day is picked in
    ''' cdFechaCompromiso_SelectionChanged.
    ''' </summary>
    Protected Sub btnSeleccionarFechaCompromiso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFechaCompromiso.Click
        Me.cdFechaCompromiso.Visible = True
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub

    Protected Sub btnSeleccionarFechaSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFechaSeguimiento.Click
        Me.cdFechaSeguimiento.Visible = True
        Me.btnSeleccionarFechaSeguimiento.Focus()
    End Sub

    ''' <summary>
    ''' The Calendar returns the date at midnight. Converting a Date whose time is midnight to
    ''' String gives only the date part, which suits the date-without-time validation.
    ''' </summary>
    Protected Sub cdFechaCompromiso_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaCompromiso.SelectionChanged
        Me.txtFechaCompromiso.Text = Me.cdFechaCompromiso.SelectedDate
        Me.cdFechaCompromiso.Visible = False
        Me.btnSeleccionarFechaCompromiso.Focus()
    End Sub

    Protected Sub cdFechaSeguimiento_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaSeguimiento.SelectionChanged
        Me.txtFechaDeSeguimiento.Text = Me.cdFechaSeguimiento.SelectedDate
        Me.cdFechaSeguimiento.Visible = False
        Me.btnSeleccionarFechaSeguimiento.Focus()
    End Sub

    ''' <summary>
    ''' Builds the return URL from the id labels. Example: company 3 and plan 8 give
    ''' ListarAmenazasParaPlanTratamientoCumplControles.aspx?IdEmpresa=3&amp;IdPlanAuditoria=8.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarAmenazasParaPlanTratamientoCumplControles.aspx?IdEmpresa=" + Me.lblIdEmpresa.Text + "&IdPlanAuditoria=" + Me.lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub btnAlertas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAlertas.Click
        ' Uses the idEmpresa field, which Page_Load restored from lblIdEmpresa earlier in this
        ' same postback.
        Response.Redirect("EditarRecordatorioCumplControles.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdAccionTratamiento=" + Me.lblIdAccionTratamiento.Text + "&IdPlanAuditoria=" + Me.lblIdPlanAuditoria.Text)
    End Sub

    ''' <summary>
    ''' Handles the grid's row commands. CommandArgument must hold the numeric alert id. Commands
    ''' with any other name do nothing.
    ''' </summary>
    Protected Sub gvAlertas_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAlertas.RowCommand

        ' carga los servicios de la logica
        Dim serviciosSGR As ISistemaGestionRiesgosEtapaCuatro
        serviciosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        If e.CommandName = "EDITARALERTA" Then
            ' llama a la pagina de editar
            Dim idAlerta As Integer = CInt(e.CommandArgument)
            ' The edit link passes only the company and the alert id; the action id and the audit
            ' plan id are not forwarded.
            Response.Redirect("EditarRecordatorioCumplControles.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdAlerta=" + idAlerta.ToString)
        ElseIf e.CommandName = "ELIMINARALERTA" Then
            Dim idAlerta As Integer = CInt(e.CommandArgument)
            serviciosSGR.EliminarAlerta(idAlerta)

            ' Actualiza la información
            cargarAccionTratamiento(Me.lblIdAccionTratamiento.Text)
        End If
    End Sub

End Class
