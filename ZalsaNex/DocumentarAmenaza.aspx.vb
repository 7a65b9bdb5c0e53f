Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Com.Alvozo.AccesoDatosImpl

''' <summary>
''' Lets a user document one threat inside a risk study. On the first GET it reads IdEmpresa and
''' IdEstudioAmenaza from the query string, loads the study-threat record, and fills the consequence
''' text, the frequency and risk-type lists, the checkbox grids of vulnerabilities, agents, assets,
''' areas and scenarios, the loss-range criteria grid and the incident list. The ids are kept in
''' labels, and Page_Load rebuilds the four integer fields from those labels on every postback
''' before any handler uses them. On save, the Guardar* functions turn checked or already-linked
''' grid rows into datasets, and a single service call stores them together with the main record;
''' loss-range criteria are written first, directly through DaoRangoPerdida. The search handlers
''' rebind single grids with filtered rows, and the other buttons redirect to related pages carrying
''' the same ids.
''' </summary>
Public Class DocumentarAmenaza
    Inherits BasePage

    ''' <summary>
    ''' These fields live for one request only. Page_Load refills them from the id labels on every
    ''' request, so the handlers that build URLs or call services read values restored from view
    ''' state, not values kept from the first load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudioAmenaza As Integer
    Private idEstudio As Integer
    Private idAmenaza As Integer


#Region "Eventos de Pagina"
    ''' <summary>
    ''' ASP.NET runs Load before the click and command handlers, so the ids restored here are the
    ''' ones those handlers use. Only the first GET reads the query string and loads data. Postbacks
    ''' recover the ids from the labels' Text, which ASP.NET keeps in view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error panel is reset on every request, so a message shows only on the request that
        ' raised it.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Both ids must be present for the record to load. Without IdEstudioAmenaza the grids
            ' and lists stay unbound, and only the labels below are written.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                If Not IsNothing(Request("IdEstudioAmenaza")) Then
                    idEstudioAmenaza = Request("IdEstudioAmenaza")
                    ' idEmpresa must already be set, because CargarDocumentacionAmenaza passes the
                    ' field to the list queries. Its return value is the study id read from the
                    ' record, which is then used to look up the study and company names.
                    lblIdEstudio.Text = CargarDocumentacionAmenaza(idEstudioAmenaza)
                    obtenerNombreEmpresaAndEstudio(lblIdEstudio.Text)
                End If
            End If
            ' These labels carry the ids into later postbacks. An id absent from the query string
            ' is stored as "0", since the field still holds its default of 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudioAmenaza.Text = idEstudioAmenaza
            ' This replaces the study id loaded from the record with the query-string value. When
            ' IdEstudio is absent, Request returns Nothing, the label text becomes empty, and the
            ' check below leaves idEstudio at 0.
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' The empty-text checks keep a field at 0 instead of converting an empty string to
        ' Integer, which would throw an InvalidCastException.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        ' Only CargarDocumentacionAmenaza fills lblIdAmenaza, so if the record did not load,
        ' idAmenaza stays 0 on every later postback.
        If lblIdAmenaza.Text <> "" Then
            idAmenaza = lblIdAmenaza.Text
        End If

    End Sub
#End Region

