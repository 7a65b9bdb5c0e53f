Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Lets the user link an operational event to one threat, pre-selecting threats already related to
''' the event's risk category. On first load, Page_Load reads the company and event ids from the
''' query string and passes the event through ConsultarSiProcesoTieneEstudio. That method picks
''' either the study-based or the category-based threat list. The ids and the risk category are kept
''' in hidden labels rather than fields, because fields start empty on every request. btnAceptar
''' saves the chosen relation and reloads the list. btnBuscar and
''' RealizarConsultaPorAmenazasMaterializadas rebind the same grid using the criterion chosen in
''' rblCriterio.
''' </summary>
Public Class SeleccionAmenazaAsociadaEvento
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idEstudio As Integer
    Dim tieneEstudio As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden at the start of every request, so an error only shows on the
        ' request that raised it.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            'Cargue del nombre de la empresa
            If Not (IsNothing(Request.Params("IdEmpresa"))) Then
                ' CargarNombreEmpresa takes an Integer, so the query-string value is converted
                ' implicitly and must be numeric.
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
                idEmpresa = CInt(lblIdEmpresa.Text)
            End If

            'Carga del evento operativo si viene por request
            If Not (IsNothing(Request.Params("IdEventoOperativo"))) Then
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
                ' This runs before idEventoOperativo is assigned, which is harmless because the
                ' study branch reads the event id back from the label.
                ConsultarSiProcesoTieneEstudio(lblIdEventoOperativo.Text)
                idEventoOperativo = CInt(lblIdEventoOperativo.Text)
            End If

            ' When Busqueda is present, the materialized-threat search runs after the study or
            ' category list, so its result replaces that grid. It converts lblIdEmpresa.Text, so
            ' IdEmpresa must also have been supplied.
            If Not (IsNothing(Request.Params("Busqueda"))) Then
                RealizarConsultaPorAmenazasMaterializadas(lblIdEventoOperativo.Text)
            End If

        End If

        'Carga de los identificadores del evento operativo y de la empresa
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        ' idEstudio is only set when lblIdEstudio already holds text.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(idEmpresaConsulta)
        ' Only the first row of the company table is used; a company id with no row leaves the
        ' table empty for this indexer.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fecha: 01/10/2010
    ''' Descripción: Método que se encarga de consultar si el proceso de la empresa que está relacionado
    ''' al evento operativo tiene un estudio
    ''' </summary>
    Protected Sub ConsultarSiProcesoTieneEstudio(ByVal idEventoOperativo As Integer)

        Dim reroLn As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' The first query supplies the event's risk category, and the second one, below, supplies
        ' its company process. Either can return no rows independently.
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo = reroLn.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)
        Dim dsEstudio As DsEstudio

        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

            Dim idCategoriaRiesgo As Integer = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idCategoriaRiesgo

            ' The category is stored in a label so later postbacks (save, search fallback) can
            ' reuse it without repeating this query.
            lblIdCategoriaRiesgo.Text = idCategoriaRiesgo

        End If

        Dim dsAnalisisEventoOperativoProceso As DsAnalisisEventoOperativo = reroLn.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)

        ' When the event has no related process, neither list is loaded, and the grid keeps
        ' whatever state it had.
        If dsAnalisisEventoOperativoProceso.TblAnalisisEventoOperativo.Count > 0 Then
            Dim idProcesoEmpresa As Integer = dsAnalisisEventoOperativoProceso.TblAnalisisEventoOperativo(0).idProcesoEmpresa

            ' Only the first study row is used when the process has several.
            dsEstudio = reroLn.ConsultarSiProcesoTieneEstudioSgr(idProcesoEmpresa)

            If dsEstudio.TblEstudio.Count > 0 Then
                tieneEstudio = True
                ' This local variable shadows the idEstudio field, so the field is not changed
                ' here.
                Dim idEstudio As Integer = dsEstudio.TblEstudio(0).idEstudio

                ' Category text is converted implicitly to Integer for both branches.
                CargarAmenazasAsociadasAEstudio(idEstudio, lblIdCategoriaRiesgo.Text)

            Else
                tieneEstudio = False
                CargarAmenazasAsociadasACategoria(lblIdCategoriaRiesgo.Text, idEventoOperativo)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Fecha: 01/10/2010
    ''' Descripción: Consulta las amenazas relacionadas a una categoria de riesgo
    ''' en un estudio desarrollado por la empresa.
    ''' Si la empresa tiene un estudio, se consultan las amenazas relacionadas con la categoria y el
    ''' estudio.
    ''' Si la empresa no tiene estudio, se consultan las amenazas relacionadas con la categoria.
    ''' </summary>
    Protected Sub CargarAmenazasAsociadasAEstudio(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer)

        ' The study's critical categories come from the stage-two risk service, while the threat
        ' list itself comes from the RERO service.
        Dim reroLN As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEstudioCategoria As DsEstudioCategoria
        Dim sgrServicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        dsEstudioCategoria = sgrServicio.ConsultarCategoriasCriticasPorEstudio(idEstudio)

        If dsEstudioCategoria.TblEstudioCategoria.Count > 0 Then

            Dim siExisteCategoria As Boolean = False

            ' Example: if the study's critical categories are 3 and 7 and the event's category is
            ' 7, the second row matches and the grid is bound. If the event's category is 5, no
            ' row matches, and lblCategoriaNoCriticaEnEstudio is shown after the loop.
            For Each tblEstudioCategoriaRow As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria
                If tblEstudioCategoriaRow.idCategoriaRiesgo = idCategoriaRiesgo Then

                    siExisteCategoria = True

                    ' The event id is reread from the label so the query uses the persisted value
                    ' regardless of how this method was reached.
                    idEventoOperativo = lblIdEventoOperativo.Text

                    Dim dsAnalisisEventoOperativo = reroLN.ConsultarAmenazasRelacionadasAEstudio(idEstudio, idCategoriaRiesgo, idEventoOperativo)

                    If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

                        For Each fila As DsAnalisisEventoOperativo.TblAnalisisEventoOperativoRow In dsAnalisisEventoOperativo.TblAnalisisEventoOperativo

                            ' Rows without a threat id are skipped. Only rows whose relacion flag
                            ' is true get seleccionada set to "checked", marking threats already
                            ' related to this event.
                            If Not fila.IsidAmenazaNull() Then
                                If fila.relacion Then
                                    fila.seleccionada = "checked"
                                End If
                            End If

                        Next

                        ' Binding happens inside the loop, so a category listed more than once
                        ' would simply rebind the same result.
                        gvListaAmenazas.DataSource = dsAnalisisEventoOperativo
                        gvListaAmenazas.DataBind()
                        gvListaAmenazas.Visible = True

                    Else
                        ' The study exists and the category is critical, but no threats came back;
                        ' the message is formatted with the study id.
                        lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEstSinAmenParaRelacion"), idEstudio)
                        lblNoAmenaza.Visible = True
                    End If
                End If
            Next

            If Not siExisteCategoria Then
                lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblCategoriaNoCriticaEnEstudio"), idEstudio)
                lblNoAmenaza.Visible = True
            End If

        Else
            ' A study with no critical categories shows the message and still falls back to the
            ' category-only list. That way the user gets a list, with the warning shown alongside
            ' it.
            lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEstudioSinCategoria"), idEstudio)
            lblNoAmenaza.Visible = True
            CargarAmenazasAsociadasACategoria(lblIdCategoriaRiesgo.Text, lblIdEventoOperativo.Text)
        End If


    End Sub

    ''' <summary>
    ''' Fecha: 01/10/2010
    ''' Descipción: Carga las amenazas que tiene relacionada un evento operativo con una determinada
    ''' categoria, la cual está relacionada a un proceso y una empresa.
    ''' </summary>
    Protected Sub CargarAmenazasAsociadasACategoria(ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer)

        Dim reroLN As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        ' idEmpresa is refreshed from the label because this method is reached both from Page_Load
        ' and from postback handlers.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        Dim dsAnalisisEventoOperativo = reroLN.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(idCategoriaRiesgo, idEventoOperativo, idEmpresa)

        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

            ' Same preselection rule as the study branch: a non-null threat whose relacion flag is
            ' true is marked "checked".
            For Each fila As DsAnalisisEventoOperativo.TblAnalisisEventoOperativoRow In dsAnalisisEventoOperativo.TblAnalisisEventoOperativo

                If Not fila.IsidAmenazaNull() Then
                    If fila.relacion Then
                        fila.seleccionada = "checked"
                    End If
                End If

            Next

            gvListaAmenazas.DataSource = dsAnalisisEventoOperativo
            gvListaAmenazas.DataBind()
            gvListaAmenazas.Visible = True
            ' The radio list is aligned with the kind of list now shown, so pressing Buscar with
            ' "relacion" reproduces it.
            rblCriterio.SelectedValue = "relacion"

        Else
            ' The message is formatted with the category id and written into
            ' lblNoAmenazaCategoria, and the grid is left as it was.
            lblNoAmenazaCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoRelacionCategoriaAmenaza"), idCategoriaRiesgo)
        End If


    End Sub

    ''' <summary>
    ''' Fecha: 01/10/2010
    ''' Descripción: Muestra los elementos asociados al buscador.
    ''' </summary>
    Protected Sub verElementosDeBusqueda()

        ' The four search controls are always shown or hidden together.
        lblBuscar.Visible = True
        rblCriterio.Visible = True
        txtCriterio.Visible = True
        btnBuscar.Visible = True

    End Sub

    ''' <summary>
    ''' Fecha: 01/10/2010
    ''' Descripción: Oculta los elementos asociados al buscador.
    ''' </summary>
    Protected Sub OcultarElementosDeBusqueda()

        lblBuscar.Visible = False
        rblCriterio.Visible = False
        txtCriterio.Visible = False
        btnBuscar.Visible = False

    End Sub

    ''' <summary>
    ''' Fecha: 10/10/2010
    ''' Descripción: Se seleccionan las amenazas del evento operativo, una vez seleccionadas se obtiene
    ''' la amenazapor la cual se selecciona su respectiva relación
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' The selected threat is read from the raw posted form by the radio group name
        ' rbtSeleccionAmenaza. Nothing arrives when no radio button was checked, and an empty
        ' string compares equal to Nothing in VB.
        Dim idAmenazaSeleccionada As String = Request.Form("rbtSeleccionAmenaza")

        'Validar que se haya seleccionado una amanaza para relacionar
        Try
            ' Throwing and immediately catching is how the validation error is routed to the error
            ' control. The handler then exits before anything is saved.
            If idAmenazaSeleccionada = "" Then
                Dim ex As New ExceptionLogicaNegocio
                Dim err As New ErrorLogicaNegocio
                err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "rfvSeleccionProceso"))
                ex.agregarError(err)
                ucErroresLN.llenarErrores(ex)
                Throw ex
            End If
        Catch excepcion As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        'Asignar los datos al DataSet para enviarlos a la capa de logica de negocio
        Dim dsAnalisisEventoOperativo As New DsAnalisisEventoOperativo
        ' A single new row is added, and the row at index 0 below is that row. The business layer
        ' receives the threat, event and category in this one-row dataset.
        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.AddTblAnalisisEventoOperativoRow(dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.NewTblAnalisisEventoOperativoRow)

        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza = CInt(idAmenazaSeleccionada)

        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idEventoOperativo = idEventoOperativo
        ' The category comes from the label set by ConsultarSiProcesoTieneEstudio, converted
        ' implicitly to Integer.
        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idCategoriaRiesgo = lblIdCategoriaRiesgo.Text

        Dim reroLn As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        'Almacenar los datos en la base datos
        Try
            reroLn.GuardarRelacionAmenazaEvento(dsAnalisisEventoOperativo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        ' After a successful save the list is rebuilt through the same study-or-category path, so
        ' the newly related threat appears as checked.
        ConsultarSiProcesoTieneEstudio(lblIdEventoOperativo.Text)
    End Sub


    ''' <summary>
    ''' Fecha: 08/10/2010
    ''' Descripción: Permite buscar acuerdo con las opciones dadas en el radioButtons.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        gvListaAmenazas.Visible = False
        Dim reroLN As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' The category is looked up again from the event instead of taken from the label. When no
        ' row comes back, only lblNoAmenaza is made visible.
        Dim dsAnalisisEventoOperativo = reroLN.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)

        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

            Dim idCategoriaRiesgo As Integer = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idCategoriaRiesgo

            Dim dsAnalisisEventoOperativoResultado As DsAnalisisEventoOperativo

            ' Three criteria share one grid. Column 3 is shown only for "amenaza" (materialized
            ' threats) and is hidden for "relacion" and "descripcion".
            If rblCriterio.SelectedValue = "relacion" Then

                ' Conversion of lblIdEmpresa.Text requires the company id to have been supplied on
                ' first load.
                idEmpresa = CInt(lblIdEmpresa.Text)

                dsAnalisisEventoOperativoResultado = reroLN.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(idCategoriaRiesgo, idEventoOperativo, idEmpresa)

                ' An empty result hides the grid and shows the generic lblNoExiste message. A
                ' non-empty one hides that message again.
                If dsAnalisisEventoOperativoResultado.Tables(0).Rows.Count <= 0 Then
                    gvListaAmenazas.Visible = False
                    lblNoAmenazaCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAmenazaCategoria.Visible = True
                Else
                    gvListaAmenazas.Columns.Item(3).Visible = False
                    gvListaAmenazas.DataSource = dsAnalisisEventoOperativoResultado
                    gvListaAmenazas.DataBind()
                    gvListaAmenazas.Visible = True
                    lblNoAmenazaCategoria.Visible = False

                End If

            ElseIf rblCriterio.SelectedValue = "amenaza" Then

                idEmpresa = CInt(lblIdEmpresa.Text)

                dsAnalisisEventoOperativoResultado = reroLN.ConsultarAmenazasMaterializadasPorCategoriaRiesgo(idCategoriaRiesgo, idEmpresa)

                If dsAnalisisEventoOperativoResultado.Tables(0).Rows.Count <= 0 Then
                    gvListaAmenazas.Visible = False
                    lblNoAmenazaCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAmenazaCategoria.Visible = True
                Else
                    gvListaAmenazas.Columns.Item(3).Visible = True
                    gvListaAmenazas.DataSource = dsAnalisisEventoOperativoResultado
                    gvListaAmenazas.DataBind()
                    gvListaAmenazas.Visible = True
                    lblNoAmenazaCategoria.Visible = False

                End If

            ElseIf rblCriterio.SelectedValue = "descripcion" Then
                Dim criterio As String

                Try
                    ' An empty search text is rejected with the same throw-and-catch pattern used
                    ' in btnAceptar, and no query runs.
                    If txtCriterio.Text = "" Then
                        Dim ex As New ExceptionLogicaNegocio
                        Dim err As New ErrorLogicaNegocio
                        err.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCriterio"))
                        ex.agregarError(err)
                        ucErroresLN.llenarErrores(ex)
                        Throw ex
                    End If
                Catch excepcion As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try

                criterio = txtCriterio.Text
                ' This branch uses the idEmpresa set in Page_Load rather than reconverting the
                ' label.
                dsAnalisisEventoOperativoResultado = reroLN.ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(criterio, idCategoriaRiesgo, idEmpresa)

                If dsAnalisisEventoOperativoResultado.Tables(0).Rows.Count <= 0 Then
                    gvListaAmenazas.Visible = False
                    lblNoAmenazaCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAmenazaCategoria.Visible = True
                Else
                    gvListaAmenazas.Columns.Item(3).Visible = False
                    gvListaAmenazas.DataSource = dsAnalisisEventoOperativoResultado
                    gvListaAmenazas.DataBind()
                    gvListaAmenazas.Visible = True
                    lblNoAmenazaCategoria.Visible = False

                End If

            End If

        Else
            lblNoAmenaza.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Fecha: 18/10/2010
    ''' Descripción: El usuario oprime el boton Volver
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both navigation buttons rely on the fields restored from the labels in Page_Load, since
        ' they are not set elsewhere on a postback.
        Response.Redirect("AnalisisEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    Protected Sub btnMantenimientoAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoAmenaza.Click
        Response.Redirect("EditarAmenazaRERO.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    ''' <summary>
    ''' Fecha: 18/10/2010
    ''' Descripción: Cuando el usuario oprime el botón Ver del listado de amenzas, se debe direccionar por
    '''  medio de request a la pagina ListarEventosOcurridosPorAmenaza.aspx, enviando los parámetros de: IdAmenaza,
    '''  IdEventoOperativo.
    ''' Para este caso se envian los parámetros de IdAmenaza e IdEventoOperativo, la página
    ''' ListarEventosOcurridosPorAmenaza se encarga de obtener el respectivo IdEmpresa a partir del IdEventoOperativo
    ''' enviado.
    ''' </summary>
    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Try
            ' The grid's VER command carries the threat id in its CommandArgument. Any other
            ' command name is ignored.
            If e.CommandName = "VER" Then
                'obtener el id de la amenaza
                Dim idAmenaza As Integer = CInt(e.CommandArgument)
                'redireccionar a la página de ListarEventosOcurridosPorAmenaza
                'enviando el Id de la amenaza y el del evento operativo
                Response.Redirect("ListarEventosOcurridosPorAmenaza.aspx?IdAmenaza=" & idAmenaza & "&IdEventoOperativo=" & lblIdEventoOperativo.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    '''  Fecha Creación: 16/12/2010
    '''  Descpción: Consulta las amenazas materializadas relacionadas a la categorias de riesgo
    ''' asociadas al analisis del evento operativo 
    ''' </summary>
    Protected Sub RealizarConsultaPorAmenazasMaterializadas(ByVal idEventoOperativo As Integer)

        Dim reroLN As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisisEventoOperativo = reroLN.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)

        ' Preselecting "amenaza" means a later Buscar click repeats this same materialized-threat
        ' query.
        rblCriterio.SelectedValue = "amenaza"
        ' Unlike the category branch, this conversion runs before the result check, so an empty
        ' company label fails here.
        idEmpresa = CInt(lblIdEmpresa.Text)

        ' When the event has no category row, nothing is changed and no message is shown.
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then

            Dim idCategoriaRiesgo As Integer = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idCategoriaRiesgo
            Dim dsAnalisisEventoOperativoResultado As DsAnalisisEventoOperativo

            dsAnalisisEventoOperativoResultado = reroLN.ConsultarAmenazasMaterializadasPorCategoriaRiesgo(idCategoriaRiesgo, idEmpresa)

            If dsAnalisisEventoOperativoResultado.Tables(0).Rows.Count <= 0 Then
                gvListaAmenazas.Visible = False
                lblNoAmenazaCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoAmenazaCategoria.Visible = True
            Else
                ' Column 3 is made visible to match the "amenaza" layout used by btnBuscar.
                gvListaAmenazas.Columns.Item(3).Visible = True
                gvListaAmenazas.DataSource = dsAnalisisEventoOperativoResultado
                gvListaAmenazas.DataBind()
                gvListaAmenazas.Visible = True
                lblNoAmenazaCategoria.Visible = False

            End If

        End If

    End Sub

End Class
