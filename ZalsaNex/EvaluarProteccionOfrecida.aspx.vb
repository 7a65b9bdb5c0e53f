Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

''' <summary>
''' Web page for rating the protection that existing controls give against one threat within one
''' scenario of a risk study, and for saving that rating. On first load it reads the study, scenario
''' and threat ids from the query string, fetches their names, any saved evaluation and the controls
''' linked to the threat. The page keeps those ids in hidden labels between postbacks, and Page_Load
''' copies them back into the integer fields on every request. Saving builds a
''' DsEvaluacionProteccionOfrecida table, with one row per grid control or a single row when there
''' are no controls, hands it to the stage-four service and then reloads the saved evaluation.
''' </summary>
Public Class EvaluarProteccionOfrecida
    Inherits ZalsaNex.BasePage

    ''' <summary>
    ''' The integer fields start at zero on every request; Page_Load refills them from the hidden
    ''' labels, so event handlers that run after it can read them but must not rely on values set
    ''' during an earlier request.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim opcion As Integer
    Dim idEstudioAmenaza As Integer
    Dim idEstudioEscenario As Integer
    Dim idUsuario As Integer

#Region "Manejo de la pagina"
    ''' <summary>
    ''' Carga la página, consulta el estudio, el escenario y la amenaza, y llena la lista de controles
    ''' </summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' String.Format with only a resource object and no arguments just turns the localized
        ' caption into a string.
        btnMantenimientoFrecuencia.Text = String.Format(GetLocalResourceObject("lblMantenimientoFrecuencia"))
        ' The business-error panel is hidden at the start of every request, so errors shown after
        ' one postback do not carry over to the next.
        ucErroresLN.Visible = False

        ' The order of the calls below matters. cargarCombos must fill the cost and benefit lists
        ' before ConsultarEvaluacionAmenaza sets their SelectedValue. The escenario block must set
        ' the idEstudioEscenario field before the threat block, because ConsultarEvaluacionAmenaza
        ' and LlenarListaControles read that field. ConsultarEvaluacionAmenaza must run before
        ' LlenarListaControles, because the latter checks lblExisteEvaluacionAmenaza to decide
        ' whether to auto-save a no-control evaluation.
        If Not IsPostBack Then
            cargarCombos()
            ' This query-string value is provisional; when IdEstudioEscenario is present,
            ' consultarIdentificadoresDeEstudioAndEmpresa overwrites it with the study id stored
            ' on the scenario record, and that value is the one used for the names.
            lblIdEstudio.Text = Request("IdEstudio")

            If Not IsNothing(Request("IdEstudioEscenario")) Then
                ' Request returns a string, and VB converts it implicitly to Integer here, so a
                ' non-numeric value throws an InvalidCastException.
                idEstudioEscenario = Request("IdEstudioEscenario")
                lblIdEstudioEscenario.Text = idEstudioEscenario
                consultarIdentificadoresDeEstudioAndEmpresa(idEstudioEscenario)
                obtenerNombreEmpresaAndEstudio(lblIdEstudio.Text)
            End If
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                ConsultarEvaluacionAmenaza(idEstudioAmenaza)
                LlenarListaControles(idEstudioAmenaza)
                obtenerNombreAmenaza(idEstudioAmenaza)
            End If

        End If

        ' This block runs on every request, postbacks included. It rebuilds the id fields from the
        ' labels, which persist in view state, so click and change handlers can use
        ' idEstudioAmenaza and the other ids.
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        End If
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    ''' <summary>
    ''' Reads the scenario record by its id and stores the study and company ids in hidden labels,
    ''' which later saves and the frequency query read. It also shows the scenario caption as
    ''' "&lt;label&gt;:  &lt;idEscenario&gt;-&lt;descripcion&gt;". Only the first row is used, and
    ''' indexing (0) throws if the service returns no rows.
    ''' </summary>
    Protected Sub consultarIdentificadoresDeEstudioAndEmpresa(ByVal idEstudioEscenario As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioEscenario As DsEstudioEscenario = logicaNegocio.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        lblIdEstudio.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEstudio
        lblIdEmpresa.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEmpresa
        lblEscenario.Text = Me.GetGlobalResourceObject("Idioma", "lblEscenario") & ":  " & dsEstudioEscenario.TblEstudioEscenario(0).idEscenario & "-" & dsEstudioEscenario.TblEstudioEscenario(0).descripcionEscenario

    End Sub

    ''' <summary>
    ''' Muestra el id y la descripcion de la amenaza
    ''' </summary>
    Protected Sub obtenerNombreAmenaza(ByVal idEstudioAmenaza As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsEstudioAmenaza As DsEstudioAmenaza = logicaNegocio.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
        ' The caption follows the same "<label>:  <idAmenaza>-<descripcion>" pattern as the
        ' scenario, taken from the first row returned for the threat id.
        lblAmenaza.Text = Me.GetGlobalResourceObject("Idioma", "lblAmenaza") & ":  " & dsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza & "-" & dsEstudioAmenaza.TblEstudioAmenaza(0).descripcionAmenaza

    End Sub
    ''' <summary>
    ''' Loads the study by id and shows the study and company names from its first row.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio
        dsEstudio = logicaNegocio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Metodo que carga los combos (funcionalidad adicionada)
    ''' </summary>
    Protected Sub cargarCombos()
        ' Binds both radio lists so that each item shows the "significado" text and carries the
        ' numeric id as its value. Saves and the benefit/cost lookup later read that value back
        ' with CInt(SelectedValue).
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dtsEjecuciones As Com.Alvozo.LogicaNegocio.DsEficiencia.TblBeneficioDataTable
        Dim dtsCosto As Com.Alvozo.LogicaNegocio.DsEficiencia.TblCostoDataTable
        dtsCosto = logicaNegocio.ConsultarCostoControles()
        rblCosto.DataSource = dtsCosto
        rblCosto.DataTextField = dtsCosto.significadoCostoColumn.ColumnName
        rblCosto.DataValueField = dtsCosto.idCostoColumn.ColumnName
        rblCosto.DataBind()

        dtsEjecuciones = logicaNegocio.ConsultarBeneficioControles()
        rblBeneficio.DataSource = dtsEjecuciones
        rblBeneficio.DataTextField = dtsEjecuciones.significadoBeneficioColumn.ColumnName
        rblBeneficio.DataValueField = dtsEjecuciones.idBeneficioColumn.ColumnName
        rblBeneficio.DataBind()

    End Sub

    ''' <summary>
    ''' Llene la lista de los controles que estan relacionados a la amenaza del escenario
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
    Protected Sub LlenarListaControles(ByVal idEstudioAmenaza As Integer)
        ' Decides which controls to show for the threat. It first looks up the catalogue
        ' idEscenario of the current scenario, using the idEstudioEscenario field that Page_Load
        ' set, then asks for the controls tied to this threat in that scenario.
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim logicaNegocioEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioEscenario As DsEstudioEscenario = logicaNegocioEtapaTres.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        lblIdEscenario.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEscenario
        Dim dsControlEscenarioAmenaza As DsEstudioEscenarioAmenazaControl = logicaNegocio.ConsultarControlesEscenarioPorIdEstudioAmenaza(idEstudioAmenaza, lblIdEscenario.Text)
        ' When the scenario has no controls for the threat, the page marks lblNoExisteControl "0"
        ' and hides both save buttons. If no evaluation has been stored yet, it saves a no-control
        ' evaluation right away, so visiting the page is enough to record it.
        If dsControlEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count = "0" Then
            lblNoExisteControl.Text = "0"
            lblNoControl.Visible = True
            If lblExisteEvaluacionAmenaza.Text <> "si" Then
                GuardarEvaluacionAmenazaSinControl()
                gvListaControles.Visible = False
            End If

            btnGuardar.Visible = False
            btnGuardarNohayControl.Visible = False

        Else
            lblNoExisteControl.Text = "1"
            gvListaControles.Visible = True
        End If

        ' With at least one control, the details of the first control fill the description boxes
        ' and the grid is bound. Otherwise, the page falls back to the threat's general control
        ' information in consultarControlesAsociadosAmenaza.
        If dsControlEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count > 0 Then
            lblIdControl.Text = dsControlEscenarioAmenaza.TblEstudioEscenarioAmenazaControl(0).idControl
            obtenerDatosControl(lblIdControl.Text)
            gvListaControles.DataSource = dsControlEscenarioAmenaza
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Else
            txtDescripcionControl.Visible = False
            txtDetalleControl.Visible = False
            consultarControlesAsociadosAmenaza(idEstudioAmenaza)


        End If

    End Sub

    ''' <summary>
    ''' Verifica si la amenaza tiene controles asociados
    ''' </summary>
    ''' <param name="idEstudioAmenaza"></param>
    Protected Sub consultarControlesAsociadosAmenaza(ByVal idEstudioAmenaza As Integer)
        ' verifica que la amenza tiene un control asociado
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' The branches depend on the threat's tieneControl flag; when that flag is null, none of
        ' the controls below change.
        Dim dsEstudioAmenaza As DsEstudioAmenaza = logicaNegocio.ConsultarSiAmenazaTieneControl(idEstudioAmenaza)
        Dim dsEstudioAmenazaControl As DsEstudioAmenazaControl

        If Not dsEstudioAmenaza.TblEstudioAmenaza(0).IstieneControlNull Then
            ' When the threat is flagged as having controls, its general control list is shown in
            ' a disabled grid, so it can be viewed but not edited, and the no-control box is
            ' checked.
            If dsEstudioAmenaza.TblEstudioAmenaza(0).tieneControl = True Then
                dsEstudioAmenazaControl = logicaNegocio.ConsultarControlesPorIdEstudioAmenaza(idEstudioAmenaza)
                chkNoTieneControl.Checked = True
                gvListaControles.DataSource = dsEstudioAmenazaControl
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                gvListaControles.Enabled = False


            ElseIf dsEstudioAmenaza.TblEstudioAmenaza(0).tieneControl = False Then
                ' Se verifica que la amenaza seleccionada no existe en la tabla de Estudio Escenario Amenaza control
                'verifica que la amenaza no tenga un control evaluado en el estudio
                dsEstudioAmenazaControl = logicaNegocio.ConsultarExistenciaAmenazaEnEstudioAmenazaControl(idEstudioAmenaza, lblIdEstudioEscenario.Text)
                If dsEstudioAmenazaControl.TblEstudioAmenazaControl.Count > 0 Then
                    chkNoTieneControl.Checked = True
                    gvListaControles.DataSource = dsEstudioAmenazaControl
                    gvListaControles.DataBind()
                    gvListaControles.Visible = True
                    gvListaControles.Enabled = False
                    lblNoControl.Visible = False
                Else
                    chkNoTieneControl.Visible = False
                    gvListaControles.Visible = False
                End If

            Else
                gvListaControles.Visible = False
                chkNoTieneControl.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Muestra los datos de un control seleccionador
    ''' </summary>
    ''' <param name="idControl"></param>
    Protected Sub obtenerDatosControl(ByVal idControl As Integer)
        ' Shows the description and detail of one control in the two text boxes and makes them
        ' visible. The id comes from a label's text, which VB converts implicitly to Integer.
        Dim logicaNegocio As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsControl As Com.Alvozo.LogicaNegocio.DsControl
        dsControl = logicaNegocio.ConsultarControlPorIdControl(idControl)
        txtDescripcionControl.Text = dsControl.TblControl(0).descripcionControl
        txtDetalleControl.Text = dsControl.TblControl(0).detalleControl
        txtDescripcionControl.Visible = True
        txtDetalleControl.Visible = True

    End Sub

    ''' <summary>
    ''' Consultar en la base de datos si existe una evaluación de protección ofrecida de esta amenaza, para poder mostrar la calificación
    ''' </summary>
    Sub ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer)
        ' Loads any saved evaluation for this threat and scenario pair. It records "si" or "no" in
        ' lblExisteEvaluacionAmenaza, which LlenarListaControles reads.
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsProteccion As DsEstudioAmenazaEscenario
        dsProteccion = logicaNegocio.ConsultarEvaluacionAmenaza(idEstudioAmenaza, idEstudioEscenario)
        If dsProteccion.TblEstudioAmenazaEscenario.Rows.Count > 0 Then
            lblExisteEvaluacionAmenaza.Text = "si"
            lblBeneficioCosto.Visible = True
            ' Restoring the radio selections assumes cargarCombos has already bound the lists.
            ' Setting a SelectedValue that is not among the items throws
            ' ArgumentOutOfRangeException.
            rblCosto.SelectedValue = dsProteccion.TblEstudioAmenazaEscenario(0).idCosto
            rblBeneficio.SelectedValue = dsProteccion.TblEstudioAmenazaEscenario(0).idBeneficio
            lblCalificacion.Text = dsProteccion.TblEstudioAmenazaEscenario(0).promedioClaseControl
            lblBeneficioCosto.Text = dsProteccion.TblEstudioAmenazaEscenario(0).eficiencia
            lblProteccionExistente.Text = "<br/>" & dsProteccion.TblEstudioAmenazaEscenario(0).proteccionExistente
            If dsProteccion.TblEstudioAmenazaEscenario(0).criterio1 = True Then
                lblCumpleAnillos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblCumpleAnillos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
            ' The level colour word picks the background of the protection label: rojo, amarillo
            ' and naranja get black text, and verde gets white text. Any other word leaves the
            ' label's default colours.
            Select Case dsProteccion.TblEstudioAmenazaEscenario(0).colorNivel
                Case "rojo"
                    lblProteccionExistente.BackColor = Drawing.Color.Red
                    lblProteccionExistente.ForeColor = Drawing.Color.Black
                Case "amarillo"
                    lblProteccionExistente.BackColor = Drawing.Color.Yellow
                    lblProteccionExistente.ForeColor = Drawing.Color.Black
                Case "naranja"
                    lblProteccionExistente.BackColor = Drawing.Color.Orange
                    lblProteccionExistente.ForeColor = Drawing.Color.Black
                Case "verde"
                    lblProteccionExistente.BackColor = Drawing.Color.Green
                    lblProteccionExistente.ForeColor = Drawing.Color.White
            End Select
            ' A saved evaluation with tieneControl False checks and shows the no-control box and
            ' disables the grid. With tieneControl True, the control data label and the grid are
            ' shown.
            If Not dsProteccion.TblEstudioAmenazaEscenario(0).IstieneControlNull Then
                If dsProteccion.TblEstudioAmenazaEscenario(0).tieneControl = False Then
                    chkNoTieneControl.Checked = True
                    chkNoTieneControl.Visible = True
                    gvListaControles.Enabled = False
                    lblDatosControl.Visible = False
                Else
                    lblDatosControl.Visible = True
                    gvListaControles.Visible = True
                End If
            End If
        ElseIf dsProteccion.TblEstudioAmenazaEscenario.Rows.Count = 0 Then
            lblExisteEvaluacionAmenaza.Text = "no"
        End If
    End Sub


    ''' <summary>
    ''' Lista de controles asociados a la amenaza en el escenario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        ' Runs once for each bound row. For every data row it fills that row's frequency drop-down
        ' and pre-checks its checkbox from the bound data. The company frequencies are queried
        ' again for each row, and lblIdEmpresa must already hold a numeric id, or CInt throws.
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblIdFrecuencia As Label = CType(e.Row.FindControl("lblIdFrecuencia"), Label)
            ' The NamingContainer of a cell is the GridViewRow itself, so this finds drpFrecuencia
            ' inside the same row as e.Row.
            Dim row As GridViewRow = CType(e.Row.Cells(4).NamingContainer, GridViewRow)
            Dim drpFrecuencia As DropDownList = CType(row.FindControl("drpFrecuencia"), DropDownList)

            ' Llenando frecuencia de aplicacion de control
            idEmpresa = CInt(lblIdEmpresa.Text)
            Dim dsFrecuenciaAplicacionControl As DsFrecuenciaAplicacionControl = logicaNegocio.ConsultarFrecuenciaAplicacionControlPorEmpresa(idEmpresa)
            ' When the company has no frequencies defined, the drop-down is hidden and a localized
            ' message is shown, which the frequency maintenance button can address.
            If dsFrecuenciaAplicacionControl.Tables(0).Rows.Count <= 0 Then
                drpFrecuencia.Visible = False
                lblNoExistenFrecuencias.Text = String.Format(GetLocalResourceObject("lblNoExistenFrecuencias"))
                lblNoExistenFrecuencias.Visible = True
            Else
                drpFrecuencia.DataSource = dsFrecuenciaAplicacionControl
                drpFrecuencia.DataValueField = dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl.idFrecuenciaAplicacionColumn.ColumnName
                drpFrecuencia.DataTextField = dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl.nombreFrecuenciaColumn.ColumnName
                drpFrecuencia.DataBind()
                WebCambios.adicionaVacioADropDown(drpFrecuencia)
            End If


            ' The previously saved frequency id is kept in the row's hidden lblIdFrecuencia. When
            ' that id is not among the bound items, the exception from SelectedValue is ignored
            ' and the drop-down keeps its default selection.
            If lblIdFrecuencia.Text <> "" Then
                Try
                    drpFrecuencia.SelectedValue = lblIdFrecuencia.Text
                Catch ex As Exception

                End Try
            End If
            'select checkbox if the control is selected
            Dim chkControl As CheckBox = CType(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblIdEstudioAmenazaEscenario As Label = CType(e.Row.FindControl("lblIdEstudioAmenazaEscenario"), Label)
            Dim lblTieneControlEscenario As Label = CType(e.Row.FindControl("lblTieneControlEscenario"), Label)
            ' The checkbox is pre-checked only for rows that already have a stored threat/scenario
            ' record, meaning an id other than "0", and whose stored tieneControlEscenario text
            ' parses as True.
            If lblIdEstudioAmenazaEscenario.Text <> "0" Then

                If lblTieneControlEscenario.Text <> "" Then
                    If CBool(lblTieneControlEscenario.Text) Then
                        chkControl.Checked = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is not wired with a Handles clause, so it must be attached from the markup. It
    ''' finds the clicked checkbox's row through its NamingContainer and shows that row's control
    ''' details.
    ''' </summary>
    Protected Sub chkControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkControl As CheckBox = CType(sender, CheckBox)
        Dim row As GridViewRow = CType(chkControl.NamingContainer, GridViewRow)
        Dim lblIdControl As Label = CType(row.FindControl("lblIdControl"), Label)
        obtenerDatosControl(lblIdControl.Text)
        chkControl.Focus()
    End Sub


#End Region
#Region "Guardar datos de protección ofrecida amenaza"
    ''' <summary>
    ''' Guarda la protección ofrecida de la amenaza sin Controles
    ''' </summary>
    Protected Sub GuardarEvaluacionAmenazaSinControl()
        ' Saves a single evaluation row meaning "no control applies". Frequency, type, class value
        ' and control ids are 0, cost and benefit ids are fixed at 1, and tieneControl is False.
        ' The session must hold a Sesion object under WebCambios.DATOS_SESION, or reading
        ' IdUsuario throws.
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = datosSesion.IdUsuario
        Dim tblEvaluacionProteccion As New DsEvaluacionProteccionOfrecida
        ' NewTblEvaluacionProteccionOfrecidaRow only creates a detached row; adding it first is
        ' what makes TblEvaluacionProteccionOfrecida(0) valid in the assignments below.
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow)

        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idFrecuenciaAplicacion = 0
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).seleccion = False
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idTipo = 0
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).valorClase = 0.0
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idCosto = 1
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idBeneficio = 1
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idEstudioAmenazaControl = 0
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idControl = 0
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idEmpresa = CInt(lblIdEmpresa.Text)
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).tieneControl = False
        tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(0).idUsuario = idUsuario
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            logicaNegocio.GuardarProteccionOfrecidaAmenaza(tblEvaluacionProteccion)
            btnGuardar.Visible = False
            btnVolver.Visible = True
            btnMantenimientoFrecuencia.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try
        ' After a successful save, the evaluation is reloaded so the rating, colour and
        ' benefit/cost labels reflect what the service stored.
        ConsultarEvaluacionAmenaza(lblIdEstudioAmenaza.Text)
    End Sub


    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim tblEvaluacionProteccion As New Com.Alvozo.LogicaNegocio.DsEvaluacionProteccionOfrecida
        Dim contador As Integer = 0
        Dim tieneAlgunControlSelecionado As Boolean = False
        ' The scan stops at the first checked control. One checked row is enough to save per
        ' control; with none checked, the whole threat is saved as having no control.
        For Each grid As GridViewRow In gvListaControles.Rows
            If grid.RowType = DataControlRowType.DataRow Then
                Dim chk1 As CheckBox = CType(grid.FindControl("chkControl"), CheckBox)
                If chk1.Checked Then
                    tieneAlgunControlSelecionado = True
                    Exit For
                End If
            End If
        Next
        If tieneAlgunControlSelecionado Then
            GuardarEvaluacionAmenazaConControles()

        Else
            GuardarEvaluacionAmenazaSinControl()
        End If
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        ' After the save, this call asks for the study's scenarios pending protection evaluation.
        ' ActualizarEstudioTerminado then sets the study's finished flag to False, passing the
        ' data-access database object.
        Dim result As DsEstudioEscenario = logicaNegocio.ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(CInt(lblIdEstudio.Text), True)
        'Inicia transaccion
        Dim tdb As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim servicioDao As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

        servicioDao.ActualizarEstudioTerminado(CInt(lblIdEstudio.Text), False, tdb)

    End Sub

    ''' <summary>
    ''' Builds one evaluation row per data row of the grid. contador advances by one for each row
    ''' added, so TblEvaluacionProteccionOfrecida(contador) always refers to the row just appended.
    ''' </summary>
    Protected Sub GuardarEvaluacionAmenazaConControles()
        Dim chkControl As CheckBox
        Dim drpFrecuencia As DropDownList
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = datosSesion.IdUsuario
        Dim tblEvaluacionProteccion As New DsEvaluacionProteccionOfrecida
        Dim contador As Integer = 0
        ' This local shadows the field. After the loop it holds the threat id of the last grid
        ' row, which is passed to ConsultarEvaluacionAmenaza at the end, and it stays 0 if the
        ' grid has no data rows.
        Dim idEstudioAmenaza As Integer

        For Each grid As GridViewRow In gvListaControles.Rows
            If grid.RowType = DataControlRowType.DataRow Then
                chkControl = CType(grid.FindControl("chkControl"), CheckBox)
                Dim lblSeleccion As Label = CType(grid.FindControl("lblSeleccion"), Label)
                drpFrecuencia = CType(grid.FindControl("drpFrecuencia"), DropDownList)
                Dim lblIdFrecuencia As Label = CType(grid.FindControl("lblIdFrecuencia"), Label)
                Dim lblIdEstudioAmenaza As Label = CType(grid.FindControl("lblIdEstudioAmenaza"), Label)
                Dim lblTipoControl As Label = CType(grid.FindControl("lblTipoControl"), Label)
                Dim lblValorClase As Label = CType(grid.FindControl("lblValorClase"), Label)
                Dim lblIdControl As Label = CType(grid.FindControl("lblIdControl"), Label)
                Dim lblIdEstudioAmenazaEscenario As Label = CType(grid.FindControl("lblIdEstudioAmenazaEscenario"), Label)
                Dim lblIdEstudioAmenazaControl As Label = CType(grid.FindControl("lblIdEstudioAmenazaControl"), Label)
                tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow)
                idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
                Dim idEstudioEscenario As Integer = CInt(lblIdEstudioEscenario.Text)
                Dim idFrecuencia As Integer
                ' A row gets a full record when it is checked now or already has a stored record,
                ' meaning lblIdEstudioAmenazaEscenario is not "0". Example: a row stored earlier
                ' and now unchecked gets idFrecuencia 0 and seleccion False, but still carries the
                ' current cost, benefit, type and class value. Any other row gets only ids,
                ' seleccion False and frequency 0.
                If chkControl.Checked Or lblIdEstudioAmenazaEscenario.Text <> "0" Then
                    Try
                        lblIdFrecuencia.Text = drpFrecuencia.SelectedValue

                        ' A checked control with no frequency selected raises a business error
                        ' inside the Try. The Catch shows the error panel and leaves the method,
                        ' so nothing is saved, not even rows already built.
                        If lblIdFrecuencia.Text = "" And chkControl.Checked Then
                            Dim item As ExceptionLogicaNegocio
                            item = New ExceptionLogicaNegocio
                            Dim error1 As ErrorLogicaNegocio
                            error1 = New ErrorLogicaNegocio
                            error1.Descripcion = String.Format(GetLocalResourceObject("lblSeleccionarFrecuencia"))
                            item.agregarError(error1)
                            ucErroresLN.llenarErrores(item)
                            Throw item
                        Else
                            If chkControl.Checked = False Then
                                idFrecuencia = 0
                            Else
                                idFrecuencia = CInt(drpFrecuencia.SelectedValue)
                            End If


                        End If

                    Catch ex As Exception
                        ucErroresLN.Visible = True
                        Exit Sub
                    End Try
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioAmenaza = idEstudioAmenaza
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idFrecuenciaAplicacion = idFrecuencia
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).seleccion = chkControl.Checked
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idTipo = CInt(lblTipoControl.Text)
                    ' CDec and CInt parse the hidden label texts with the current culture, so the
                    ' bound class value must be formatted for that culture.
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).valorClase = CDec(lblValorClase.Text)
                    ' Cost and benefit come from the page-level radio lists, and every fully
                    ' recorded row gets the same pair. With no selection, SelectedValue is empty
                    ' and CInt throws.
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idCosto = CInt(rblCosto.SelectedValue)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idBeneficio = CInt(rblBeneficio.SelectedValue)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioEscenario = idEstudioEscenario
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEmpresa = CInt(lblIdEmpresa.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idControl = CInt(lblIdControl.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioAmenazaControl = CInt(lblIdEstudioAmenazaControl.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).tieneControl = True
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idUsuario = idUsuario
                Else
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioAmenaza = idEstudioAmenaza

                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).seleccion = CBool("False")
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idControl = CInt(lblIdControl.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idFrecuenciaAplicacion = 0
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idEstudioAmenazaControl = CInt(lblIdEstudioAmenazaControl.Text)
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).tieneControl = True
                    tblEvaluacionProteccion.TblEvaluacionProteccionOfrecida(contador).idUsuario = idUsuario

                End If
                contador += 1
            End If
        Next
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Try
            logicaNegocio.GuardarProteccionOfrecidaAmenaza(tblEvaluacionProteccion)
            ' On success, the page shows the localized success message and swaps Save for Back. On
            ' a business error, the errors are listed and Save stays visible so the user can
            ' retry.
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            Exit Sub
        End Try
        ConsultarEvaluacionAmenaza(idEstudioAmenaza)
    End Sub

#End Region

#Region "Control para la frecuencia de ejecucion"

    ''' <summary>
    ''' Limpia los controles de la calificación
    ''' </summary>
    Sub limpiarControles()
        Dim item As ListItem
        For Each item In rblBeneficio.Items
            item.Selected = False
            item.Value = 0
        Next
        For Each item In rblCosto.Items
            item.Selected = False
            item.Value = 0
        Next
        lblSeleccionRealizadaCosto.Text = ""
        lblSeleccionRealizadaBeneficio.Text = ""

    End Sub


    Protected Sub btnMatenimientoFrecuencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoFrecuencia.Click
        ' Opens the frequency maintenance page and passes the threat, scenario and study ids in
        ' the query string. The first two come from fields that Page_Load restored from the labels
        ' on this postback.
        Response.Redirect("..\Configuracion\ListarFrecuenciaEjecucionControl.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudioEscenario=" & idEstudioEscenario & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub
#End Region

    ''' <summary>
    ''' Regresa a la lista de amenazas por escenario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idEmpresa = CInt(lblIdEmpresa.Text)
        idEstudio = CInt(lblIdEstudio.Text)
        ' Returns to the threat list for the scenario, passing the company, study and scenario ids
        ' from the labels and from fields restored in Page_Load.
        Response.Redirect("ListarAmenazasPorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text & "&idEstudioEscenario=" & idEstudioEscenario)
    End Sub

#Region "Control select para la calificación"
    ''' <summary>
    ''' Captura el evento de la seleccion del costo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub rblCosto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblCosto.SelectedIndexChanged
        ' A new cost choice hides the old benefit/cost result and sets lblSeleccionRealizadaCosto
        ' to "1". That flag persists in view state, so the result is recomputed only once the
        ' benefit flag is also "1".
        lblBeneficioCosto.Visible = False
        If rblCosto.SelectedItem.Selected = True Then
            lblSeleccionRealizadaCosto.Text = "1"
        Else
            lblSeleccionRealizadaCosto.Text = ""
        End If
        VerificarSeleccion()
    End Sub

    ''' <summary>
    ''' Captura el evento de la seleccion del beneficio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub rblBeneficio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblBeneficio.SelectedIndexChanged
        ' Mirrors the cost handler. Example: after a saved evaluation is loaded, both flags are
        ' empty. Changing only the benefit sets its flag to "1" and hides the ratio, and the ratio
        ' stays hidden until the cost is also changed, because only the change events set these
        ' flags.
        lblBeneficioCosto.Visible = False
        If rblBeneficio.SelectedItem.Selected = True Then
            lblSeleccionRealizadaBeneficio.Text = "1"
        Else
            lblSeleccionRealizadaBeneficio.Text = ""
        End If

        VerificarSeleccion()

    End Sub

    ''' <summary>
    ''' Esta funcione determina que si: el valor del campo lblSeleccionRealizadaCosto es 1 y el campo de lblSeleccionRealizadaBeneficio es 1, lo cual significa que 
    ''' se puede hacer la calificación del costo beneficio y se llama a la funcion MostrarRelacionBeneficioCosto() La cual hace la suma del costo beneficio, pero
    ''' si  lblSeleccionRealizadaCosto = 1 + lblSeleccionRealizadaBeneficio = 0 o  lblSeleccionRealizadaCosto = 0 + lblSeleccionRealizadaBeneficio = 1, no se 
    ''' puede hacer la calificación por lo tanto se espera que seleccion uno de los campos sin calificar
    ''' </summary>
    Sub VerificarSeleccion()
        ' Both flags must be "1". Example: cost "1" and benefit "" fails the test, so no lookup is
        ' made and the result stays hidden.
        If lblSeleccionRealizadaCosto.Text = "1" And lblSeleccionRealizadaBeneficio.Text = "1" Then
            MostrarRelacionBeneficioCosto()
        End If

    End Sub
    ''' <summary>
    ''' Calcula el resultado de la seleccion del beneficio y el costo
    ''' </summary>
    Sub MostrarRelacionBeneficioCosto()
        ' The two "1" flags add up to 2, which is the only sum that triggers the lookup. The
        ' selected cost and benefit ids are then sent to the service, and the first row's
        ' relacionBeneficioCosto is shown.
        Dim Costo As Integer = CInt(lblSeleccionRealizadaCosto.Text)
        Dim Beneficio As Integer = CInt(lblSeleccionRealizadaBeneficio.Text)
        Dim Suma As Integer = Costo + Beneficio
        If Suma = "2" Then
            Dim idCosto As Integer = CInt(rblCosto.SelectedValue)
            Dim idBeneficio As Integer = CInt(rblBeneficio.SelectedValue)
            Dim logicaNegocio As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
            Dim dsEficiencia As DsEficiencia
            dsEficiencia = logicaNegocio.ConsultarRelacionBeneficioCosto(idBeneficio, idCosto)
            lblBeneficioCosto.Text = dsEficiencia.TblEficiencia(0).relacionBeneficioCosto
            lblBeneficioCosto.Visible = True
        Else
            lblBeneficioCosto.Visible = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Disables the grid so the control choices cannot be changed, then stores the evaluation as
    ''' having no control.
    ''' </summary>
    Protected Sub btnGuardarNohayControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarNohayControl.Click
        gvListaControles.Enabled = False
        GuardarEvaluacionAmenazaSinControl()
    End Sub

    ''' <summary>
    ''' Checking the box locks the grid and replaces Save with the no-control save button.
    ''' Unchecking it re-enables the grid and shows Save again, but leaves the no-control button as
    ''' it was.
    ''' </summary>
    Protected Sub chkNoTieneControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoTieneControl.CheckedChanged

        If chkNoTieneControl.Checked Then
            gvListaControles.Enabled = False

            btnGuardar.Visible = False
            btnGuardarNohayControl.Visible = True
            btnGuardarNohayControl.Enabled = True
        End If
        If chkNoTieneControl.Checked = False Then
            gvListaControles.Enabled = True
            btnGuardar.Visible = True
        End If
        chkNoTieneControl.Focus()
    End Sub
End Class