#Region "Obtener descripcion"
    ''' <summary>
    ''' Both names come from row 0 of the study dataset. The caller passes the study id as label
    ''' text, which is converted implicitly to Integer.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim SistemaGestionRiesgosEtapaUnoImpl As ISistemaGestionRiesgosEtapaUno
        SistemaGestionRiesgosEtapaUnoImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = SistemaGestionRiesgosEtapaUnoImpl.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

    End Sub

#End Region

#Region "Seccion Documentacion Amenaza"
#Region "Seccion Cargar Informacion"
    ''' <summary>
    ''' Loads the study-threat record, copies its ids and fields into the labels and input controls,
    ''' and then fills every list and grid on the page. It returns lblIdEstudio.Text as it stands
    ''' after loading: the record's study id, or the label's earlier text if the query failed before
    ''' that id was copied. Any exception ends loading silently at that point.
    ''' </summary>
    Private Function CargarDocumentacionAmenaza(ByVal idEstudioAmenaza As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        Try
            ' Only row 0 of TblEstudioAmenaza is read; one idEstudioAmenaza is expected to give a
            ' single record.
            dsEstudioAmenaza = sistemaGestionRiesgosEtapaDosImpl.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
            lblIdEstudio.Text = dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudio
            lblIdAmenaza.Text = dsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza
            ' idAmenaza must be set here, before LlenarDatosIncidentes, which puts it into the
            ' no-incidents message.
            idAmenaza = lblIdAmenaza.Text
            ' The id and description are shown together; for example, threat 7 with description
            ' "Incendio" shows "7 - Incendio".
            lblDescripcionAmenaza.Text = lblIdAmenaza.Text & " - " & dsEstudioAmenaza.TblEstudioAmenaza(0).descripcionAmenaza

            ' A null consequence leaves the textbox empty. On a typed DataSet, reading a null
            ' column directly throws StrongTypingException, hence the Is...Null check.
            If Not dsEstudioAmenaza.TblEstudioAmenaza(0).IsconsecuenciaOrganizacionNull Then
                txtConsecuencia.Text = dsEstudioAmenaza.TblEstudioAmenaza(0).consecuenciaOrganizacion
            End If
            ' Zero means no stored frequency, so nothing is preselected. The dropdown is still
            ' unbound at this point; ListControl keeps a SelectedValue assigned to an empty list
            ' and applies it on the next DataBind, which happens in CargarFrecuencias below. The
            ' inner Try ignores a value that the setter rejects.
            If dsEstudioAmenaza.TblEstudioAmenaza(0).idFrecuencia <> 0 Then
                Try
                    drpFrecuencia.SelectedValue = dsEstudioAmenaza.TblEstudioAmenaza(0).idFrecuencia
                Catch ex As Exception
                End Try
            End If

            ' Same rule for the risk type: zero skips preselection, and the held value is applied
            ' when CargarTiposRiesgo binds the list.
            If dsEstudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo <> 0 Then
                Try
                    drpTipoRiesgo.SelectedValue = dsEstudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo
                Catch ex As Exception

                End Try
            End If

            ' The vulnerability, agent and asset grids are filtered by the idEmpresa field. Areas
            ' and scenarios are filtered by the study id copied into lblIdEstudio above.
            ' CargarRangos binds gvTipoImpacto, which fires that grid's RowDataBound and DataBound
            ' handlers; those read idEmpresa and idEstudioAmenaza, both set earlier in Page_Load.
            LlenarDatosVulnerabilidades(idEstudioAmenaza, idEmpresa)
            LlenarDatosAgentes(idEstudioAmenaza, idEmpresa)
            LlenarDatosActivos(idEstudioAmenaza, idEmpresa)
            CargarFrecuencias(idEmpresa)
            CargarRangos(idEmpresa)
            LlenarDatosAreas(idEstudioAmenaza, lblIdEstudio.Text)
            LlenarDatosEscenarios(idEstudioAmenaza, lblIdEstudio.Text)
            LlenarDatosIncidentes(idEstudioAmenaza)
            CargarTiposRiesgo(idEmpresa)
        Catch ex As Exception

        End Try

        ' Page_Load stores this value in lblIdEstudio and passes it to
        ' obtenerNombreEmpresaAndEstudio.
        Return lblIdEstudio.Text
    End Function

    ''' <summary>
    ''' DataBind fires gvListaVulnerablidades_RowDataBound for each row, and that handler checks the
    ''' already-linked vulnerabilities. Setting Visible to True undoes the hiding done by a search
    ''' that found nothing.
    ''' </summary>
    Private Sub LlenarDatosVulnerabilidades(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad
        dsEstudioAmenazaVulnerabilidad = sistemaGestionRiesgosEtapaDosImpl.ConsultarVulnerabilidadesAmenaza(idEstudioAmenaza, idEmpresa)
        gvListaVulnerabilidades.DataSource = dsEstudioAmenazaVulnerabilidad
        gvListaVulnerabilidades.DataBind()
        gvListaVulnerabilidades.Visible = True
    End Sub

    ''' <summary>
    ''' The label lblIdAmenazaVulnerabilidad holds the id of this row's existing study-threat link,
    ''' or "0" when none exists. Any other value checks the box, so the grid opens showing the
    ''' stored selection. Header and footer rows are skipped because they do not contain these
    ''' controls.
    ''' </summary>
    Protected Sub gvListaVulnerablidades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaVulnerabilidades.RowDataBound

        Dim chkVulnerabilidad As CheckBox
        Dim lblIdEstudioAmenazaVulnerabilidad As Label

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkVulnerabilidad = e.Row.FindControl("chkVulnerabilidad")
            lblIdEstudioAmenazaVulnerabilidad = e.Row.FindControl("lblIdAmenazaVulnerabilidad")
            If lblIdEstudioAmenazaVulnerabilidad.Text <> "0" Then
                chkVulnerabilidad.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds the agents linked or available for this study threat. Checked states are set during
    ''' DataBind by gvListaAgentes_RowDataBound.
    ''' </summary>
    Private Sub LlenarDatosAgentes(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaAgente As DsEstudioAmenazaAgente
        dsEstudioAmenazaAgente = sistemaGestionRiesgosEtapaDosImpl.ConsultarAgentesAmenaza(idEstudioAmenaza, idEmpresa)
        gvListaAgentes.DataSource = dsEstudioAmenazaAgente
        gvListaAgentes.DataBind()
        gvListaAgentes.Visible = True
    End Sub


    ''' <summary>
    ''' Same rule as for vulnerabilities: a link id in lblIdAmenazaAgente other than "0" marks the
    ''' agent as already selected.
    ''' </summary>
    Protected Sub gvListaAgentes_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound
        Dim chkAgente As CheckBox
        Dim lblIdEstudioAmenazaAgente As Label

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkAgente = e.Row.FindControl("chkAgente")
            lblIdEstudioAmenazaAgente = e.Row.FindControl("lblIdAmenazaAgente")
            If lblIdEstudioAmenazaAgente.Text <> "0" Then
                chkAgente.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' VER_SEGMENTO carries the agent id as its CommandArgument. The redirect passes the threat,
    ''' company, agent and study ids. Checkbox changes not yet saved are not carried over.
    ''' </summary>
    Protected Sub gvListaAgentes_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAgentes.RowCommand
        Dim idAgente As Integer
        Try
            If e.CommandName = "VER_SEGMENTO" Then
                idAgente = e.CommandArgument
                Response.Redirect("AsociarSegmentoAmenaza.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdAgente=" & idAgente & "&IdEstudio=" & lblIdEstudio.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The subtotal is computed after DataBind because the checkboxes it reads are set during
    ''' binding by gvListaActivos_RowDataBound.
    ''' </summary>
    Private Sub LlenarDatosActivos(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaActivo As DsEstudioAmenazaActivo
        dsEstudioAmenazaActivo = sistemaGestionRiesgosEtapaDosImpl.ConsultarActivosAmenaza(idEstudioAmenaza, idEmpresa)
        gvListaActivos.DataSource = dsEstudioAmenazaActivo
        gvListaActivos.DataBind()
        gvListaActivos.Visible = True

        ' For example, checked assets valued 1500 and 250.5 sum to 1750.5, shown as "1,750.50".
        ' Group and decimal separators follow the current culture.
        lblresultadoParcial.Text = Format(ValorActivos(), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Same rule: a link id in lblIdAmenazaActivo other than "0" checks the asset. This check is
    ''' also what ValorActivos sums over right after binding.
    ''' </summary>
    Protected Sub gvListaActivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActivos.RowDataBound
        Dim chkActivo As CheckBox
        Dim lblIdEstudioAmenazaActivo As Label

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkActivo = e.Row.FindControl("chkActivo")
            lblIdEstudioAmenazaActivo = e.Row.FindControl("lblIdAmenazaActivo")
            If lblIdEstudioAmenazaActivo.Text <> "0" Then
                chkActivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds the company's frequencies, with Frecuencia as the text and idFrecuencia as the value.
    ''' This DataBind applies any SelectedValue assigned earlier in CargarDocumentacionAmenaza. On
    ''' save, an empty selected value is stored as frequency 0.
    ''' </summary>
    Private Sub CargarFrecuencias(ByVal idEmpresa As Integer)
        Dim ConfiguracionElementoSGRImpl As IConfiguracionElementoSGR
        ConfiguracionElementoSGRImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsfrecuencia As DsFrecuenciaOcurrencia = CType(ConfiguracionElementoSGRImpl.ConsultarFrecuenciaAmenaza(idEmpresa), DsFrecuenciaOcurrencia)
        drpFrecuencia.DataSource = dsfrecuencia
        drpFrecuencia.DataTextField = dsfrecuencia.TblFrecuenciaOcurrenciaEmpresa.FrecuenciaColumn.ColumnName
        drpFrecuencia.DataValueField = dsfrecuencia.TblFrecuenciaOcurrenciaEmpresa.idFrecuenciaColumn.ColumnName
        drpFrecuencia.DataBind()
        WebCambios.adicionaVacioADropDown(drpFrecuencia)

    End Sub

    ''' <summary>
    ''' Binds one row per impact type returned by TipoImpactoEnRangoPerdida. During DataBind,
    ''' gvTipoImpacto_RowDataBound fills each row's criterion list; afterwards,
    ''' gvTipoImpacto_DataBound preselects the stored criteria.
    ''' </summary>
    Private Sub CargarRangos(ByVal idEmpresa As Integer)
        Dim DaoTipoImpacto As New AccesoDatosImpl.ConfiguracionEmpresa.DaoTipoImpacto
        Dim ds = DaoTipoImpacto.TipoImpactoEnRangoPerdida(idEmpresa)
        gvTipoImpacto.DataSource = ds
        gvTipoImpacto.DataBind()
    End Sub

    ''' <summary>
    ''' Unlike the first three grids, areas are queried by study id rather than company id.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        dsEstudioAmenazaArea = sistemaGestionRiesgosEtapaDosImpl.ConsultarAreasAmenaza(idEstudioAmenaza, idEstudio)
        gvListaAreas.DataSource = dsEstudioAmenazaArea
        gvListaAreas.DataBind()
        gvListaAreas.Visible = True
    End Sub

    ''' <summary>
    ''' Same rule: a link id in lblIdAmenazaArea other than "0" checks the area.
    ''' </summary>
    Protected Sub gvListaAreas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAreas.RowDataBound

        Dim chkArea As CheckBox
        Dim lblIdEstudioAmenazaArea As Label

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkArea = e.Row.FindControl("chkArea")
            lblIdEstudioAmenazaArea = e.Row.FindControl("lblIdAmenazaArea")
            If lblIdEstudioAmenazaArea.Text <> "0" Then
                chkArea.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scenarios are also queried by study id.
    ''' </summary>
    Private Sub LlenarDatosEscenarios(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        dsEstudioAmenazaEscenario = sistemaGestionRiesgosEtapaDosImpl.ConsultarEscenariosAmenaza(idEstudioAmenaza, idEstudio)
        gvListaEscenarios.DataSource = dsEstudioAmenazaEscenario
        gvListaEscenarios.DataBind()
        gvListaEscenarios.Visible = True
    End Sub

    ''' <summary>
    ''' Same rule: a link id in lblIdAmenazaEscenario other than "0" checks the scenario.
    ''' </summary>
    Protected Sub gvListaEscenarios_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaEscenarios.RowDataBound

        Dim chkEscenario As CheckBox
        Dim lblIdEstudioAmenazaEscenario As Label

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            chkEscenario = e.Row.FindControl("chkEscenario")
            lblIdEstudioAmenazaEscenario = e.Row.FindControl("lblIdAmenazaEscenario")
            If lblIdEstudioAmenazaEscenario.Text <> "0" Then
                chkEscenario.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Incidents are queried by study-threat id only.
    ''' </summary>
    Private Sub LlenarDatosIncidentes(ByVal idEstudioAmenaza As Integer)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsIncidenteSeguridad As DsIncidenteSeguridad
        dsIncidenteSeguridad = sistemaGestionRiesgosEtapaDosImpl.ConsultarIncidentesAmenaza(idEstudioAmenaza)
        ' With no rows, the grid is hidden and the local resource text is formatted with idAmenaza
        ' as its argument. For example, threat 7 fills placeholder {0} with 7.
        If dsIncidenteSeguridad.Tables(0).Rows.Count > 0 Then
            gvListaIncidentes.DataSource = dsIncidenteSeguridad
            gvListaIncidentes.DataBind()
            gvListaIncidentes.Visible = True
            lblNoIncidentes.Visible = False
        Else
            gvListaIncidentes.Visible = False
            lblNoIncidentes.Text = String.Format(GetLocalResourceObject("lblNoIncidentes"), idAmenaza)
            lblNoIncidentes.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' EDITAR sends the incident id to the edit page. ELIMINAR deletes the incident through the
    ''' service and then redirects back here with the company, threat and study ids, so that
    ''' Page_Load reloads everything on a fresh GET and the list reflects the deletion. A business
    ''' exception from the delete skips the redirect and is shown in ucErroresLN.
    ''' </summary>
    Protected Sub gvListaIncidentes_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaIncidentes.RowCommand
        Dim idIncidente As Integer
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        Try
            If e.CommandName = "EDITAR" Then
                idIncidente = e.CommandArgument
                Response.Redirect("EditarIncidente.aspx?idIncidenteSeguridad=" & idIncidente & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)

            ElseIf e.CommandName = "ELIMINAR" Then
                idIncidente = e.CommandArgument
                sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
                sistemaGestionRiesgosEtapaDosImpl.EliminarIncidenteSeguridad(idIncidente)
                Response.Redirect("DocumentarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds risk types with descripcionTipo as the text and idTipoRiesgo as the value. Binding
    ''' applies any value preselected in CargarDocumentacionAmenaza, and an empty selected value is
    ''' saved as 0.
    ''' </summary>
    Private Sub CargarTiposRiesgo(ByVal idEmpresa As Integer)
        Dim SistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        SistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsTipoRiesgo As DsTipoRiesgo = SistemaGestionRiesgosEtapaDosImpl.ConsultarTiposRiesgo(idEmpresa)
        drpTipoRiesgo.DataSource = dsTipoRiesgo
        drpTipoRiesgo.DataTextField = dsTipoRiesgo.TblTipoRiesgo.descripcionTipoColumn.ColumnName
        drpTipoRiesgo.DataValueField = dsTipoRiesgo.TblTipoRiesgo.idTipoRiesgoColumn.ColumnName
        drpTipoRiesgo.DataBind()
        WebCambios.adicionaVacioADropDown(drpTipoRiesgo)
    End Sub
#End Region
#Region "Seccion guardar datos"
    ''' <summary>
    ''' Page.IsValid includes cvConsecuencia. An over-long consequence stops the save before any
    ''' database write.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Not Page.IsValid Then Exit Sub
        GuardarDocumentacionAmenaza()
    End Sub

    ''' <summary>
    ''' Collects the whole form into datasets and saves it. The loss-range criteria are written
    ''' directly through DaoRangoPerdida first. Then one service call stores the main record along
    ''' with the vulnerability, agent, asset, area and scenario links.
    ''' </summary>
    Private Sub GuardarDocumentacionAmenaza()
        Dim DsEstudioAmenaza As New DsEstudioAmenaza
        Dim dsEstudioAmenazaVulnerabilidad As New DsEstudioAmenazaVulnerabilidad
        Dim dsEstudioAmenazaAgente As New DsEstudioAmenazaAgente
        Dim dsEstudioAmenazaActivo As New DsEstudioAmenazaActivo
        Dim dsEstudioAmenazaArea As New DsEstudioAmenazaArea
        Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' The collectors read the checkbox states posted back by the browser. If a grid was
        ' narrowed by a search, only its displayed rows are sent.
        dsEstudioAmenazaVulnerabilidad = GuardarVulnerabilidades()
        dsEstudioAmenazaAgente = GuardarAgentes()
        dsEstudioAmenazaActivo = GuardarActivos()

        ' A single new row holds the main record. Its ids come from the labels because the fields
        ' were restored from them, and the label text is converted implicitly to the column types.
        DsEstudioAmenaza.TblEstudioAmenaza.AddTblEstudioAmenazaRow(DsEstudioAmenaza.TblEstudioAmenaza.NewTblEstudioAmenazaRow)

        'Consecuencia para la organización
        DsEstudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza = lblIdEstudioAmenaza.Text
        DsEstudioAmenaza.TblEstudioAmenaza(0).idEstudio = lblIdEstudio.Text
        DsEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza = lblIdAmenaza.Text
        DsEstudioAmenaza.TblEstudioAmenaza(0).idEmpresa = lblIdEmpresa.Text

        DsEstudioAmenaza.TblEstudioAmenaza(0).consecuenciaOrganizacion = txtConsecuencia.Text
        'Frecuencia
        If drpFrecuencia.SelectedIndex > -1 Then
            If drpFrecuencia.SelectedValue.Trim <> "" Then
                DsEstudioAmenaza.TblEstudioAmenaza(0).idFrecuencia = drpFrecuencia.SelectedValue
            Else
                DsEstudioAmenaza.TblEstudioAmenaza(0).idFrecuencia = 0
            End If
        End If
        'Rango Perdida
        Dim DaoRangoPerdida As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoRangoPerdida
        ' The first pass checks only the row whose first cell, the impact type id, reads "1". If
        ' that row has no criterion chosen, idRango becomes 0 and no criterion is written. If no
        ' row reads "1", the flag stays True.
        Dim todosTienenCriterio As Boolean = True
        For Each drow As GridViewRow In gvTipoImpacto.Rows
            If drow.Cells(0).Text = "1" Then
                If CType(drow.FindControl("drpCriterio"), DropDownList).SelectedValue.Trim = "" Then
                    DsEstudioAmenaza.TblEstudioAmenaza(0).idRango = 0
                    todosTienenCriterio = False
                End If
            End If
        Next
        ' The second pass, for each row with a chosen criterion, deletes the stored criterion for
        ' that impact type and inserts the new one, so saving again replaces rather than
        ' duplicates. Rows left empty keep whatever was stored before. For example, type 1 set to
        ' criterion 4 and type 2 left empty touches type 1 only.
        If todosTienenCriterio Then
            Dim cri As String
            For Each drow As GridViewRow In gvTipoImpacto.Rows
                cri = CType(drow.FindControl("drpCriterio"), DropDownList).SelectedValue
                If cri <> "" Then
                    DaoRangoPerdida.BorrarCriterioImpactoAmenzaEstudio(CInt(drow.Cells(0).Text), idEstudioAmenaza, "A")
                    DaoRangoPerdida.InsertarCriterioImpactoAmenazaEstudio(CInt(cri), idEstudioAmenaza, "A", 0, 0)
                End If
            Next
            ' Row 0 of RangoMayorImpacto supplies RangoElegido, idRango and valorImpacto.
            ' RangoElegido goes into the main record, and all three go to
            ' ActualizarRangoSeleccionado. These DAO writes happen before, and outside, the Try
            ' around the service call, so they are already stored if that call later raises.
            Dim ds = DaoRangoPerdida.RangoMayorImpacto(idEmpresa, idEstudioAmenaza, "A")
            DsEstudioAmenaza.TblEstudioAmenaza(0).idRango = ds.Tables(0).Rows(0)("RangoElegido")
            DaoRangoPerdida.ActualizarRangoSeleccionado(idEstudioAmenaza, CInt(ds.Tables(0).Rows(0)("idRango")), CInt(ds.Tables(0).Rows(0)("RangoElegido")), CInt(ds.Tables(0).Rows(0)("valorImpacto")), "A")
        End If
        ' Areas and scenarios only read their grids, so collecting them after the criterion writes
        ' does not change what they contain.
        dsEstudioAmenazaArea = GuardarAreas()
        dsEstudioAmenazaEscenario = GuardarEscenarios()

        'Tipo de riesgo
        If drpTipoRiesgo.SelectedIndex > -1 Then
            If drpTipoRiesgo.SelectedValue.Trim <> "" Then
                DsEstudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo = drpTipoRiesgo.SelectedValue
            Else
                DsEstudioAmenaza.TblEstudioAmenaza(0).idTipoRiesgo = 0
            End If
        End If
        Try
            ' On success, Guardar, Modificar and Cancelar are hidden, so Volver is the only way on
            ' from the confirmation.
            sistemaGestionRiesgosEtapaDosImpl.GuardarDocumentacionAmenaza(DsEstudioAmenaza, dsEstudioAmenazaVulnerabilidad, dsEstudioAmenazaAgente, dsEstudioAmenazaActivo, dsEstudioAmenazaArea, dsEstudioAmenazaEscenario)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' A row is sent if it is checked now or was already linked. Its existing link id is sent, or 0
    ''' for a new link, together with its current check state. For example, rows A (link 12,
    ''' unchecked), B (link 0, unchecked) and C (link 0, checked) give two rows: (12, A, False) and
    ''' (0, C, True). B is left out.
    ''' </summary>
    Private Function GuardarVulnerabilidades() As DsEstudioAmenazaVulnerabilidad
        Dim chkVulnerabilidad As CheckBox
        Dim idVulnerabilidad As Integer
        Dim lblIdEstudioAmenazaVulnerabilidad As Label
        Dim dsEstudioAmenazaVulnerabilidad As New DsEstudioAmenazaVulnerabilidad
        Dim contFilasDS As Integer = 0

        For Each fila As GridViewRow In gvListaVulnerabilidades.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkVulnerabilidad = fila.FindControl("chkVulnerabilidad")
                lblIdEstudioAmenazaVulnerabilidad = fila.FindControl("lblIdAmenazaVulnerabilidad")

                If chkVulnerabilidad.Checked = True Or lblIdEstudioAmenazaVulnerabilidad.Text <> "0" Then
                    'ADICIONAR DATOS AL DS
                    dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad.AddTblEstudioAmenazaVulnerabilidadRow(dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad.NewTblEstudioAmenazaVulnerabilidadRow)

                    ' A nonzero link id sent with seleccionado False is how an unchecked existing
                    ' link reaches the service.
                    If lblIdEstudioAmenazaVulnerabilidad.Text <> "0" Then
                        dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad(contFilasDS).idEstudioAmenazaVulnerabilidad = lblIdEstudioAmenazaVulnerabilidad.Text
                    Else
                        dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad(contFilasDS).idEstudioAmenazaVulnerabilidad = 0
                    End If

                    ' The first cell of the row holds the vulnerability id, converted from its
                    ' text to Integer.
                    idVulnerabilidad = fila.Cells(0).Text
                    dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad(contFilasDS).idVulnerabilidad = idVulnerabilidad
                    dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad(contFilasDS).idEstudioAmenaza = idEstudioAmenaza
                    dsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidad(contFilasDS).seleccionado = chkVulnerabilidad.Checked

                    ' contFilasDS always equals the index of the row just appended, because rows
                    ' are only ever added to this table, in order.
                    contFilasDS = contFilasDS + 1
                End If
            End If
        Next
        Return dsEstudioAmenazaVulnerabilidad
    End Function

    ''' <summary>
    ''' Builds the agent links by the same rule as GuardarVulnerabilidades: checked rows and
    ''' already-linked rows are included, with link id 0 marking a new link.
    ''' </summary>
    Private Function GuardarAgentes() As DsEstudioAmenazaAgente
        Dim chkAgente As CheckBox
        Dim idAgente As Integer
        Dim lblIdEstudioAmenazaAgente As Label
        Dim dsEstudioAmenazaAgente As New DsEstudioAmenazaAgente
        Dim contFilasDS As Integer = 0

        For Each fila As GridViewRow In gvListaAgentes.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkAgente = fila.FindControl("chkAgente")
                lblIdEstudioAmenazaAgente = fila.FindControl("lblIdAmenazaAgente")

                If chkAgente.Checked = True Or lblIdEstudioAmenazaAgente.Text <> "0" Then
                    'agregar datos al ds
                    dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.AddTblEstudioAmenazaAgenteRow(dsEstudioAmenazaAgente.TblEstudioAmenazaAgente.NewTblEstudioAmenazaAgenteRow)
                    If lblIdEstudioAmenazaAgente.Text <> "0" Then
                        dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(contFilasDS).idEstudioAmenazaAgente = lblIdEstudioAmenazaAgente.Text
                    Else
                        dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(contFilasDS).idEstudioAmenazaAgente = 0
                    End If
                    idAgente = fila.Cells(0).Text
                    dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(contFilasDS).idAgente = idAgente
                    dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(contFilasDS).idEstudioAmenaza = idEstudioAmenaza
                    dsEstudioAmenazaAgente.TblEstudioAmenazaAgente(contFilasDS).seleccionado = chkAgente.Checked

                    contFilasDS = contFilasDS + 1
                End If
            End If
        Next
        Return dsEstudioAmenazaAgente
    End Function

    ''' <summary>
    ''' Same rule as GuardarVulnerabilidades, plus the asset value taken from the third cell, the
    ''' same column that ValorActivos sums.
    ''' </summary>
    Private Function GuardarActivos() As DsEstudioAmenazaActivo
        Dim chkActivo As CheckBox
        Dim idActivo As Integer
        Dim lblIdEstudioAmenazaActivo As Label
        Dim dsEstudioAmenazaActivo As New DsEstudioAmenazaActivo
        Dim contFilasDS As Integer = 0
        Dim valorActivo As Decimal

        For Each fila As GridViewRow In gvListaActivos.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkActivo = fila.FindControl("chkActivo")
                lblIdEstudioAmenazaActivo = fila.FindControl("lblIdAmenazaActivo")

                If chkActivo.Checked = True Or lblIdEstudioAmenazaActivo.Text <> "0" Then
                    'ADICIONAR datos al DS
                    dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.AddTblEstudioAmenazaActivoRow(dsEstudioAmenazaActivo.TblEstudioAmenazaActivo.NewTblEstudioAmenazaActivoRow)
                    If lblIdEstudioAmenazaActivo.Text <> "0" Then
                        dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).idEstudioAmenazaActivo = lblIdEstudioAmenazaActivo.Text
                    Else
                        dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).idEstudioAmenazaActivo = 0
                    End If

                    idActivo = fila.Cells(0).Text
                    ' The cell text is converted to Decimal under the current culture, so the
                    ' grid's number format must parse in that culture.
                    valorActivo = fila.Cells(2).Text
                    dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).idActivo = idActivo
                    dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).idEstudioAmenaza = idEstudioAmenaza
                    dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).seleccionado = chkActivo.Checked
                    dsEstudioAmenazaActivo.TblEstudioAmenazaActivo(contFilasDS).valorActivo = valorActivo

                    contFilasDS = contFilasDS + 1
                End If
            End If
        Next
        Return dsEstudioAmenazaActivo
    End Function

    ''' <summary>
    ''' Validity depends on WebCambios.NumeroCaracteresEsValido, given the entered length and
    ''' txtConsecuencia.MaxLength. The message is rebuilt on every validation with the current
    ''' limit; for example, a MaxLength of 500 fills placeholder {0} with 500.
    ''' </summary>
    Protected Sub cvConsecuencia_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvConsecuencia.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtConsecuencia.MaxLength)
        cvConsecuencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtConsecuencia.MaxLength)
    End Sub


    ''' <summary>
    ''' Same inclusion rule as the other collectors. Each row also sends idEstudioArea, taken from
    ''' its lblIdEstudioArea label.
    ''' </summary>
    Private Function GuardarAreas() As DsEstudioAmenazaArea
        Dim chkArea As CheckBox
        Dim idArea As Integer
        Dim idEstudioArea As Integer
        Dim lblIdEstudioAmenazaArea As Label
        Dim lblIdEstudioArea As Label
        Dim dsEstudioAmenazaArea As New DsEstudioAmenazaArea
        Dim contFilasDS As Integer = 0

        For Each fila As GridViewRow In gvListaAreas.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkArea = fila.FindControl("chkArea")
                lblIdEstudioAmenazaArea = fila.FindControl("lblIdAmenazaArea")
                lblIdEstudioArea = fila.FindControl("lblIdEstudioArea")

                If chkArea.Checked = True Or lblIdEstudioAmenazaArea.Text <> "0" Then
                    dsEstudioAmenazaArea.TblEstudioAmenazaArea.AddTblEstudioAmenazaAreaRow(dsEstudioAmenazaArea.TblEstudioAmenazaArea.NewTblEstudioAmenazaAreaRow)

                    If lblIdEstudioAmenazaArea.Text <> "0" Then
                        dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).idEstudioAmenazaArea = lblIdEstudioAmenazaArea.Text
                    Else
                        dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).idEstudioAmenazaArea = 0
                    End If

                    idArea = fila.Cells(0).Text
                    dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).idEstudioArea = lblIdEstudioArea.Text

                    dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).idArea = idArea
                    dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).seleccionado = chkArea.Checked
                    dsEstudioAmenazaArea.TblEstudioAmenazaArea(contFilasDS).idEstudioAmenaza = idEstudioAmenaza

                    contFilasDS = contFilasDS + 1
                End If
            End If
        Next
        Return dsEstudioAmenazaArea
    End Function

    ''' <summary>
    ''' Same inclusion rule. Each row also sends idEstudioEscenario, taken from its
    ''' lblIdEstudioEscenario label.
    ''' </summary>
    Private Function GuardarEscenarios() As DsEstudioAmenazaEscenario
        Dim chkEscenario As CheckBox
        Dim idEscenario As Integer
        Dim idEstudioEscenario As Integer
        Dim lblIdEstudioAmenazaEscenario As Label
        Dim lblIdEstudioEscenario As Label
        Dim dsEstudioAmenazaEscenario As New DsEstudioAmenazaEscenario
        Dim contFilasDS As Integer = 0

        For Each fila As GridViewRow In gvListaEscenarios.Rows
            If fila.RowType = DataControlRowType.DataRow Then

                chkEscenario = fila.FindControl("chkEscenario")
                lblIdEstudioAmenazaEscenario = fila.FindControl("lblIdAmenazaEscenario")
                lblIdEstudioEscenario = fila.FindControl("lblIdEstudioEscenario")

                If chkEscenario.Checked = True Or lblIdEstudioAmenazaEscenario.Text <> "0" Then
                    dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.AddTblEstudioAmenazaEscenarioRow(dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.NewTblEstudioAmenazaEscenarioRow)

                    If lblIdEstudioAmenazaEscenario.Text <> "0" Then
                        dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).idEstudioAmenazaEscenario = lblIdEstudioAmenazaEscenario.Text
                    Else
                        dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).idEstudioAmenazaEscenario = 0
                    End If

                    idEscenario = fila.Cells(0).Text
                    dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).idEstudioEscenario = lblIdEstudioEscenario.Text
                    dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).idEscenario = idEscenario
                    dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).seleccionado = chkEscenario.Checked
                    dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(contFilasDS).idEstudioAmenaza = idEstudioAmenaza

                    contFilasDS = contFilasDS + 1
                End If
            End If
        Next
        Return dsEstudioAmenazaEscenario
    End Function
