Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.LogicaNegocio.BCP
Imports System.Web.UI.WebControls



''' <summary>
''' Code-behind for the page that shows a company's historical exposure-risk monitoring records for
''' one selected element, which may be an area type, an area, a critical activity or a category. The
''' user first picks the element kind in rblElemento, which fills the matching grid. Checking one
''' row in that grid loads its history into gvMonitoreos and sets the matching id on the chart
''' report. btnReporte then sends the checked id to a separate report page.
''' </summary>
Public Class VerHistoricoMonitoreoExpoRiesgo
    Inherits BasePage
    ''' <summary>
    ''' Page fields are not kept between requests, so Page_Load fills this from lblIdEmpresa on
    ''' every postback; the label keeps the value across round trips.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Restored from lblIdMonitoreoBcp on postbacks; that label is only filled when the company has
    ''' a current monitoring record.
    ''' </summary>
    Dim idMonitoreoBcp As Integer
    ''' <summary>
    ''' On the first request the company id is taken from the request, and the header, current
    ''' monitoring id, step state and area-type list are loaded. On every request, first or
    ''' postback, the ids are restored from the hidden labels and the per-profile control list is
    ''' rebuilt.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Request(...) searches the query string, form, cookies and server variables; a
            ' non-numeric value would fail the implicit conversion to Integer on the next line.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa

                ' The order matters: idEmpresa must already be set, because the helper methods
                ' below read the field as well as their parameter.
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)

                ' Runs only on the first request, so postbacks on this page never update the step
                ' state again.
                ManejarEstadoVerHistoricoMonitoreosBcpExpoRiesgo(idEmpresa)

                'Aseguramos que TipoAreas sea lo único que aparezca seleccionado al ingresar
                rblElemento.SelectedValue = "TipoAreas"
                ' ConsultarMonitoreoPorIdEmpresa has already loaded a list for whatever value
                ' rblElemento had at that moment, so this second call makes the area-type grid the
                ' one shown on entry.
                Me.cargarListaElementos("TipoAreas")

            End If
        End If

        ' An empty label means no company was given on the first request; the field then keeps its
        ' default of 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        ' Called on every load, including postbacks, and it adds to ControlesExcluidosReadOnly, a
        ' collection defined on BasePage.
        habilitarControles()

    End Sub

    ''' <summary>
    ''' For profile id 6, which the existing comments call analyst, the four selection grids and the
    ''' element-kind radio list are added to the base page's ControlesExcluidosReadOnly collection.
    ''' The function returns that collection, but Page_Load ignores the return value.
    ''' </summary>
    Function habilitarControles()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        'Si es analista no puede elegir el control
        If datosSesion.IdPerfil = 6 Then
            Me.ControlesExcluidosReadOnly.Add(gvAreas)
            Me.ControlesExcluidosReadOnly.Add(gvCategorias)
            Me.ControlesExcluidosReadOnly.Add(gvEscenarios)
            Me.ControlesExcluidosReadOnly.Add(gvTipoArea)
            Me.ControlesExcluidosReadOnly.Add(rblElemento)

        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Fills the header with the company name. It reads row 0 without checking the count, so it
    ''' needs the company id to exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)

        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        Dim srvEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa

        srvEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = srvEmpresa.CargarEmpresa(idEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Stores the id of the company's current monitoring record in lblIdMonitoreoBcp so later
    ''' postbacks can read it, then loads the element list for the current radio selection. It
    ''' returns the label text, which is empty when there is no current record.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As Com.Alvozo.LogicaNegocio.DsMonitoreoBcp
        dsMonitoreoBcp = srvMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' With no current record the label stays empty; the category history query reads this
        ' label through CInt, so that path needs a current record.
        If (dsMonitoreoBcp.TblMonitoreoBcp.Count > 0) Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Dim elementoSeleccionado As String = rblElemento.SelectedValue
        Me.cargarListaElementos(elementoSeleccionado)


        Return lblIdMonitoreoBcp.Text

    End Function

    ''' <summary>
    ''' Shows exactly one of the four grid rows (trTipoAreas, trAreas, trActividades, trCategorias)
    ''' and binds it with the monitored elements of that kind for idEmpresa. The key compare is
    ''' case-sensitive, so "TipoAreas", "areas" and "actividades" must match the radio values
    ''' exactly.
    ''' </summary>
    Private Sub cargarListaElementos(ByVal elementoSeleccionado As String)
        ' The back and report buttons are made visible whenever any list is loaded, whichever kind
        ' is chosen.
        btnVolver.Visible = True
        btnReporte.Visible = True
        Dim srvMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)

        If elementoSeleccionado = "TipoAreas" Then
            trAreas.Visible = False
            trTipoAreas.Visible = True
            trActividades.Visible = False
            trCategorias.Visible = False

            Dim dsTipoAreaMonitoreo As LogicaNegocio.DsTipoAreaMonitoreo
            dsTipoAreaMonitoreo = srvMonitoreoBcp.ConsultarTipoAreasQueHanSidoMonitoreadas(Me.idEmpresa)

            gvTipoArea.DataSource = dsTipoAreaMonitoreo
            gvTipoArea.DataBind()

        ElseIf elementoSeleccionado = "areas" Then
            trAreas.Visible = True
            trTipoAreas.Visible = False
            trActividades.Visible = False
            trCategorias.Visible = False

            Dim dsAreaMonitoreoBcp As LogicaNegocio.DsAreaMonitoreoBcp
            dsAreaMonitoreoBcp = srvMonitoreoBcp.ConsultarAreasQueHanSidoMonitoreadas(idEmpresa)

            gvAreas.DataSource = dsAreaMonitoreoBcp
            gvAreas.DataBind()
        ElseIf elementoSeleccionado = "actividades" Then

            trAreas.Visible = False
            trActividades.Visible = True
            trCategorias.Visible = False
            trTipoAreas.Visible = False

            Dim dsActividadMonitoreo As LogicaNegocio.DsActividadMonitoreo
            dsActividadMonitoreo = srvMonitoreoBcp.ConsultarActividadesQueHanSidoMonitoreadas(idEmpresa)

            gvEscenarios.DataSource = dsActividadMonitoreo
            gvEscenarios.DataBind()

        Else

            trAreas.Visible = False
            trActividades.Visible = False
            trCategorias.Visible = True
            trTipoAreas.Visible = False

            Dim dsCategoriaMonitoreo As LogicaNegocio.DsCategoriaMonitoreoBcp
            dsCategoriaMonitoreo = srvMonitoreoBcp.ConsultarCAtegoriasQueHanSidoMonitoreadas(idEmpresa)

            gvCategorias.DataSource = dsCategoriaMonitoreo
            gvCategorias.DataBind()

        End If

    End Sub


    ''' <summary>
    ''' When the element kind changes, any element chosen in the previous grid no longer applies, so
    ''' its header is hidden before the new grid is loaded.
    ''' </summary>
    Protected Sub rblElemento_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles rblElemento.SelectedIndexChanged
        tblElemento.Visible = False
        lblElemento.Visible = False

        Dim elementoSeleccionado As String = rblElemento.SelectedValue
        Me.cargarListaElementos(elementoSeleccionado)
    End Sub

    ''' <summary>
    ''' Handles the row checkbox in the area-type grid; the other three handlers follow the same
    ''' steps for their own grid. Checking a row makes the checkboxes act as a single choice, shows
    ''' the element header, loads that area type's monitoring history into gvMonitoreos and points
    ''' the chart report at it. Unchecking a row does nothing, so the history and header that are
    ''' already shown stay on screen.
    ''' </summary>
    Protected Sub chkSeleccionarTipoArea_CheckedChanged(sender As Object, e As EventArgs)
        Dim chkSeleccionado As CheckBox = CType(sender, CheckBox)
        ' The checkbox sits in a template field, so its NamingContainer is the GridViewRow, and
        ' the hidden id label is found in that same row.
        Dim row As GridViewRow = chkSeleccionado.NamingContainer

        Dim lblIdTipoArea As Label = row.FindControl("lblIdTipoArea")

        If (chkSeleccionado.Checked) Then
            tblElemento.Visible = True
            lblElemento.Visible = True


            ' Makes the checkboxes act as one choice: if rows A, B and C exist, B is checked and
            ' the user checks C, this loop unchecks A and B and leaves only C. btnReporte relies
            ' on this because it takes the first checked row.
            For Each r As GridViewRow In gvTipoArea.Rows
                If (r.RowType = DataControlRowType.DataRow) Then
                    Dim chk As CheckBox = DirectCast(r.FindControl("chkTipoArea"), CheckBox)
                    If Not chk.Equals(chkSeleccionado) Then
                        chk.Checked = False
                    End If
                End If
            Next

            Dim srvTipoArea As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio)
            Dim dsTipoArea As Com.Alvozo.LogicaNegocio.DsTipoArea
            dsTipoArea = srvTipoArea.ConsultarTipoDeAreaPorId(CInt(lblIdTipoArea.Text))

            ' The header shows "id - description", for example "3 - Operaciones" for an area type
            ' with id 3.
            lblElemento.Text = dsTipoArea.TblTipoArea(0).idTipoArea & " - " & dsTipoArea.TblTipoArea(0).descripcionTipoArea

            Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
            Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
            dsHistoricoMonitoreo = srvMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorTipoArea(CInt(lblIdTipoArea.Text))

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            ' The chart report on the viewer is cast to its concrete type to set its filter ids.
            ' Only the area-type id is set, and the other three are reset to 0 so no id left from
            ' another element kind stays on the report object.
            Dim rptHistoricoMonitoreo As ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo = DirectCast(rvReporteGraficaHistoricoMonitoreosBcpExpoRiesgo.Report, ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo)
            rptHistoricoMonitoreo.IdTipoArea = CInt(lblIdTipoArea.Text)
            rptHistoricoMonitoreo.IdArea = 0
            rptHistoricoMonitoreo.IdActividadCritica = 0
            rptHistoricoMonitoreo.IdCategoriaBcp = 0

            ' Moves the focus to the history grid, which appears after the element grids.
            gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The same single-choice, header, history and report steps as the area-type handler, applied
    ''' to gvAreas. The area name comes from the company configuration service instead of the
    ''' continuity-plan service.
    ''' </summary>
    Protected Sub chkSeleccionarArea_CheckedChanged(sender As Object, e As EventArgs)

        Dim chkSeleccionado As CheckBox = CType(sender, CheckBox)
        Dim row As GridViewRow = chkSeleccionado.NamingContainer

        Dim lblIdArea As Label = row.FindControl("lblIdArea")

        If (chkSeleccionado.Checked) Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            ' Unchecks every other area row so at most one area stays selected for btnReporte.
            For Each r As GridViewRow In gvAreas.Rows
                If (r.RowType = DataControlRowType.DataRow) Then
                    Dim chk As CheckBox = DirectCast(r.FindControl("chkArea"), CheckBox)
                    If Not chk.Equals(chkSeleccionado) Then
                        chk.Checked = False
                    End If
                End If
            Next

            Dim srvAreaOrganizacion As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
            Dim dsAreaOrganizacional As LogicaNegocio.DsAreaOrganizacional
            dsAreaOrganizacional = srvAreaOrganizacion.CargarAreaOrganizacional(CInt(lblIdArea.Text))

            lblElemento.Text = dsAreaOrganizacional.TblAreaOrganizacional(0).idArea & " - " & dsAreaOrganizacional.TblAreaOrganizacional(0).nombreArea

            Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
            Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
            dsHistoricoMonitoreo = srvMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(CInt(lblIdArea.Text))

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            ' Only IdArea is set; the other three filter ids are reset to 0.
            Dim rptHistoricoMonitoreo As ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo = DirectCast(rvReporteGraficaHistoricoMonitoreosBcpExpoRiesgo.Report, ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo)
            rptHistoricoMonitoreo.IdTipoArea = 0
            rptHistoricoMonitoreo.IdArea = CInt(lblIdArea.Text)
            rptHistoricoMonitoreo.IdActividadCritica = 0
            rptHistoricoMonitoreo.IdCategoriaBcp = 0

            gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The same steps for the critical-activity grid. Here the id label text is passed without
    ''' CInt, so the conversion to the parameter type is implicit.
    ''' </summary>
    Protected Sub chkSeleccionarActividad_CheckedChanged(sender As Object, e As EventArgs)
        Dim chkSeleccionado As CheckBox = CType(sender, CheckBox)
        Dim row As GridViewRow = chkSeleccionado.NamingContainer

        Dim lblIdActividadCritica As Label = row.FindControl("lblIdActividadCritica")

        If (chkSeleccionado.Checked) Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            ' Unchecks every other activity row so that only the one just checked remains.
            For Each r As GridViewRow In gvEscenarios.Rows
                If (r.RowType = DataControlRowType.DataRow) Then
                    Dim chk As CheckBox = DirectCast(r.FindControl("chkActividad"), CheckBox)
                    If Not chk.Equals(chkSeleccionado) Then
                        chk.Checked = False
                    End If
                End If
            Next

            Dim srvActividadCritica As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio)
            Dim dsActividadCritica As Com.Alvozo.LogicaNegocio.DsActividadCritica
            dsActividadCritica = srvActividadCritica.ConsultarActividadCriticaPorId(lblIdActividadCritica.Text)

            lblElemento.Text = dsActividadCritica.TblActividadCritica(0).idActividadCritica & " - " & dsActividadCritica.TblActividadCritica(0).descripcionActividad
            Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
            Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
            dsHistoricoMonitoreo = srvMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(lblIdActividadCritica.Text)

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            ' Only IdActividadCritica is set, from the label text through implicit conversion; the
            ' other ids are reset to 0.
            Dim rptHistoricoMonitoreo As ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo = DirectCast(rvReporteGraficaHistoricoMonitoreosBcpExpoRiesgo.Report, ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo)
            rptHistoricoMonitoreo.IdTipoArea = 0
            rptHistoricoMonitoreo.IdArea = 0
            rptHistoricoMonitoreo.IdActividadCritica = lblIdActividadCritica.Text
            rptHistoricoMonitoreo.IdCategoriaBcp = 0

            gvMonitoreos.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The same steps for the category grid. The history query here is the only one that takes two
    ''' arguments, the category id and the current monitoring id from lblIdMonitoreoBcp.
    ''' </summary>
    Protected Sub chkSeleccionarCategoria_CheckedChanged(sender As Object, e As EventArgs)

        Dim chkSeleccionado As CheckBox = CType(sender, CheckBox)
        Dim row As GridViewRow = chkSeleccionado.NamingContainer

        Dim lblIdCategoriaBcp As Label = row.FindControl("lblIdCategoriaBcp")

        If (chkSeleccionado.Checked) Then
            tblElemento.Visible = True
            lblElemento.Visible = True

            ' Unchecks every other category row so that one category at most stays selected.
            For Each r As GridViewRow In gvCategorias.Rows
                If (r.RowType = DataControlRowType.DataRow) Then
                    Dim chk As CheckBox = DirectCast(r.FindControl("chkCategoria"), CheckBox)
                    If Not chk.Equals(chkSeleccionado) Then
                        chk.Checked = False
                    End If
                End If
            Next

            Dim srvCategoriaBcp As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio)
            Dim dsCategoriaBcp As Com.Alvozo.LogicaNegocio.DsCategoriaBcp
            dsCategoriaBcp = srvCategoriaBcp.ConsultarDatosCategoriaPorIdParaBcp(CInt(lblIdCategoriaBcp.Text))

            ' Builds the header from idCategoriaRiesgo of the returned row, not from the grid's
            ' label text.
            lblElemento.Text = dsCategoriaBcp.TblCategoriaBcp(0).idCategoriaRiesgo & " - " & dsCategoriaBcp.TblCategoriaBcp(0).descripcionCategoria

            Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
            Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
            ' Both CInt calls need numeric label text; lblIdMonitoreoBcp is empty when
            ' ConsultarMonitoreoPorIdEmpresa found no current monitoring record.
            dsHistoricoMonitoreo = srvMonitoreoBcp.ConsultarHistoricoMonitoreosExpoRiesgoPorCategoria(CInt(lblIdCategoriaBcp.Text), CInt(lblIdMonitoreoBcp.Text))

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            ' Only IdCategoriaBcp is set; the area-type, area and activity ids are reset to 0.
            Dim rptHistoricoMonitoreo As ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo = DirectCast(rvReporteGraficaHistoricoMonitoreosBcpExpoRiesgo.Report, ReporteGraficaHistoricoMonitoreosBcpExpoRiesgo)
            rptHistoricoMonitoreo.IdTipoArea = 0
            rptHistoricoMonitoreo.IdArea = 0
            rptHistoricoMonitoreo.IdActividadCritica = 0
            rptHistoricoMonitoreo.IdCategoriaBcp = lblIdCategoriaBcp.Text

            gvMonitoreos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For each data row of the history grid, the raw date in the hidden lblFechaMonitoreo is
    ''' formatted without its time part into lblFechaMonitoreoPresentacion. Header and footer rows
    ''' are skipped.
    ''' </summary>
    Protected Sub gvMonitoreos_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvMonitoreos.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblFechaVisualizar As Label = e.Row.FindControl("lblFechaMonitoreoPresentacion")
            Dim lblFechaMonitoreoArchivo As Label
            lblFechaMonitoreoArchivo = e.Row.FindControl("lblFechaMonitoreo")
            lblFechaVisualizar.Text = WebCambios.ObtenerFechaComoCadenaSinHora(lblFechaMonitoreoArchivo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Marks this page's step in the company's monitoring process by calling the monitoring
    ''' service. It is called only on the first request, from Page_Load.
    ''' </summary>
    Private Sub ManejarEstadoVerHistoricoMonitoreosBcpExpoRiesgo(ByVal idEmpresa As Integer)

        Dim srvMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp
        srvMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)

        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' Este control de cambio altera la manera en la que se manejaba el estado de los procesos.
        ' Ahora, cuando se refresca cada paso, el analista no altera el estado.
        ' Es muy importante tenerlo en cuenta cuando se modifiquen desarrollos relaciondos..
        ' De momento si es un analista quien llama a la página que maneja el estado, este no lo modificará
        If datosSesion.IdPerfil <> 6 Then
            srvMonitoreoBcp.ActualizarEstadoPasoVerHistoricoMonitoreosExpoRiesgo(idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Redirects to the report page for the chosen element kind, passing the company id and the id
    ''' of the first checked row in that kind's grid. Each branch starts with a new empty Label. If
    ''' no row is checked, that label stays in place and the id parameter in the query string is
    ''' empty.
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Dim tipoElementoSeleccionado As String = rblElemento.SelectedValue

        If (tipoElementoSeleccionado = "TipoAreas") Then
            Dim lblIdTipoArea As New Label

            ' Exit For stops at the first checked row; the checkbox handlers leave at most one row
            ' checked.
            For Each r As GridViewRow In gvTipoArea.Rows
                If (r.RowType = DataControlRowType.DataRow) Then

                    Dim chkSeleccionarElemento As CheckBox = DirectCast(r.FindControl("chkTipoArea"), CheckBox)

                    If chkSeleccionarElemento.Checked Then
                        lblIdTipoArea = DirectCast(r.FindControl("lblIdTipoArea"), Label)
                        Exit For
                    End If

                End If
            Next

            ' The company id here is the field restored from lblIdEmpresa in Page_Load; it is not
            ' read from the request again.
            Response.Redirect("../Reportes/BCP/ReporteHistMonitBcpExpoRiesgoPorTipoArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & lblIdTipoArea.Text)

        ElseIf (tipoElementoSeleccionado = "areas") Then
            ' The same search over gvAreas, using the area checkbox and id label names.
            Dim lblIdArea As New Label

            For Each r As GridViewRow In gvAreas.Rows
                If (r.RowType = DataControlRowType.DataRow) Then

                    Dim chkSeleccionarElemento As CheckBox = DirectCast(r.FindControl("chkArea"), CheckBox)

                    If chkSeleccionarElemento.Checked Then
                        lblIdArea = DirectCast(r.FindControl("lblIdArea"), Label)
                        Exit For
                    End If

                End If
            Next
            Response.Redirect("../Reportes/BCP/ReporteHistMonitBcpExpoRiesgoPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & lblIdArea.Text)


        ElseIf (tipoElementoSeleccionado = "actividades") Then
            ' The same search over gvEscenarios, which holds the critical activities.
            Dim lblIdActividadCritica As New Label

            For Each r As GridViewRow In gvEscenarios.Rows
                If (r.RowType = DataControlRowType.DataRow) Then

                    Dim chkSeleccionarElemento As CheckBox = DirectCast(r.FindControl("chkActividad"), CheckBox)

                    If chkSeleccionarElemento.Checked Then
                        lblIdActividadCritica = DirectCast(r.FindControl("lblIdActividadCritica"), Label)
                        Exit For
                    End If

                End If
            Next
            Response.Redirect("../Reportes/BCP/ReporteHistMonitBcpExpoRiesgoPorActividad.aspx?IdEmpresa=" & idEmpresa & "&IdActividadCritica=" & lblIdActividadCritica.Text)


        Else
            Dim lblIdCategoriaBcp As New Label

            For Each r As GridViewRow In gvCategorias.Rows
                If (r.RowType = DataControlRowType.DataRow) Then

                    Dim chkSeleccionarElemento As CheckBox = DirectCast(r.FindControl("chkCategoria"), CheckBox)

                    If chkSeleccionarElemento.Checked Then
                        lblIdCategoriaBcp = DirectCast(r.FindControl("lblIdCategoriaBcp"), Label)
                        Exit For
                    End If

                End If
            Next
            Response.Redirect("../Reportes/BCP/ReporteHistMonitBcpExpoRiesgoPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdCategoriaBcp=" & lblIdCategoriaBcp.Text)

        End If

    End Sub

    ''' <summary>
    ''' Returns to the monitoring history page for the same company, using the id restored from
    ''' lblIdEmpresa on this postback.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("VerHistoricoMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
