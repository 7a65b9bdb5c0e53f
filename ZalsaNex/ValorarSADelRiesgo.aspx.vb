Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
Imports AccesoDatos
''' <summary>
'''  Clase que hospeda la logica de programación de la vista 'ValorarSADelRiesgo.aspx'
''' </summary>
Partial Public Class ValorarSADelRiesgo
    Inherits BasePage
    ''' <summary>
    ''' Funcion: variable para almacenar Id de la empresa
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id del Estudio
    ''' </summary>
    Dim idEstudio As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id de la Pagina 
    ''' </summary>
    Dim idPagina As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id de la Categoria
    ''' </summary>
    Dim idEstudioCategoria As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id del Area 
    ''' </summary>
    Dim idEstudioArea As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id del Escenario 
    ''' </summary>
    Dim idEstudioEscenario As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Promedio General
    ''' </summary>
    Dim promedioGeneral As String
    ''' <summary>
    ''' Funcion: variable para almacenar Id del Monitoreo Actual
    ''' </summary>
    Dim idMonitoreoActual As Integer
    ''' <summary>
    ''' Funcion: variable para almacenar Id de la Oficina
    ''' </summary>
    Dim idEstudioOficina As Integer
    ''' <summary>
    ''' Funcion: variable para actualizar estado
    ''' </summary>
    Dim actualizarEstado As Boolean

    ''' <summary>
    ''' Procedimiento Page_Load de la vista 'ValorarSADelRiesgo.aspx'
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Query-string values are read only on the first request. They are copied into the hidden
        ' id labels so that, on postbacks, the block at the end of Page_Load can rebuild the
        ' fields from the labels, because page fields start at zero on every request.
        If Not IsPostBack Then

            ' The labels receive the raw query-string text, and the end of Page_Load turns it back
            ' into numbers with CInt on every request. Each value must therefore be integer text
            ' or absent, because CInt throws on non-numeric text.
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdEstudio.Text = Request.Item("IdEstudio")
            lblIdPagina.Text = Request.Item("IdPagina")
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
            End If
            ' IdEstudio is handled before IdPagina because obtenerDatosEstudio sets
            ' actualizarEstado and lblIdMonitoreo. ManejoDeEstados and the list loaders below read
            ' those values.
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = CInt(Request.Item("IdEstudio"))
                ' The function returns the label text, which is converted implicitly to Integer
                ' here. The same value stays in lblIdMonitoreo, so later postbacks can restore it.
                idMonitoreoActual = obtenerDatosEstudio(idEstudio)
            End If

            If Not IsNothing(Request.Item("IdPagina")) Then
                idPagina = CInt(Request.Item("IdPagina"))
                ' This runs once, on the first load, before any list is filled. Without IdEstudio,
                ' idEstudio is 0 and actualizarEstado stays False, so ManejoDeEstados updates
                ' nothing.
                ManejoDeEstados(idEstudio, idPagina)
                ' idPagina selects how the page groups its data: 0 by areas, 1 by scenarios, 2 by
                ' risk categories and 3 by offices. Any other value shows none of the four modules
                ' and loads no data.
                If idPagina = 0 Then
                    'MODULO POR AREAS DE MONITOREO
                    lblValorarSAArea.Visible = True
                    drpAreas.Visible = True
                    lblSeleccionArea.Visible = True
                    lblRutaArea.Visible = True
                    ' Filling the list also binds the threat grid and the semaphore for the first
                    ' area, because LlenarDatosAreas ends by calling cargarAreas.
                    LlenarDatosAreas(idEstudio)

                    ' This is called only on the first load, with the study id, and only after the
                    ' area list and both grids have been bound.
                    ActualizarDatosMonitoreoPorArea(idEstudio)
                Else
                    If idPagina = 1 Then
                        'MODULO POR ESCENARIO
                        lblValorarSAEscenario.Visible = True
                        drpEscenarios.Visible = True
                        lblSeleccionEscenario.Visible = True
                        lblRutaEscenario.Visible = True
                        ' Filling the scenario list also shows the threats and the semaphore of
                        ' the first scenario, through cargarEscenarios.
                        LlenarDatosEscenarios(idEstudio)

                        ' The scenario risk profile of the current monitoring is updated once, on
                        ' the first load, after the grids are bound.
                        ActualizarDatosMonitoreoPorEscenario(idEstudio)

                    Else
                        If idPagina = 2 Then
                            'MODULO POR CATEGORIAS DE RIESGO
                            lblValorarSARiesgo.Visible = True
                            drpCategorias.Visible = True
                            lblRutaCategoria.Visible = True
                            ' Filling the category list also shows the threats and the semaphore
                            ' of the first category, through cargarCategorias.
                            LlenarDatosCategorias(idEstudio)

                            ' The category risk profile of the current monitoring is updated once,
                            ' on the first load, after the grids are bound.
                            ActualizarDatosMonitoreoPorCategoria(idEstudio)
                            lblSeleccionCategoria.Visible = True
                        Else
                            If idPagina = 3 Then
                                'MODULO POR OFICINAS ASOCIADAS A AREAS DE MONITOREO
                                lblValorarSAOficina.Visible = True
                                drpOficinas.Visible = True
                                lblSeleccionOficina.Visible = True
                                lblRutaOficina.Visible = True
                                ' Offices mode passes the current monitoring id that
                                ' obtenerDatosEstudio has just stored. Unlike the other three
                                ' modes, it makes no monitoring update call.
                                LlenarDatosOficinas(idEstudio, idMonitoreoActual)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' On every request, including the first, the ids are taken back from the labels, which
        ' keep their text across postbacks. Dropdown and button handlers run after Load, so they
        ' rely on these restored values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdPagina.Text <> "" Then
            idPagina = CInt(lblIdPagina.Text)
        End If
        ' Only obtenerDatosEstudio fills lblIdMonitoreo. When no IdEstudio was given, the label
        ' stays empty and idMonitoreoActual remains 0.
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreoActual = CInt(lblIdMonitoreo.Text)
        End If
        ' The list of excluded controls is filled on every request, after idPagina is restored,
        ' because the average button is added only in areas mode.
        habilitarControles()

    End Sub
    ''' <summary>
    ''' Función que habilita controles que quedan excluidos del read only de la página
    ''' </summary>
    Public Function habilitarControles()
        ' This assumes a Sesion object is stored under WebCambios.DATOS_SESION. If none is stored,
        ' reading IdPerfil throws.
        Dim sesionUsuario As Sesion
        sesionUsuario = Session.Item(WebCambios.DATOS_SESION)

        ' Only profile 6 adds controls here: the four selection lists and, in areas mode, the
        ' average button go into ControlesExcluidosReadOnly. Other profiles add nothing.
        If sesionUsuario.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpAreas)
            ControlesExcluidosReadOnly.Add(drpCategorias)
            ControlesExcluidosReadOnly.Add(drpEscenarios)
            ControlesExcluidosReadOnly.Add(drpOficinas)
            If idPagina = 0 Then
                ControlesExcluidosReadOnly.Add(btnVerPromedioPE)
            End If
        End If
        ' The function declares no return type, so it returns the list as Object. Page_Load
        ' ignores the returned value.
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Procedimiento que obtiene datos del estudio
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Protected Function obtenerDatosEstudio(ByVal idEstudio As Integer)
        ' The study is loaded, and its current monitoring id and its names are copied into labels.
        ' Only the first row of TblEstudio is read, so the study must exist or the index throws.
        Dim dsDatosEstudio As DsEstudio
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno
        servicioEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsDatosEstudio = servicioEtapaUno.CargarEstudio(idEstudio)
        lblIdMonitoreo.Text = dsDatosEstudio.TblEstudio(0).idMonitoreoActual
        lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio

        ' actualizarEstado becomes True only when the study is not finished. Fields reset on every
        ' request and this runs only on the first load, so the flag affects only the
        ' ManejoDeEstados call of that same request.
        If dsDatosEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

        ' The method returns the label text rather than the typed column, so callers receive a
        ' string that is converted implicitly.
        Return lblIdMonitoreo.Text
    End Function

    ''' <summary>
    ''' Procedimiento para cargar datos de la categoria en el dropdownlist
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Private Sub LlenarDatosCategorias(ByVal idEstudio As Integer)
        ' The list holds the categories linked to the study's current monitoring areas, showing
        ' descripcionCategoria and keeping idEstudioCategoria as the value. The column names come
        ' from the typed dataset, so they follow its schema.
        Dim servicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsCategorias As DsEstudioCategoria
        servicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsCategorias = servicioEtapaSiete.ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(idEstudio)
        drpCategorias.DataSource = dsCategorias
        drpCategorias.DataTextField = dsCategorias.TblEstudioCategoria.descripcionCategoriaColumn.ColumnName
        drpCategorias.DataValueField = dsCategorias.TblEstudioCategoria.idEstudioCategoriaColumn.ColumnName
        drpCategorias.DataBind()
        ' After DataBind the first item is selected, so cargarCategorias shows the threats and
        ' semaphore for that category. With an empty list it returns and shows nothing.
        cargarCategorias()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar datos del escenario en el dropdownlist
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)
        ' The list holds the scenarios linked to the current monitoring areas, showing
        ' descripcionEscenario and keeping idEstudioEscenario as the value.
        Dim servicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsEscenario As DsEstudioEscenario
        servicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsEscenario = servicioEtapaSiete.ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(idEstudio)
        drpEscenarios.DataSource = dsEscenario
        drpEscenarios.DataTextField = dsEscenario.TblEstudioEscenario.descripcionEscenarioColumn.ColumnName
        drpEscenarios.DataValueField = dsEscenario.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpEscenarios.DataBind()
        ' The first scenario is selected after binding and loaded immediately. An empty list
        ' leaves the grids hidden.
        cargarEscenarios()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar datos de las áreas en el dropdownlist
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Private Sub LlenarDatosAreas(ByVal idEstudio As Integer)

        ' The list holds the current monitoring areas of the study, showing identificadorNombre
        ' and keeping idEstudioArea as the value.
        Dim servicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsArea As DsEstudioArea
        servicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsArea = servicioEtapaSiete.ConsultarAreasDeMonitoreoActualPorIdEstudio(idEstudio)
        drpAreas.DataSource = dsArea
        drpAreas.DataTextField = dsArea.TblEstudioArea.identificadorNombreColumn.ColumnName
        drpAreas.DataValueField = dsArea.TblEstudioArea.idEstudioAreaColumn.ColumnName
        drpAreas.DataBind()
        ' The first area is selected after binding, so its threats, semaphore and average button
        ' appear at once.
        cargarAreas()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar datos de la oficina en el dropdownlist
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    ''' <param name="idMonitoreoActual">Id del monitoreo actual</param>
    Private Sub LlenarDatosOficinas(ByVal idEstudio As Integer, ByVal idMonitoreoActual As Integer)
        ' The list holds the offices of the current monitoring, so it depends on idMonitoreoActual
        ' having been read from the study first.
        Dim servicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsOficinas As DsEstudioOficina
        servicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        dsOficinas = servicioEtapaSiete.ConsultarOficinasPertenecientesAlMonitoreoActual(idEstudio, idMonitoreoActual)
        drpOficinas.DataSource = dsOficinas
        drpOficinas.DataTextField = dsOficinas.TblEstudioOficina.idNombreOficinaColumn.ColumnName
        drpOficinas.DataValueField = dsOficinas.TblEstudioOficina.idEstudioOficinaColumn.ColumnName
        drpOficinas.DataBind()
        ' The first office is loaded right away. With no offices, cargarOficinas shows
        ' lblSinOficina instead of the grids.
        cargarOficinas()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar escenario a partir de un dropdownlist
    ''' </summary>
    Protected Sub cargarEscenarios()
        ' The threats of the selected scenario are loaded into gvListaAmenaza and the semaphore is
        ' rebuilt. This runs after the list is filled and again on every selection change.
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim dsAmenazas As DsEstudioAmenaza
        ' With no scenarios, the grid, its label and the semaphore stay hidden.
        If drpEscenarios.Items.Count() = 0 Then
            Exit Sub
        End If
        ' The field must be set before DataBind, because the footer branch of
        ' gvListaAmenaza_RowDataBound reads idEstudioEscenario to fetch the averages. The string
        ' SelectedValue is converted implicitly to Integer.
        idEstudioEscenario = drpEscenarios.SelectedValue
        ' idEmpresa, idEstudio and idMonitoreoActual come from the fields, which Page_Load
        ' restores from the labels before any postback handler runs.
        dsAmenazas = daoCumplimiento.CumplimientoXEscenario(idEmpresa, idEstudio, idMonitoreoActual, idEstudioEscenario)
        gvListaAmenaza.DataSource = dsAmenazas
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
        lblAmenazas.Visible = True
        MostrarSemaforo()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar area a partir de un dropdownlist
    ''' </summary>
    Protected Sub cargarAreas()

        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim dsAmenazas As DsEstudioAmenaza
        ' With no areas, the method returns before the average button, the grid and the semaphore
        ' are shown.
        If drpAreas.Items.Count() = 0 Then
            Exit Sub
        End If
        ' The value is set before DataBind because the footer row reads idEstudioArea to compute
        ' the area averages.
        idEstudioArea = drpAreas.SelectedValue
        ' The average button appears only once an area exists. This matches habilitarControles,
        ' which excludes the button from read-only only in areas mode.
        btnVerPromedioPE.Visible = True
        ' Unlike the other loaders, this call takes the ids straight from the label texts. The
        ' labels hold the same values as the fields.
        dsAmenazas = daoCumplimiento.CumplimientoXAreaEscenario(CInt(lblIdEmpresa.Text), CInt(lblIdEstudio.Text), CInt(lblIdMonitoreo.Text), idEstudioArea)
        gvListaAmenaza.DataSource = dsAmenazas
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
        lblAmenazas.Visible = True

        MostrarSemaforo()
    End Sub

    ''' <summary>
    ''' Procedimiento para cargar oficina a partir de un dropdownlist
    ''' </summary>
    Protected Sub cargarOficinas()
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim ServicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno
        Dim dsAmenazas As DsEstudioAmenaza
        ServicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        servicioEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' When the current monitoring has no offices, only lblSinOficina is shown, and the grid
        ' and semaphore stay hidden.
        If drpOficinas.Items.Count() > 0 Then
            ' The value is set before DataBind because the footer branch reads idEstudioOficina
            ' for the office averages.
            idEstudioOficina = drpOficinas.SelectedValue

            dsAmenazas = daoCumplimiento.CumplimientoXOficina(idEmpresa, idEstudio, idMonitoreoActual, idEstudioOficina)
            gvListaAmenaza.DataSource = dsAmenazas
            gvListaAmenaza.DataBind()
            gvListaAmenaza.Visible = True
            lblAmenazas.Visible = True

            MostrarSemaforo()
        Else
            lblSinOficina.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Procedimiento para cargar categoría a partir de un dropdownlist
    ''' </summary>
    Protected Sub cargarCategorias()
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim servicioEtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsAmenazas As DsEstudioAmenaza
        servicioEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        ' With no categories, the method returns and nothing from the grids is shown.
        If drpCategorias.Items.Count() = 0 Then
            Exit Sub
        End If
        ' The value is set before DataBind because the footer branch reads idEstudioCategoria for
        ' the category averages.
        idEstudioCategoria = drpCategorias.SelectedValue
        dsAmenazas = daoCumplimiento.CumplimientoXCategoriaArea(idEmpresa, idEstudio, idMonitoreoActual, idEstudioCategoria)

        gvListaAmenaza.DataSource = dsAmenazas
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
        lblAmenazas.Visible = True

        MostrarSemaforo()
    End Sub

    ''' <summary>
    ''' Procedimiento para actualizar datos del monitoreo actual por Área
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Protected Sub ActualizarDatosMonitoreoPorArea(ByVal idEstudio)

        ' The parameter is declared without a type, so the study id reaches the service as Object
        ' and is converted there by late binding.
        Dim servicioSGREtapaSiete As ISistemaGestionRiesgosEtapaSiete
        servicioSGREtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        servicioSGREtapaSiete.ActualizarDatosMonitoreoActualPorArea(idEstudio)
    End Sub

    ''' <summary>
    ''' Procedimiento para actualizar datos del monitoreo actual por Escenario
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Protected Sub ActualizarDatosMonitoreoPorEscenario(ByVal idEstudio)

        Dim servicioSGREtapaSiete As ISistemaGestionRiesgosEtapaSiete
        servicioSGREtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        ' This is the same service as in the area case, but the call updates the risk profile
        ' grouped by scenario.
        servicioSGREtapaSiete.ActualizarPerfilRiesgoMonitoreoPorEscenario(idEstudio)
    End Sub
    ''' <summary>
    ''' Procedimiento para actualizar datos del monitoreo actual por Categoria de Riesgo
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    Protected Sub ActualizarDatosMonitoreoPorCategoria(ByVal idEstudio)
        Dim servicioSGREtapaSiete As ISistemaGestionRiesgosEtapaSiete
        servicioSGREtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        ' This is the same service again, with the risk profile grouped by risk category.
        servicioSGREtapaSiete.ActualizarPerfilRiesgoMonitoreoPorCategoria(idEstudio)
    End Sub
    ''' <summary>
    ''' Procedimiento para cargar semáforo en formato tabla, a partir de las amenazas de la grilla 'gvListaAmenaza'
    ''' </summary>
    Private Sub MostrarSemaforo()
        ' A matrix is built in gvSemaforo, with one row per inherent-risk value of the company and
        ' one column per existing-protection level. Each cell gets a read-only textbox, coloured
        ' from the company's semaphore method, that lists the ids of the threats falling in that
        ' cell for the current selection.
        Dim color As Object
        Dim celda As TableCell
        Dim filas() As DataRow
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento
        Dim daoConsultaSemaforo As DaoSemaforo
        Dim dsSemaforo As DataSet
        Dim dsDatosEmpresa As DsEmpresa
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa
        Dim servicioSGREtapaSiete As ISistemaGestionRiesgosEtapaSiete
        Dim dsValorAmenaza As DsEstudioAmenaza = Nothing
        lblPE.Visible = True
        lblRAC.Visible = True

        ' Both parameter sets are read per company. Their order fixes the layout: protection rows
        ' give the columns from left to right, and inherent-risk rows give the rows from top to
        ' bottom.
        Dim servicioConfiguracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRiesgosInherentes As DsRiesgoInherente = servicioConfiguracion.ConsultarRiesgoInherente(idEmpresa)
        Dim dsProteccionRR As DsProteccionRiesgo = servicioConfiguracion.CargarParametrosPeyRr(idEmpresa)
        Dim table As New DataTable

        servicioSGREtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim tipoInt As Type = Type.GetType("System.Int32")
        Dim tipoString As Type = Type.GetType("System.String")
        Dim txtValor As TextBox
        Dim nombreColumnaRiesgo As String = String.Format(GetGlobalResourceObject("Idioma", "lblValor"))

        ' The first two columns hold the hidden risk id and the risk value. Every protection
        ' column therefore sits at grid cell index k and matches protection row k-2.
        table.Columns.Add("idRiesgo", tipoInt)
        table.Columns.Add(nombreColumnaRiesgo, tipoInt)

        Dim columna As Int32 = 0

        ' Each protection level's valorProteccion becomes a column name. DataColumnCollection.Add
        ' rejects duplicate names, so these values must be distinct.
        For Each protExistente As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow In dsProteccionRR.TblProtExistenteRiesgoResidual
            table.Columns.Add(protExistente.valorProteccion, tipoString)
        Next

        ' Only the id and the value are filled. The protection cells stay empty and receive their
        ' content as controls after binding.
        For Each riesgoInherente As DsRiesgoInherente.TblRiesgoInherenteRow In dsRiesgosInherentes.TblRiesgoInherente
            Dim row As DataRow = table.NewRow()
            row.Item("idRiesgo") = riesgoInherente.idRiesgo
            row.Item(nombreColumnaRiesgo) = riesgoInherente.valorRiesgoInherente
            table.Rows.Add(row)
        Next
        ' Carga del descriptivo proveniente de los parámetros de riesgo inherente y protección existente
        gvSemaforo.DataSource = table
        ' The cell positions used below assume that the grid generates its columns from the table,
        ' in table order.
        gvSemaforo.DataBind()
        gvSemaforo.HeaderRow.Cells(0).Visible = True
        gvSemaforo.HeaderRow.Cells(0).Visible = False

        ' Consulta del semáforo
        servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The semaphore follows the method configured for the company, taken from the first row of
        ' tblEmpresa.
        dsDatosEmpresa = servicioConfiguracionEmpresa.ObtenerNombreMetodoPorEmpresa(idEmpresa)
        daoConsultaSemaforo = New DaoSemaforo()

        ' The semaphore is queried once. Each cell then filters the first table in memory by its
        ' coordinates.
        dsSemaforo = daoConsultaSemaforo.ConsultarSemaforo(dsDatosEmpresa.tblEmpresa(0).idMetodo, 0, 0)

        'Construccion del semáforo
        For Each gvrSemaforo As GridViewRow In gvSemaforo.Rows
            ' Only data rows receive controls. The header and footer are handled after the loop.
            If gvrSemaforo.RowType = DataControlRowType.DataRow Then
                ' Cell 0 holds idRiesgo and is hidden. Cell 1 holds the inherent-risk value in
                ' bold, and that text also serves as the Y coordinate.
                gvrSemaforo.Cells(0).Visible = False
                gvrSemaforo.Cells(1).Font.Bold = True
                ' Example with two protection levels: columna takes the values 2 and 3, which read
                ' protection rows 0 and 1.
                For columna = 2 To gvrSemaforo.Cells.Count - 1
                    celda = gvrSemaforo.Cells(columna)
                    txtValor = New TextBox()
                    txtValor.Width = 100
                    txtValor.Height = 80
                    txtValor.TextMode = TextBoxMode.MultiLine
                    celda.Controls.Add(txtValor)

                    ' se añade el descriptivo 
                    Dim lblValor As New Label()
                    ' Hidden labels keep the protection id and value inside the cell. The value
                    ' label is then passed to the threat queries below.
                    lblValor.Text = dsProteccionRR.TblProtExistenteRiesgoResidual(columna - 2).idProteccion
                    lblValor.Visible = False
                    celda.Controls.Add(lblValor)

                    Dim lblValorProteccion As New Label()
                    lblValorProteccion.Text = dsProteccionRR.TblProtExistenteRiesgoResidual(columna - 2).valorProteccion
                    lblValorProteccion.Visible = False
                    celda.Controls.Add(lblValorProteccion)

                    ' X is columna-1, so the first protection column is X=1, and Y is the text of
                    ' cell 1. For example, columna 3 on a row with risk value 4 gives the filter
                    ' "ejeX=2 and ejeY=4". Only the first match is used, so every pair needs a
                    ' semaphore row, otherwise filas(0) throws.
                    filas = dsSemaforo.Tables(0).Select("ejeX=" & (columna - 1) & " and ejeY=" & gvrSemaforo.Cells(1).Text)
                    ' The colours arrive as Spanish words. Any other word leaves the default
                    ' colours, and verde is the only case that also switches to white text.
                    color = filas(0).Item("color")
                    If color = "rojo" Then
                        txtValor.BackColor = System.Drawing.Color.Red
                    ElseIf color = "amarillo" Then
                        txtValor.BackColor = System.Drawing.Color.Yellow
                    ElseIf color = "naranja" Then
                        txtValor.BackColor = System.Drawing.Color.Orange
                    ElseIf color = "verde" Then
                        txtValor.BackColor = System.Drawing.Color.Green
                        txtValor.ForeColor = System.Drawing.Color.White
                    End If

                    ' Each mode queries the threats of its current selection, limited to this
                    ' cell's risk value and protection value. The selected id is read from the
                    ' dropdown again for every cell.
                    Select Case idPagina
                        Case 0 'Areas
                            idEstudioArea = drpAreas.SelectedValue

                            dsValorAmenaza = daoCumplimiento.CumplimientoXAreaSemaforo(idEmpresa, idEstudio, idMonitoreoActual, idEstudioArea, CInt(gvrSemaforo.Cells(1).Text), lblValorProteccion.Text)

                        Case 1 'Escenarios
                            idEstudioEscenario = drpEscenarios.SelectedValue
                            dsValorAmenaza = daoCumplimiento.CumplimientoXEscenarioSemaforo(idEmpresa, idEstudio, idMonitoreoActual, idEstudioEscenario, CInt(gvrSemaforo.Cells(1).Text), lblValorProteccion.Text)

                        Case 2 'Categorias de Riesgo
                            idEstudioCategoria = drpCategorias.SelectedValue
                            dsValorAmenaza = daoCumplimiento.CumplimientoXCategoriaAreaSemaforo(idEmpresa, idEstudio, idMonitoreoActual, idEstudioCategoria, CInt(gvrSemaforo.Cells(1).Text), lblValorProteccion.Text)

                        Case 3 'Por oficinas
                            idEstudioOficina = drpOficinas.SelectedValue
                            dsValorAmenaza = daoCumplimiento.CumplimientoXOficinaSemaforo(idEmpresa, idEstudio, idMonitoreoActual, idEstudioOficina, CInt(gvrSemaforo.Cells(1).Text), lblValorProteccion.Text)
                    End Select

                    ' For example, threats 5 and 9 produce a line break, then 5, a line break,
                    ' then 9. The box therefore starts with an empty line and shows one id per
                    ' line. dsValorAmenaza is set only in modes 0 to 3, the only modes whose lists
                    ' lead here.
                    Dim descriptivo As String = ""
                    For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsValorAmenaza.TblEstudioAmenaza
                        descriptivo += vbCrLf & amenaza.idAmenaza
                    Next

                    txtValor.Text = descriptivo
                    txtValor.ReadOnly = True
                    txtValor.Font.Size = 12

                Next

                columna = 2
            End If
        Next

        ' Header texts are copied one cell to the left into the footer, and the header is then
        ' hidden. With header cells idRiesgo, Valor, P1 and P2, footer cells 0 to 2 receive Valor,
        ' P1 and P2, which lines them up with the three visible data cells, since data rows hide
        ' cell 0.
        For columna = 1 To gvSemaforo.HeaderRow.Cells.Count - 1
            gvSemaforo.FooterRow.Cells(columna - 1).Text = gvSemaforo.HeaderRow.Cells(columna).Text
        Next
        ' When the For loop ends, columna equals the header cell count. This therefore hides the
        ' last footer cell, which received no text.
        gvSemaforo.FooterRow.Cells(columna - 1).Visible = False
        gvSemaforo.HeaderRow.Visible = False
    End Sub
    ''' <summary>
    ''' Procedimiento para el manejo de estados de la etapa séptima etapa
    ''' </summary>
    Protected Sub ManejoDeEstados(ByVal idEstudio As Integer, ByVal idPagina As Integer)
        ' The stage-seven PE and RR state is updated for the current mode, but only for users
        ' whose profile is not 6 and only while the study is not finished. An idPagina outside 0
        ' to 3 updates nothing.
        Dim servicioSGREtapa7 As ISistemaGestionRiesgosEtapaSiete
        Dim sesionUsuario As Sesion
        servicioSGREtapa7 = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        sesionUsuario = Session.Item(WebCambios.DATOS_SESION)
        ' In Visual Basic, Not binds tighter than And, so the negation covers only the profile
        ' comparison.
        If Not (sesionUsuario.IdPerfil = 6) And actualizarEstado Then
            If idPagina = 0 Then
                servicioSGREtapa7.ActualizarEstadoParaPEYRRPorArea(idEstudio)
            ElseIf idPagina = 1 Then
                servicioSGREtapa7.ActualizarEstadoParaPEYRRPorEscenario(idEstudio)
            ElseIf idPagina = 2 Then
                servicioSGREtapa7.ActualizarEstadoParaPEYRRPorCategoria(idEstudio)
            ElseIf idPagina = 3 Then
                servicioSGREtapa7.ActualizarEstadoParaPEYRRPorOficina(idEstudio)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Procedimiento para retornar a la página 'PerfilPERRMonitoreo.aspx'
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' The ids come from the fields that Page_Load restored from the labels. IdPagina is not
        ' passed back.
        Response.Redirect("PerfilPERRMonitoreo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
    ''' <summary>
    ''' Procedimiento para redireccionar a la página 'VerPromedioRRPorAreaSegunMonitoreoActual.aspx' y tenga el promedio de riesgo residual
    ''' </summary>
    Protected Sub btnVerPromedioPE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVerPromedioPE.Click
        ' The average page receives the company, study and monitoring ids. The button is shown
        ' only in areas mode.
        Response.Redirect("VerPromedioRRPorAreaSegunMonitoreoActual.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
    End Sub
    ''' <summary>
    ''' Procedimiento para generar reporte de riesgo residual y protección existente
    ''' </summary>
    Protected Sub btnReporteRR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporteRR.Click

        ' Each mode opens its own residual-risk report with the same three ids. With any other
        ' idPagina, the click does nothing.
        If idPagina = 0 Then
            Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 1 Then
            Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 2 Then
            Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 3 Then
            Response.Redirect("../Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        End If
    End Sub
    ''' <summary>
    ''' Procedimiento para generar reporte de calificación de la protección existente y nivel de criticidad de cada protección existente para cada amenaza
    ''' </summary>
    Protected Sub btnReporteEvaluacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporteEvaluacion.Click

        ' Each mode opens its own protection-evaluation report. With any other idPagina, the click
        ' does nothing.
        If idPagina = 0 Then
            Response.Redirect("../Reportes/Etapa7/ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 1 Then
            Response.Redirect("../Reportes/Etapa7/ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 2 Then
            Response.Redirect("../Reportes/Etapa7/ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        ElseIf idPagina = 3 Then
            Response.Redirect("../Reportes/Etapa7/ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdMonitoreo=" & idMonitoreoActual)
        End If
    End Sub
    ''' <summary>
    ''' Procedimiento que detecta el cambio de valor del drop down list y carga la nueva categoría
    ''' </summary>
    Protected Sub drpCategorias_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpCategorias.SelectedIndexChanged
        ' This runs after Page_Load has restored the ids, and it rebinds both the threat grid and
        ' the semaphore for the new category.
        cargarCategorias()
    End Sub
    ''' <summary>
    ''' Procedimiento que detecta el cambio de valor del drop down list y carga la nueva área
    ''' </summary>
    Protected Sub drpAreas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpAreas.SelectedIndexChanged
        ' This runs after the ids are restored and reloads the threats, the semaphore and the
        ' average button state for the new area.
        cargarAreas()
    End Sub
    ''' <summary>
    ''' Procedimiento que detecta el cambio de valor del drop down list y carga el nuevo escenario
    ''' </summary>
    Protected Sub drpEscenarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged
        ' This runs after the ids are restored and rebinds both grids for the new scenario.
        cargarEscenarios()
    End Sub
    ''' <summary>
    ''' Procedimiento que detecta el cambio de valor del drop down list y carga la nueva oficina
    ''' </summary>
    Protected Sub drpOficinas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpOficinas.SelectedIndexChanged
        ' This runs after the ids are restored and rebinds both grids for the new office.
        cargarOficinas()
    End Sub
    ''' <summary>
    ''' Procedimiento 'gvListaAmenaza_RowDataBound' de la grilla 'gvListaAmenaza'
    ''' </summary>
    ''' <param name="sender"> Objeto que invoca al evento </param>
    ''' <param name="e"> Argumento del evento </param>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        ' The header, data rows and footer are each formatted in their own branch. Cells 5, 6 and
        ' 7 are the grouping, PE and RR columns of the grid.
        Select Case e.Row.RowType
            Case DataControlRowType.Header
                Select Case idPagina
                    ' Scenario and category modes label column 5 as area. Areas, offices and any
                    ' other mode label it as scenario.
                    Case 1, 2 'Escenario o Categoria
                        e.Row.Cells(5).Text = GetGlobalResourceObject("Idioma", "lblArea")
                    Case Else
                        e.Row.Cells(5).Text = GetGlobalResourceObject("Idioma", "lblEscenario")

                End Select
            Case DataControlRowType.DataRow
                Dim lblColorPE As Label
                Dim lblColorRR As Label
                Dim lblPE As Label
                Dim lblRR As Label
                Dim lblPorcPE As Label
                Dim lblDescPE As Label
                Dim lblPorcRR As Label
                Dim lblDescRR As Label
                Dim color As String
                ' The template labels are looked up by ID. If one is missing from the row, the
                ' cast gives Nothing and reading its Text throws.
                lblColorPE = CType(e.Row.FindControl("lblColor"), Label)
                lblColorRR = CType(e.Row.FindControl("lblColorRR"), Label)
                lblPE = CType(e.Row.FindControl("lblPE"), Label)
                lblRR = CType(e.Row.FindControl("lblRR"), Label)
                lblPorcPE = CType(e.Row.FindControl("lblPorcPE"), Label)
                lblDescPE = CType(e.Row.FindControl("lblDescPE"), Label)
                lblPorcRR = CType(e.Row.FindControl("lblPorcRR"), Label)
                lblDescRR = CType(e.Row.FindControl("lblDescRR"), Label)
                ' For example, a resource PE, a percentage of 80 and a description of Alto give
                ' "PE 80 %<br/>Alto". The source labels are then hidden so each value appears only
                ' once.
                lblPE.Text = GetGlobalResourceObject("Idioma", "PE") & " " & lblPorcPE.Text & " %<br/>" & lblDescPE.Text
                lblRR.Text = GetGlobalResourceObject("Idioma", "RR") & " " & lblPorcRR.Text & " %<br/>" & lblDescRR.Text
                lblPorcPE.Visible = False
                lblDescPE.Visible = False
                lblPorcRR.Visible = False
                lblDescRR.Visible = False

                ' Cell 6 is coloured by the PE colour and cell 7 by the RR colour. Red uses white
                ' text and the other colours use black. Verde maps to LightGreen here, while the
                ' semaphore uses Green.
                color = lblColorPE.Text
                If color = "rojo" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.White
                ElseIf color = "amarillo" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                ElseIf color = "naranja" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                ElseIf color = "verde" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                End If

                color = lblColorRR.Text
                If color = "rojo" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.White
                ElseIf color = "amarillo" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                ElseIf color = "naranja" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                ElseIf color = "verde" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                End If
            ' The footer shows the averages for the current selection. It relies on the selected
            ' id field that the matching cargar method assigned before DataBind.
            Case DataControlRowType.Footer
                Dim daoCumplimiento As New DaoEvaluacionCumplimiento
                Dim dsCalificaciones As DataSet = Nothing
                Select Case idPagina
                    Case 0
                        dsCalificaciones = daoCumplimiento.CumplimientoXAreaEscenarioPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioArea)
                    Case 1
                        dsCalificaciones = daoCumplimiento.CumplimientoXEscenarioPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioEscenario)
                    Case 2
                        dsCalificaciones = daoCumplimiento.CumplimientoXCategoriaAreaPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioCategoria)
                    Case 3
                        dsCalificaciones = daoCumplimiento.CumplimientoXOficinaPromedio(idEmpresa, idEstudio, idMonitoreoActual, idEstudioOficina)
                End Select

                Dim lblPiePE As Label = CType(e.Row.FindControl("lblPiePE"), Label)
                Dim lblPieRR As Label = CType(e.Row.FindControl("lblPieRR"), Label)
                ' Only the first row of the first table is read, so the average query must return
                ' a row.
                lblPiePE.Text = GetGlobalResourceObject("Idioma", "PE") & " " & dsCalificaciones.Tables(0).Rows(0).Item("promedioPE").ToString() & " %<br/>" & dsCalificaciones.Tables(0).Rows(0).Item("textoPE")
                lblPieRR.Text = GetGlobalResourceObject("Idioma", "RR") & " " & dsCalificaciones.Tables(0).Rows(0).Item("promedioRR").ToString() & " %<br/>" & dsCalificaciones.Tables(0).Rows(0).Item("textoRR")
                e.Row.Cells(5).Text = GetGlobalResourceObject("Idioma", "lblPromedio")
                ' The average colours use the same word-to-colour mapping as the data rows,
                ' applied to the PE cell and then to the RR cell.
                Dim columnaColor As Object = dsCalificaciones.Tables(0).Rows(0).Item("promedioColorPE")
                If columnaColor = "rojo" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.White
                ElseIf columnaColor = "amarillo" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                ElseIf columnaColor = "naranja" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                ElseIf columnaColor = "verde" Then
                    e.Row.Cells(6).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(6).ForeColor = System.Drawing.Color.Black
                End If

                columnaColor = dsCalificaciones.Tables(0).Rows(0).Item("promedioColorRR")
                If columnaColor = "rojo" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.White
                ElseIf columnaColor = "amarillo" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                ElseIf columnaColor = "naranja" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                ElseIf columnaColor = "verde" Then
                    e.Row.Cells(7).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(7).ForeColor = System.Drawing.Color.Black
                End If
        End Select
    End Sub
End Class