#End Region
#End Region

#Region "Botones de Navegacion"
    ''' <summary>
    ''' Redirects to this same page with the three ids, so Page_Load reloads the stored data on a
    ''' fresh GET and any unsaved edits are dropped.
    ''' </summary>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        Response.Redirect("DocumentarAmenaza.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' idEstudio here was restored from lblIdEstudio, which Page_Load filled from the IdEstudio
    ''' query parameter.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect("ListarAmenazasEstudio.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Shown only after a successful save. It returns to the study's threat list, like Cancelar.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarAmenazasEstudio.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub


    ''' <summary>
    ''' The configuration pages receive the same threat, company and study ids that this page was
    ''' opened with.
    ''' </summary>
    Protected Sub btnMantenimientoVulnerabilidad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoVulnerabilidad.Click
        Response.Redirect("../Configuracion/ListarVulnerabilidades.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub
    Protected Sub btnMantenimientoAgente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoAgente.Click
        Response.Redirect("../Configuracion/ListarAgenteGenerador.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnMantenimientoActivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoActivo.Click
        Response.Redirect("../Configuracion/ListarActivosImpactados.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    ''' <summary>
    ''' Unlike the EDITAR row command, no idIncidenteSeguridad is passed to the edit page.
    ''' </summary>
    Protected Sub btnIncidente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIncidente.Click
        Response.Redirect("EditarIncidente.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnTipoRiesgo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTipoRiesgo.Click
        Response.Redirect("../Configuracion/EditarTipoRiesgo.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

#End Region

#Region "Busqueda Vulnerabilidades"
    ''' <summary>
    ''' Replaces the vulnerability grid's rows with a search result, either by numeric code or by
    ''' description, depending on rblCriterio.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarVulnerabilidades.Click

        Dim ConfiguracionElementoSGRImpl As IConfiguracionElementoSGR
        ConfiguracionElementoSGRImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' This local idEmpresa hides the field and is read from the request again.
        Dim idEmpresa As Integer = Request("IdEmpresa")

        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigo As Integer
            ' Text that is not a whole number, such as "12a", shows the invalid-code message and
            ' hides the grid. A valid code that matches nothing shows lblNoExiste instead.
            If Integer.TryParse(txtCriterio.Text, codigo) Then
                codigo = txtCriterio.Text
                Dim ds = sistemaGestionRiesgosEtapaDosImpl.ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(idEstudioAmenaza, idEmpresa, codigo)
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaVulnerabilidades.Visible = False
                    lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblCodigoNoValido.Visible = True
                Else
                    ' Rebinding runs RowDataBound again, so stored links are re-checked, while
                    ' checks made on the replaced rows and not yet saved are lost.
                    gvListaVulnerabilidades.DataSource = ds
                    gvListaVulnerabilidades.DataBind()
                    gvListaVulnerabilidades.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaVulnerabilidades.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad
            Dim criterio As String = txtCriterio.Text
            dsEstudioAmenazaVulnerabilidad = sistemaGestionRiesgosEtapaDosImpl.ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, criterio)
            If dsEstudioAmenazaVulnerabilidad.Tables(0).Rows.Count <= 0 Then
                gvListaVulnerabilidades.Visible = False
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblCodigoNoValido.Visible = True
            Else
                gvListaVulnerabilidades.DataSource = dsEstudioAmenazaVulnerabilidad
                gvListaVulnerabilidades.DataBind()
                gvListaVulnerabilidades.Visible = True
                lblCodigoNoValido.Visible = False
            End If
        End If
        ' Hides an earlier success message so it does not appear next to a search result.
        lblExito.Visible = False
    End Sub
#End Region

#Region "Busqueda Agentes"
    ''' <summary>
    ''' Works like the vulnerability search, using rblCriterioAg and txtCriterioAg. It writes its
    ''' messages to the same lblCodigoNoValido label.
    ''' </summary>
    Protected Sub btnBuscarAgentes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarAgentes.Click
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim idEmpresa As Integer = Request("IdEmpresa")
        If rblCriterioAg.SelectedValue = "codigo" Then
            Dim codigo As Integer
            If Integer.TryParse(txtCriterioAg.Text, codigo) Then
                codigo = txtCriterioAg.Text
                Dim ds = sistemaGestionRiesgosEtapaDosImpl.ConsultarAgentesAmenazaParaBusquedaPorIdAgente(idEstudioAmenaza, idEmpresa, codigo)
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaAgentes.Visible = False
                    lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblCodigoNoValido.Visible = True
                Else
                    gvListaAgentes.DataSource = ds
                    gvListaAgentes.DataBind()
                    gvListaAgentes.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAgentes.Visible = False
            End If
        ElseIf rblCriterioAg.SelectedValue = "descripcion" Then
            Dim dsEstudioAmenazaAgente As DsEstudioAmenazaAgente
            Dim criterio As String = txtCriterioAg.Text
            dsEstudioAmenazaAgente = sistemaGestionRiesgosEtapaDosImpl.ConsultarAgentesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, criterio)
            If dsEstudioAmenazaAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblCodigoNoValido.Visible = True
            Else
                gvListaAgentes.DataSource = dsEstudioAmenazaAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblCodigoNoValido.Visible = False
            End If
        End If
        lblExito.Visible = False
    End Sub
#End Region

#Region "Busqueda Activos"
    ''' <summary>
    ''' Works like the vulnerability search. The asset subtotal in lblresultadoParcial is not
    ''' recalculated here; lnkTotal does that.
    ''' </summary>
    Protected Sub btnBuscarActivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarActivos.Click
        Dim sistemaGestionRiesgosEtapaDosImpl As ISistemaGestionRiesgosEtapaDos
        sistemaGestionRiesgosEtapaDosImpl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim idEmpresa As Integer = Request("IdEmpresa")
        If rblCriterioAc.SelectedValue = "codigo" Then
            Dim codigo As Integer
            If Integer.TryParse(txtCriterioAc.Text, codigo) Then
                codigo = txtCriterioAc.Text
                Dim ds = sistemaGestionRiesgosEtapaDosImpl.ConsultarActivoAmenazaParaBusquedaPorIdActivo(idEstudioAmenaza, idEmpresa, codigo)
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaActivos.Visible = False
                    lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblCodigoNoValido.Visible = True
                Else
                    gvListaActivos.DataSource = ds
                    gvListaActivos.DataBind()
                    gvListaActivos.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaActivos.Visible = False
            End If
        ElseIf rblCriterioAc.SelectedValue = "descripcion" Then
            Dim dsEstudioAmenazaActivo As DsEstudioAmenazaActivo
            Dim criterio As String = txtCriterioAc.Text
            dsEstudioAmenazaActivo = sistemaGestionRiesgosEtapaDosImpl.ConsultarActivosAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, criterio)
            If dsEstudioAmenazaActivo.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblCodigoNoValido.Visible = True
            Else
                gvListaActivos.DataSource = dsEstudioAmenazaActivo
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblCodigoNoValido.Visible = False
            End If
        End If
        lblExito.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Sums the third cell of every checked asset row; unchecked rows add nothing. Right after
    ''' binding, the checks reflect stored links. On a postback, they reflect what the browser
    ''' posted.
    ''' </summary>
    Private Function ValorActivos() As Decimal
        Dim suma As Decimal = 0
        Dim chk As CheckBox
        For Each drow As GridViewRow In gvListaActivos.Rows
            chk = CType(drow.FindControl("chkActivo"), CheckBox)
            If chk.Checked Then
                suma = suma + CDec(drow.Cells(2).Text)
            End If
        Next
        Return suma
    End Function

    ''' <summary>
    ''' Recalculates the subtotal from the checkboxes as posted, without saving anything.
    ''' </summary>
    Private Sub lnkTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkTotal.Click
        lblresultadoParcial.Text = Format(ValorActivos(), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Runs after every row's criterion list has been filled by gvTipoImpacto_RowDataBound. Each
    ''' grid row is matched on its first-cell impact type id against the stored idTipoImpacto
    ''' values, and the stored idRango of the first match is selected. Rows with no stored criterion
    ''' keep their default selection.
    ''' </summary>
    Private Sub gvTipoImpacto_DataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvTipoImpacto.DataBound
        Dim DaoRangoPerdida As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoRangoPerdida
        Dim ds = DaoRangoPerdida.ConsultarRangoEnCriterioImpacto(idEstudioAmenaza, "A")
        Dim cont As Integer = 0
        For Each drow As GridViewRow In gvTipoImpacto.Rows
            For Each dr As DataRow In ds.Tables(0).Rows
                If drow.Cells(0).Text = dr("idTipoImpacto") Then
                    CType(drow.FindControl("drpCriterio"), DropDownList).SelectedValue = dr("idRango")
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' For each data row, the criteria available to the company for that row's impact type (the
    ''' first cell) are loaded into drpCriterio in the third cell, with descripcion as the text and
    ''' idRango as the value. On save, an empty selected value in this list means that no criterion
    ''' was chosen.
    ''' </summary>
    Private Sub gvTipoImpacto_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvTipoImpacto.RowDataBound
        Dim DaoTipoImpacto As New AccesoDatosImpl.ConfiguracionEmpresa.DaoTipoImpacto
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim tablaCriterio As DataTable
            tablaCriterio = DaoTipoImpacto.CriterioEnRangoPerdida(idEmpresa, e.Row.Cells(0).Text).Tables(0)
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataSource = tablaCriterio
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataTextField = "descripcion"
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataValueField = "idRango"
            CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList).DataBind()
            WebCambios.adicionaVacioADropDown(CType(e.Row.Cells(2).FindControl("drpCriterio"), DropDownList))
        End If
    End Sub

End Class
