Imports System.Web.UI.WebControls
Imports Telerik.Reporting

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.BCP

''' <summary>
''' Code-behind for a page that shows a company's history of BCP monitorings, filtered by one
''' element chosen from a list of area types, areas, critical activities, categories or the offices
''' of one area. On the first request, Page_Load reads the query string and copies the ids it needs
''' into labels. On every request it reads those labels back into the private fields, because the
''' page object is rebuilt on each request. A radio list picks which grid cargarListaElementos
''' binds. A checkbox handler for each grid keeps one row checked, fills the monitoring grid and
''' sets the filter ids of the Telerik chart report. The report and back buttons then redirect,
''' carrying the company id and the checked row's id in the query string.
''' </summary>
Public Class VerHistoricoMonitoreoPERR
    Inherits BasePage

    ''' <summary>
    ''' Fields hold the ids for the current request only; Page_Load refills them from lblIdEmpresa,
    ''' lblIdMonitoreoBcp and lblIdentificadorArea, so handlers that run after Page_Load see the
    ''' values set on the first request.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idArea As Integer


#Region "Metodo de carga de la pagina"
    ''' <summary>
    ''' Runs the three query-string blocks in order, so the last one applies wins the view. For
    ''' example, ?IdEmpresa=5&amp;IdArea=12&amp;VerOficinas=True first binds area types for company
    ''' 5, then switches to the areas list, then shows only the offices of area 12 and hides the
    ''' radio list.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Query-string handling runs only on the first request; on postbacks the ids come from the
        ' labels below.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' idEmpresa must be set before the calls below, because cargarListaElementos reads
                ' the field rather than taking the id as a parameter.
                idEmpresa = CInt(Request("IdEmpresa"))
                ' The label keeps the company id across postbacks so it can be restored at the end
                ' of Page_Load.
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                ManejarEstadoVerHistoricoMonitoreosBcp(idEmpresa)
                ' Forces the area-type view after ConsultarMonitoreoPorIdEmpresa has already bound
                ' whatever list the radio list held at that moment.
                Me.rblElemento.SelectedValue = "TipoAreas"
                cargarListaElementos("TipoAreas")

            End If

            ' An IdArea without VerOficinas, as sent by btnVolverOficinas_Click, lands on the
            ' areas list.
            If Not IsNothing(Request("IdArea")) Then
                rblElemento.SelectedValue = "areas"
                cargarListaElementos("areas")
            End If

            If Not IsNothing(Request("VerOficinas")) Then
                ' The area id is read only here, so VerOficinas is expected to arrive together
                ' with IdArea.
                idArea = CInt(Request("IdArea"))
                Me.consultarOficinasPorArea(idArea)
                rblElemento.Visible = False
                ' Stored so btnVolverOficinas_Click and later postbacks can still find the area
                ' being browsed.
                lblIdentificadorArea.Text = CStr(idArea)
            End If

        End If

        ' Runs on every request, including postbacks, and restores the fields from the labels; an
        ' empty label leaves the field at 0.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(Me.lblIdMonitoreoBcp.Text)
        End If
        If Me.lblIdentificadorArea.Text <> "" Then
            idArea = CInt(Me.lblIdentificadorArea.Text)
        End If

        ' Called on every request, after the fields are restored.
        habilitarControles()
    End Sub

    ''' <summary>
    ''' metodo para evitar que los usuarios pueda hacer cambios en controles del formulario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>MODIFICADO: 12/05/2010</remarks>
    Public Function habilitarControles()
        ' Reads the user session and, for profile 6 only, adds the selection grids and the radio
        ' list to the base page's ControlesExcluidosReadOnly list. The same list is returned
        ' whether or not anything was added.
        Dim sesionUsuario As Sesion
        sesionUsuario = Session(WebCambios.DATOS_SESION)
        If sesionUsuario.IdPerfil = 6 Then
            Me.ControlesExcluidosReadOnly.Add(Me.gvAreas)
            Me.ControlesExcluidosReadOnly.Add(Me.gvCategorias)
            Me.ControlesExcluidosReadOnly.Add(Me.gvEscenarios)
            Me.ControlesExcluidosReadOnly.Add(Me.gvOficinas)
            Me.ControlesExcluidosReadOnly.Add(Me.gvTipoArea)
            Me.ControlesExcluidosReadOnly.Add(Me.rblElemento)
        End If

        Return Me.ControlesExcluidosReadOnly
    End Function

#End Region

#Region "Metodos de carga de elementos"

    ''' <summary>
    ''' metodo para buscar el nombre de la empresa seleccionada
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaSeleccionada As Integer)
        ' Shows the company name from the first row returned, so the call expects the company to
        ' exist; an empty tblEmpresa would fail on index 0.
        Dim servicioBL As IConfiguracionEmpresa
        servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim empresas As DsEmpresa = servicioBL.CargarEmpresa(idEmpresaSeleccionada)

        lblNombreEmpresa.Text = empresas.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' metodo para validar que una auditoriad e una empresa ya se encuantre monitoreada
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <remarks></remarks>
    Private Function ConsultarMonitoreoPorIdEmpresa(idEmpresa As Integer)
        ' Puts the id of the current monitoring in lblIdMonitoreoBcp when the service returns at
        ' least one row, then rebinds the list for the radio list's current value and returns the
        ' label text. Page_Load does not use the returned value.
        Dim servicio As IMonitoreoBcp
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim ElementoSeleccitado As String

        Dim datos As DsMonitoreoBcp = servicio.CargarMonitoreoActualDeBcp(idEmpresa)
        ' With no monitoring rows the label keeps its earlier text (empty on the first request),
        ' so idMonitoreoBcp stays 0.
        If datos.TblMonitoreoBcp.Count > 0 Then
            Me.lblIdMonitoreoBcp.Text = CStr(datos.TblMonitoreoBcp(0).idMonitoreoBcp)
        End If

        ElementoSeleccitado = Me.rblElemento.SelectedValue
        cargarListaElementos(ElementoSeleccitado)

        Return Me.lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Si toca consultar las oficinas de un area clave, este es el metodo que se ejecutará.
    ''' </summary>
    ''' <param name="idArea"></param>
    ''' <remarks>14/04/2010</remarks>
    Protected Sub consultarOficinasPorArea(ByVal idArea As Integer)
        ' Switches the page into office mode: only the office row is shown, the office grid is
        ' bound to the offices of idArea, and the heading shows "id - name" of that area. The back
        ' and report buttons are swapped for their office versions; cargarListaElementos swaps
        ' them back.
        Dim servicioBL As IConfiguracionEmpresa
        servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        trAreas.Visible = False
        trTipoAreas.Visible = False
        trActividades.Visible = False
        trCategorias.Visible = False
        trOficinas.Visible = True

        Dim oficinas As DsOficina = servicioBL.ConsultarOficinas(idArea)
        Me.gvOficinas.DataSource = oficinas
        Me.gvOficinas.DataBind()
        Me.gvOficinas.Visible = True

        Dim Areas As DsAreaOrganizacional 'Variable que contendra los datos de la Area
        Areas = servicioBL.CargarAreaOrganizacional(idArea)
        ' Reads row 0 of the area lookup, so idArea has to match an existing area.
        lblSeleccion.Text = Areas.TblAreaOrganizacional(0).idArea & " - " & Areas.TblAreaOrganizacional(0).nombreArea

        btnVolver.Visible = False
        btnVolverOficinas.Visible = True
        btnReporte.Visible = False
        btnReporteOficina.Visible = True

    End Sub
    ''' <summary>
    ''' metodo pare cargar una lista de elementos proceso, actividades clave, tipos de auditoria, areas y oficinas
    ''' </summary>
    ''' <param name="elementoSeleccionado"></param>
    ''' <remarks>MODIFICADO: 02/09/2009</remarks>
    Private Sub cargarListaElementos(ByVal elementoSeleccionado As String)

        ' Every list view resets the buttons to their non-office set, which undoes the swap made
        ' by consultarOficinasPorArea.
        Me.btnVolver.Visible = True
        Me.btnVolverOficinas.Visible = False
        Me.btnReporte.Visible = True
        Me.btnReporteOficina.Visible = False

        Dim servicioBL As IMonitoreoBcp
        servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' The branches compare exact, case-sensitive strings: "TipoAreas", "areas" and
        ' "actividades". Any other value, including an empty selection, falls to the last branch
        ' and shows categories. Each branch shows only its own table row and binds its grid for
        ' the company in idEmpresa.
        If elementoSeleccionado = "TipoAreas" Then
            trAreas.Visible = False
            trTipoAreas.Visible = True
            trActividades.Visible = False
            trCategorias.Visible = False
            trOficinas.Visible = False

            Dim tiposArea As DsTipoAreaMonitoreo = servicioBL.ConsultarTipoAreasQueHanSidoMonitoreadas(idEmpresa)
            Me.gvTipoArea.DataSource = tiposArea
            Me.gvTipoArea.DataBind()

        ElseIf elementoSeleccionado = "areas" Then
            trAreas.Visible = True
            trTipoAreas.Visible = False
            trActividades.Visible = False
            trCategorias.Visible = False
            trOficinas.Visible = False

            Dim areas As DsAreaMonitoreoBcp = servicioBL.ConsultarAreasQueHanSidoMonitoreadas(idEmpresa)
            Me.gvAreas.DataSource = areas
            Me.gvAreas.DataBind()

        ElseIf elementoSeleccionado = "actividades" Then
            trAreas.Visible = False
            trActividades.Visible = True
            trCategorias.Visible = False
            trTipoAreas.Visible = False
            trOficinas.Visible = False

            Dim actividades As DsActividadMonitoreo = servicioBL.ConsultarActividadesQueHanSidoMonitoreadas(idEmpresa)
            Me.gvEscenarios.DataSource = actividades
            Me.gvEscenarios.DataBind()
        Else
            trAreas.Visible = False
            trActividades.Visible = False
            trCategorias.Visible = True
            trTipoAreas.Visible = False
            trOficinas.Visible = False

            Dim categorias As DsCategoriaMonitoreoBcp = servicioBL.ConsultarCAtegoriasQueHanSidoMonitoreadas(idEmpresa)
            Me.gvCategorias.DataSource = categorias
            Me.gvCategorias.DataBind()

        End If
    End Sub

#End Region

#Region "Metodos de seleccion de elemento porcentajes de cumplimiento y forma"

    ''' <summary>
    ''' Metodo que cambia la vista de la pagina cuando se seleccionan diferentes tipos de elemntos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>MODIFICADO: 20/04/2010</remarks>
    Protected Sub rblElemento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblElemento.SelectedIndexChanged
        ' Hides the detail of the element checked in the previous list, because that selection no
        ' longer matches the list being shown.
        tblElemento.Visible = False
        lblElemento.Visible = False

        Dim ElementoSeleccitado As String

        ElementoSeleccitado = Me.rblElemento.SelectedValue
        cargarListaElementos(ElementoSeleccitado)

    End Sub

    ''' <summary>
    ''' metodo para tomar los datos de los tipos de area que los usuarios van a ngresando en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarTipoArea_CheckedChanged(sender As Object, e As System.EventArgs)
        ' Fills the monitoring view for the area type whose checkbox was just checked. The
        ' checkbox sits in a template field, so its NamingContainer is the GridViewRow, and the
        ' hidden lblIdTipoArea label in that row holds the id. Unchecking a box does nothing, so
        ' the last detail stays on screen.
        Dim chkTipoAreaSeleccionada As CheckBox = CType(sender, CheckBox)
        Dim grvFilaActual As GridViewRow = chkTipoAreaSeleccionada.NamingContainer
        Dim lblTipoAreaSeleccionada As Label = CType(grvFilaActual.FindControl("lblIdTipoArea"), Label)
        If chkTipoAreaSeleccionada.Checked Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            'Desmarcar los otros checkbox
            For Each grvFilaAreaClave As GridViewRow In Me.gvTipoArea.Rows
                ' Makes the checkboxes act as a single choice: every data row except the sender is
                ' unchecked, and header or footer rows are skipped because they have no
                ' chkTipoArea.
                If grvFilaAreaClave.RowType = DataControlRowType.DataRow Then

                    Dim chkAreaCla As CheckBox = CType(grvFilaAreaClave.FindControl("chkTipoArea"), CheckBox)
                    If Not chkAreaCla.Equals(chkTipoAreaSeleccionada) Then
                        chkAreaCla.Checked = False
                    End If
                End If
            Next

            'traer informaciòn de tipo de area seleccionada
            Dim servicioAreaClave As IPlanContinuidadNegocio
            servicioAreaClave = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
            ' The area-type lookup is expected to return a row for the id; row 0 gives the "id -
            ' description" heading.
            Dim areaClaveSeleccionada As DsTipoArea = servicioAreaClave.ConsultarTipoDeAreaPorId(CInt(lblTipoAreaSeleccionada.Text))
            Me.lblElemento.Text = areaClaveSeleccionada.TblTipoArea(0).idTipoArea & " - " & areaClaveSeleccionada.TblTipoArea(0).descripcionTipoArea

            'Cargar grilla del monitoreo
            Dim servicioBL As IMonitoreoBcp
            servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            Dim historicoMonitoreos As DsHistoricoMonitoreo = servicioBL.ConsultarHistoricoMonitoreosPorTipoArea(CInt(lblTipoAreaSeleccionada.Text))
            gvMonitoreos.DataSource = historicoMonitoreos
            gvMonitoreos.DataBind()

            'Llenar reporte de Telerik
            Dim Datos As ReporteGraficaHistoricoMonitoreosBcp = CType(Me.rvReporteGraficaHistoricoMonitoreosBcp.Report, ReporteGraficaHistoricoMonitoreosBcp)
            ' Exactly one filter id is non-zero and the rest are reset to 0, so values left by a
            ' previous selection do not narrow the chart. For example, checking area type 3 sets
            ' IdTipoArea = 3 and the other four ids to 0.
            Datos.IdTipoArea = CInt(lblTipoAreaSeleccionada.Text)
            Datos.IdArea = 0
            Datos.IdActividadCritica = 0
            Datos.IdCategoriaBcp = 0
            Datos.IdOficina = 0

            Me.gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' metodo para tomar los datos de las areas que los usuarios van a ngresando en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarArea_CheckedChanged(sender As Object, e As System.EventArgs)
        ' Same flow as the area-type handler, applied to the areas grid: single choice in gvAreas,
        ' the heading taken from the organizational-area lookup, history by area, and a chart
        ' filtered only by IdArea.
        Dim chkAreaSeleccionada As CheckBox = CType(sender, CheckBox)
        Dim grvFilaActual As GridViewRow = chkAreaSeleccionada.NamingContainer
        Dim lblAreaSeleccionada As Label = CType(grvFilaActual.FindControl("lblIdArea"), Label)
        If chkAreaSeleccionada.Checked Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            'Desmarcar los otros checks
            For Each grvFilaArea As GridViewRow In Me.gvAreas.Rows
                If grvFilaArea.RowType = DataControlRowType.DataRow Then

                    Dim chkArea As CheckBox = CType(grvFilaArea.FindControl("chkArea"), CheckBox)
                    If Not chkArea.Equals(chkAreaSeleccionada) Then
                        chkArea.Checked = False
                    End If
                End If
            Next

            'consultar la informacion del elemento seleccionado
            Dim servicioBL As IConfiguracionEmpresa
            servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim areaSeleccionada As DsAreaOrganizacional = servicioBL.CargarAreaOrganizacional(CInt(lblAreaSeleccionada.Text))
            Me.lblElemento.Text = areaSeleccionada.TblAreaOrganizacional(0).idArea & " - " & areaSeleccionada.TblAreaOrganizacional(0).nombreArea

            'Cargar grilla del monitoreo
            Dim servicioMonitoreoBL As IMonitoreoBcp
            servicioMonitoreoBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            ' The history is filtered only by the area id, with no company id passed.
            Dim historicoMonitoreos As DsHistoricoMonitoreo = servicioMonitoreoBL.ConsultarHistoricoMonitoreosPorArea(CInt(lblAreaSeleccionada.Text))
            gvMonitoreos.DataSource = historicoMonitoreos
            gvMonitoreos.DataBind()

            'Llenar parametros de reporte telerik
            Dim Datos As ReporteGraficaHistoricoMonitoreosBcp = CType(Me.rvReporteGraficaHistoricoMonitoreosBcp.Report, ReporteGraficaHistoricoMonitoreosBcp)
            Datos.IdTipoArea = 0
            ' Only IdArea is non-zero; the other filter ids are cleared so an earlier selection
            ' cannot linger in the chart.
            Datos.IdArea = CInt(lblAreaSeleccionada.Text)
            Datos.IdActividadCritica = 0
            Datos.IdCategoriaBcp = 0
            Datos.IdOficina = 0

            Me.gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' metodo para tomar los datos de las actividades que los usuarios van a ngresando en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarActividad_CheckedChanged(sender As Object, e As System.EventArgs)
        ' Same flow for critical activities: the id comes from lblIdActividadCritica, the other
        ' activity rows are unchecked, and the heading uses the activity description from the
        ' business-continuity service.
        Dim chkActividadSeleccionada As CheckBox = CType(sender, CheckBox)
        Dim grvFilaActual As GridViewRow = chkActividadSeleccionada.NamingContainer
        Dim lblActividadSeleccionada As Label = CType(grvFilaActual.FindControl("lblIdActividadCritica"), Label)
        If chkActividadSeleccionada.Checked Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            'Desmarcar los otros checkbox
            For Each grvFilaActividad As GridViewRow In Me.gvEscenarios.Rows
                If grvFilaActividad.RowType = DataControlRowType.DataRow Then

                    Dim chkActividad As CheckBox = CType(grvFilaActividad.FindControl("chkActividad"), CheckBox)
                    If Not chkActividad.Equals(chkActividadSeleccionada) Then
                        chkActividad.Checked = False
                    End If
                End If
            Next

            'traer informaciòn de la actividad seleccionada
            Dim servicioActividadCritica As IPlanContinuidadNegocio
            servicioActividadCritica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
            Dim actividadSeleccionada As DsActividadCritica = servicioActividadCritica.ConsultarActividadCriticaPorId(CInt(lblActividadSeleccionada.Text))
            Me.lblElemento.Text = actividadSeleccionada.TblActividadCritica(0).idActividadCritica & " - " & actividadSeleccionada.TblActividadCritica(0).descripcionActividad

            'Cargar grilla del monitoreo
            Dim servicioBL As IMonitoreoBcp
            servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            ' The history is loaded by the activity id.
            Dim historicoMonitoreos As DsHistoricoMonitoreo = servicioBL.ConsultarHistoricoMonitoreosPorActividadClave(CInt(lblActividadSeleccionada.Text))
            gvMonitoreos.DataSource = historicoMonitoreos
            gvMonitoreos.DataBind()


            'Llenar parametros de reporte telerik
            Dim Datos As ReporteGraficaHistoricoMonitoreosBcp = CType(Me.rvReporteGraficaHistoricoMonitoreosBcp.Report, ReporteGraficaHistoricoMonitoreosBcp)
            Datos.IdTipoArea = 0
            Datos.IdArea = 0
            ' Only IdActividadCritica is non-zero in the chart filter.
            Datos.IdActividadCritica = CInt(lblActividadSeleccionada.Text)
            Datos.IdCategoriaBcp = 0
            Datos.IdOficina = 0

            Me.gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' metodo para tomar los datos de las categorias que los usuarios van a ngresando en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarCategoria_CheckedChanged(sender As Object, e As System.EventArgs)
        ' Same flow for categories. The heading shows idCategoriaRiesgo from the category row,
        ' while the history and the chart filter use the id read from lblIdCategoriaBcp.
        Dim chkCategoriaSeleccionada As CheckBox = CType(sender, CheckBox)
        Dim grvFilaActual As GridViewRow = chkCategoriaSeleccionada.NamingContainer
        Dim lblCategoriaSeleccionada As Label = CType(grvFilaActual.FindControl("lblIdCategoriaBcp"), Label)
        If chkCategoriaSeleccionada.Checked Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            'Desmarcar los otros checkbox
            For Each grvFilaCategoria As GridViewRow In Me.gvCategorias.Rows
                If grvFilaCategoria.RowType = DataControlRowType.DataRow Then

                    Dim chkCategoria As CheckBox = CType(grvFilaCategoria.FindControl("chkCategoria"), CheckBox)
                    If Not chkCategoria.Equals(chkCategoriaSeleccionada) Then
                        chkCategoria.Checked = False
                    End If
                End If
            Next

            'traer informaciòn del elemento seleccionado
            Dim servicioBL As IPlanContinuidadNegocio
            servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)

            Dim elemntoSeleccionado As DsCategoriaBcp = servicioBL.ConsultarDatosCategoriaPorIdParaBcp(CInt(lblCategoriaSeleccionada.Text))
            Me.lblElemento.Text = elemntoSeleccionado.TblCategoriaBcp(0).idCategoriaRiesgo & " - " & elemntoSeleccionado.TblCategoriaBcp(0).descripcionCategoria

            'Cargar grilla del monitoreo
            Dim servicioMonitoreoBL As IMonitoreoBcp
            servicioMonitoreoBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            Dim historicoMonitoreos As DsHistoricoMonitoreo = servicioMonitoreoBL.ConsultarHistoricoMonitoreosPorCategoria(CInt(lblCategoriaSeleccionada.Text))
            gvMonitoreos.DataSource = historicoMonitoreos
            gvMonitoreos.DataBind()

            'Llenar parametros de reporte telerik
            Dim Datos As ReporteGraficaHistoricoMonitoreosBcp = CType(Me.rvReporteGraficaHistoricoMonitoreosBcp.Report, ReporteGraficaHistoricoMonitoreosBcp)
            Datos.IdTipoArea = 0
            Datos.IdArea = 0
            Datos.IdActividadCritica = 0
            ' Only IdCategoriaBcp is non-zero in the chart filter.
            Datos.IdCategoriaBcp = CInt(lblCategoriaSeleccionada.Text)
            Datos.IdOficina = 0

            Me.gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' metodo para tomar los datos de las oficinas que los usuarios van ingresando en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarOficina_CheckedChanged(sender As Object, e As System.EventArgs)
        ' Same flow for the offices shown in office mode. The heading comes from
        ' ConsultarDatosOficinaAndArea, and the history is loaded by office id.
        Dim chkOficinaseleccionada As CheckBox = CType(sender, CheckBox)
        Dim grvFilaActual As GridViewRow = chkOficinaseleccionada.NamingContainer
        Dim lblOficinaSeleccionada As Label = CType(grvFilaActual.FindControl("lblIdOficina"), Label)
        If chkOficinaseleccionada.Checked Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            'Desmarcar los otros checkbox
            For Each grvFilaOficina As GridViewRow In Me.gvOficinas.Rows
                If grvFilaOficina.RowType = DataControlRowType.DataRow Then

                    Dim chkOficina As CheckBox = CType(grvFilaOficina.FindControl("chkOficina"), CheckBox)
                    If Not chkOficina.Equals(chkOficinaseleccionada) Then
                        chkOficina.Checked = False
                    End If
                End If
            Next

            'traer informaciòn de la oficina seleccionada
            Dim servicioOficina As IConfiguracionEmpresa
            servicioOficina = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim oficnaSeleccionada As DsOficina = servicioOficina.ConsultarDatosOficinaAndArea(CInt(lblOficinaSeleccionada.Text))
            Me.lblElemento.Text = oficnaSeleccionada.TblOficina(0).idOficina & " - " & oficnaSeleccionada.TblOficina(0).nombreOficina

            'Cargar grilla del monitoreo
            Dim servicioBL As IMonitoreoBcp
            servicioBL = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            Dim historicoMonitoreos As DsHistoricoMonitoreo = servicioBL.ConsultarHistoricoMonitoreosPorOficina(CInt(lblOficinaSeleccionada.Text))
            gvMonitoreos.DataSource = historicoMonitoreos
            gvMonitoreos.DataBind()

            'Llenar parametros de reporte telerik
            If historicoMonitoreos.TblHistoricoMonitoreo.Count > 0 Then
                Dim Datos As ReporteGraficaHistoricoMonitoreosBcp = CType(Me.rvReporteGraficaHistoricoMonitoreosBcp.Report, ReporteGraficaHistoricoMonitoreosBcp)
                Datos.IdTipoArea = 0
                Datos.IdArea = 0
                Datos.IdActividadCritica = 0
                Datos.IdCategoriaBcp = 0
                ' Only IdOficina is non-zero when the filter is set.
                Datos.IdOficina = CInt(lblOficinaSeleccionada.Text)

                Me.gvMonitoreos.Focus()
            End If

        End If
    End Sub

    Protected Sub gvAreas_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvAreas.RowDataBound
        ' The "view offices" link is shown only when the row's lblTieneOficinas text equals
        ' Boolean.TrueString ("True"). Any other text leaves the link as the markup defines it.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkVerOficinas As LinkButton = CType(e.Row.FindControl("lnkVerOficinas"), LinkButton)
            Dim lblTieneOficinas As Label = CType(e.Row.FindControl("lblTieneOficinas"), Label)
            If (lblTieneOficinas.Text = Boolean.TrueString) Then
                lnkVerOficinas.Visible = True
            End If

        End If
    End Sub

    Protected Sub gvAreas_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvAreas.RowCommand
        Try
            ' For area 12 and company 5 this redirects to
            ' VerHistoricoMonitoreoPERR.aspx?IdArea=12&VerOficinas=True&IdEmpresa=5, and Page_Load
            ' then opens office mode. Concatenating True yields the text "True"; Page_Load only
            ' checks that the VerOficinas key is present.
            If e.CommandName = "VER_OFICINAS" Then
                ' CommandArgument is the area id bound in the grid's markup; CInt throws if it is
                ' not numeric.
                Dim idArea As Integer = CInt(e.CommandArgument)
                lblIdentificadorArea.Text = CStr(idArea)
                Response.Redirect("VerHistoricoMonitoreoPERR.aspx?" & _
                                  "IdArea=" & idArea & _
                                  "&VerOficinas=" & True & _
                                  "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control; the
            ' ThreadAbortException that Response.Redirect raises when it ends the response is not
            ' caught by this clause.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

#End Region

#Region "Metodos de carga de la grilla de monitoreos y generacion de evidencia"

    ''' <summary>
    ''' Metodo para darle formato a las fechas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvMonitoreos_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvMonitoreos.RowDataBound
        ' lblFechaMonitoreo holds the raw date text. CDate parses it with the current culture, and
        ' the visible label gets the date without the time.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblFechaVisualizar As Label = CType(e.Row.FindControl("lblFechaMonitoreoPresentacion"), Label)
            Dim lblFechaMonitoreo As Label = CType(e.Row.FindControl("lblFechaMonitoreo"), Label)
            lblFechaVisualizar.Text = WebCambios.ObtenerFechaComoCadenaSinHora(CDate(lblFechaMonitoreo.Text))
        End If
    End Sub
    ''' <summary>
    ''' Runs only on the first request, from Page_Load. For every profile other than 6 it records in
    ''' the service that the step of viewing the monitoring history was reached for the company;
    ''' profile 6 makes no call.
    ''' </summary>
    Private Sub ManejarEstadoVerHistoricoMonitoreosBcp(ByVal idEmpresa As Integer)
        Dim servicio As IMonitoreoBcp
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim sesionUsuario As Sesion
        sesionUsuario = Me.Session(WebCambios.DATOS_SESION)

        If sesionUsuario.IdPerfil <> 6 Then
            servicio.ActualizarEstadoPasoVerHistoricoMonitoreos(idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' metodo para abrir el reporte del elemento seleccionado en la lista
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click
        ' Redirects to the report page that matches the radio list's value, using the same string
        ' rules as cargarListaElementos, so anything unrecognised goes to the category report.
        Dim ElementoSeleccitado As String

        ElementoSeleccitado = Me.rblElemento.SelectedValue
        If ElementoSeleccitado = "TipoAreas" Then
            Dim miChk As CheckBox
            ' Starts as a new, empty Label, so if no row is checked the id parameter is sent with
            ' an empty value.
            Dim lblTipoAreasSeleccionada As New Label
            For Each grvFilaClase As GridViewRow In Me.gvTipoArea.Rows
                If grvFilaClase.RowType = DataControlRowType.DataRow Then
                    miChk = CType(grvFilaClase.FindControl("chkTipoArea"), CheckBox)

                    ' Only the first checked row counts; the checkbox handlers normally leave at
                    ' most one checked.
                    If miChk.Checked Then
                        lblTipoAreasSeleccionada = CType(grvFilaClase.FindControl("lblIdTipoArea"), Label)
                        Exit For
                    End If
                End If

            Next

            Response.Redirect("../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorTipoAreas.aspx?" & _
                                          "IdEmpresa=" & idEmpresa & _
                                          "&IdTipoArea=" & lblTipoAreasSeleccionada.Text)

        ElseIf ElementoSeleccitado = "areas" Then
            Dim miChk As CheckBox
            Dim lblAreasSeleccionada As New Label
            For Each grvFilaClase As GridViewRow In Me.gvAreas.Rows
                If grvFilaClase.RowType = DataControlRowType.DataRow Then
                    miChk = CType(grvFilaClase.FindControl("chkArea"), CheckBox)

                    If miChk.Checked Then
                        lblAreasSeleccionada = CType(grvFilaClase.FindControl("lblIdArea"), Label)
                        Exit For
                    End If
                End If

            Next

            ' For example, company 5 with area 12 checked gives
            ' ../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorAreas.aspx?IdEmpresa=5&IdArea=12.
            Response.Redirect("../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorAreas.aspx?" & _
                                          "IdEmpresa=" & idEmpresa & _
                                          "&IdArea=" & lblAreasSeleccionada.Text)

        ElseIf ElementoSeleccitado = "actividades" Then
            Dim miChk As CheckBox
            Dim lblActividadCriticaSeleccionada As New Label
            For Each grvFilaClase As GridViewRow In Me.gvEscenarios.Rows
                If grvFilaClase.RowType = DataControlRowType.DataRow Then
                    miChk = CType(grvFilaClase.FindControl("chkActividad"), CheckBox)

                    If miChk.Checked Then
                        lblActividadCriticaSeleccionada = CType(grvFilaClase.FindControl("lblIdActividadCritica"), Label)
                        Exit For
                    End If
                End If

            Next

            ' Sends the checked critical activity's id, or an empty value if none is checked.
            Response.Redirect("../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorActividad.aspx?" & _
                                          "IdEmpresa=" & idEmpresa & _
                                          "&IdActividadCritica=" & lblActividadCriticaSeleccionada.Text)
        Else
            Dim miChk As CheckBox
            Dim lblCategoriaBcpSeleccionada As New Label
            For Each grvFilaClase As GridViewRow In Me.gvCategorias.Rows
                If grvFilaClase.RowType = DataControlRowType.DataRow Then
                    miChk = CType(grvFilaClase.FindControl("chkCategoria"), CheckBox)

                    If miChk.Checked Then
                        lblCategoriaBcpSeleccionada = CType(grvFilaClase.FindControl("lblIdCategoriaBcp"), Label)
                        Exit For
                    End If
                End If

            Next

            ' Sends the checked category's id, or an empty value if none is checked.
            Response.Redirect("../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorCategoria.aspx?" & _
                                          "IdEmpresa=" & idEmpresa & _
                                          "&IdCategoriaBcp=" & lblCategoriaBcpSeleccionada.Text)

        End If
    End Sub

    ''' <summary>
    ''' Metodo para volver a la seleccion the savaso cuando se esta mirando los monitoreos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Leaves this page for the BCP monitoring history page and passes only the company id
        ' restored in Page_Load.
        Response.Redirect("VerHistoricoMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Metodo para volver a la seleccion de areas cuando se esta mirando los monitoreos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolverOficinas_Click(sender As Object, e As EventArgs) Handles btnVolverOficinas.Click
        ' Returns from office mode to the areas list. Company 5 and area 12 give
        ' VerHistoricoMonitoreoPERR.aspx?IdEmpresa=5&IdArea=12; without VerOficinas, Page_Load
        ' stops at the areas view.
        Response.Redirect("VerHistoricoMonitoreoPERR.aspx?" & _
                          "IdEmpresa=" & idEmpresa & _
                                         "&IdArea=" & lblIdentificadorArea.Text)
    End Sub
    ''' <summary>
    ''' Office counterpart of btnReporte_Click. It is shown only in office mode and sends the first
    ''' checked office's id, or an empty value when no office is checked.
    ''' </summary>
    Protected Sub btnReporteOficina_Click(sender As Object, e As System.EventArgs) Handles btnReporteOficina.Click
        Dim miChk As CheckBox
        Dim lblOficinaSeleccionada As New Label
        For Each grvFilaClase As GridViewRow In Me.gvOficinas.Rows
            If grvFilaClase.RowType = DataControlRowType.DataRow Then
                miChk = CType(grvFilaClase.FindControl("chkOficina"), CheckBox)

                If miChk.Checked Then
                    lblOficinaSeleccionada = CType(grvFilaClase.FindControl("lblIdOficina"), Label)
                    Exit For
                End If
            End If

        Next

        Response.Redirect("../Reportes/BCP/ReporteHistoricoMonitoreosBcpPorOficina.aspx?" & _
                                          "IdEmpresa=" & idEmpresa & _
                                          "&IdOficina=" & lblOficinaSeleccionada.Text)

    End Sub

#End Region

End Class
