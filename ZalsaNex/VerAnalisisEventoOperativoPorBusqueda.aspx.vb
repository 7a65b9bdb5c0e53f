' Displays the stored analysis of an operational event reached from a search, with its company,
' process, threat, controls and vulnerabilities. On first load the query-string ids are read, the
' company and its process list come from IdEventoOperativo, and the event data and analysis come
' from IdEventoOperativoConsulta. Each id is kept in a label so it survives postbacks, and every
' request copies the labels back into the fields. The analysis loads as a chain (process, then
' threat, then controls and vulnerabilities), each stage writing "Si" or "No" into a label that
' gates the next. Which controls and vulnerabilities are shown depends on whether the selected
' process has a study.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.BIA
''' <summary>
''' Page state lives in label texts, because the integer fields below start at zero on every request
''' and are only refilled in Page_Load.
''' </summary>
Public Class VerAnalisisEventoOperativoPorBusqueda
    Inherits BasePage

    ''' <summary>
    ''' Filled from lblIdEmpresa in Page_Load, so it stays 0 when no company was found or no
    ''' IdEventoOperativo arrived.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idAmenaza As Integer
    ''' <summary>
    ''' The event whose analysis is shown; it is kept separate from idEventoOperativo, and the
    ''' paging handlers reload with this one.
    ''' </summary>
    Dim idEventoOperativoConsulta As Integer
    ''' <summary>
    ''' Set as a side effect of ConsultarSiProcesoTieneEstudio, which the controls and
    ''' vulnerabilities loaders each call again before they choose a query.
    ''' </summary>
    Dim tieneEstudio As Boolean

#Region "Métodos de inicialización"


    ''' <summary>
    ''' Query-string values are applied only on the first GET; afterwards the labels are the only
    ''' source of the ids.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden again on every request, so a message shown earlier does not
        ' carry over to the next postback.
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request("IdAmenaza")) Then
                ' The IsNothing test only guards a missing key; a non-numeric value fails in the
                ' implicit conversion to Integer.
                idAmenaza = Request("IdAmenaza")
                Me.lblIdAmenaza.Text = idAmenaza
            End If


            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = Request("IdEventoOperativo")
                ' This must run before CargarAnalisisEvento, because it binds drpProceso, and the
                ' analysis then selects a process in that list and reads it back for the study
                ' check.
                Me.lblIdEmpresa.Text = consultarIdentificadorEmpresa(idEventoOperativo)
                Me.lblIdEventoOperativo.Text = Request("IdEventoOperativo")

            End If

            If Not IsNothing(Request.Params("IdEventoOperativoConsulta")) Then
                ' Both calls get the same converted id; the event header is filled first, then the
                ' analysis chain.
                ConsultarDatosEvento(CType(Request.Params("IdEventoOperativoConsulta"), Integer))
                CargarAnalisisEvento(CType(Request.Params("IdEventoOperativoConsulta"), Integer))
                Me.lblIdEventoOperativoConsulta.Text = Request.Params("IdEventoOperativoConsulta")
            End If
        End If

        ' An empty label leaves the field at 0; for example, with no IdEmpresa found, idEmpresa
        ' stays 0 for the whole request.
        If lblIdEventoOperativoConsulta.Text <> "" Then
            idEventoOperativoConsulta = CInt(Me.lblIdEventoOperativoConsulta.Text)
        End If

        If Me.lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(Me.lblIdEventoOperativo.Text)
        End If

        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Me.lblIdAmenaza.Text <> "" Then
            ' On first load this runs after CargarAmenazaRelacionadaConEvento, so idAmenaza holds
            ' the threat from the analysis when one was found, not the query-string value.
            idAmenaza = CType(Me.lblIdAmenaza.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Consulta el Identificador de la empresa a la cual esta relacionado el evento.
    ''' <param>IdEventoOperativo</param>
    ''' </summary>
    Protected Function consultarIdentificadorEmpresa(ByVal idEventoOperativo As Integer)
        ' The locator returns the service untyped, and it is assigned to the interface through
        ' late conversion.
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisis As DsAnalisisEventoOperativo

        dsAnalisis = servicioRero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        ' With no row the label keeps whatever it already held (empty on first load), so the
        ' company name and process list stay unloaded.
        If (dsAnalisis.TblAnalisisEventoOperativo.Count > 0) Then
            Me.lblIdEmpresa.Text = dsAnalisis.TblAnalisisEventoOperativo(0).idEmpresa
            ' Name and processes are loaded from the label text just written, converted back to
            ' Integer.
            CargarNombreEmpresa(CType(Me.lblIdEmpresa.Text, Integer))
            CargarProcesosEmpresa(CType(Me.lblIdEmpresa.Text, Integer))
        End If

        ' The function has no declared return type, so it returns the label text as Object, and
        ' Page_Load writes it into the same label again.
        Return Me.lblIdEmpresa.Text
    End Function


    ''' <summary>
    ''' Consulta el Nombre de la empresa a la cual pertenece el evento operativo.
    ''' <param>IdEmpresa</param>
    ''' </summary> 
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim confEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa

        dsDatosEmpresa = confEmpresa.CargarEmpresa(idEmpresaConsulta)
        ' Row 0 is read without a count check, so an empty result fails here.
        Me.lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Carga los procesos que estan asociados a una empresa.
    ''' </summary>
    Protected Sub CargarProcesosEmpresa(ByVal idEmpresa As Integer)

        ' The process list uses the same configuration service as the company name.
        Dim confProceso As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsProcesos As DsProcesoEmpresa
        dsProcesos = confProceso.ConsultarProcesosPorEmpresa(idEmpresa)

        Me.drpProceso.DataSource = dsProcesos
        ' Column names come from the typed dataset, so a renamed column is caught when compiling
        ' rather than at bind time.
        Me.drpProceso.DataTextField = dsProcesos.TblProcesoEmpresa.descripcionProcesoColumn.ColumnName
        Me.drpProceso.DataValueField = dsProcesos.TblProcesoEmpresa.idProcesoEmpresaColumn.ColumnName
        Me.drpProceso.DataBind()
        ' This call follows DataBind, since binding rebuilds the item list and would drop anything
        ' added before it.
        WebCambios.adicionaVacioADropDown(Me.drpProceso)


    End Sub


    ''' <summary>
    ''' Consulta el Identificador y el nombre del evento operativo
    ''' <param>IdEventoOperativo</param>
    ''' </summary>
    Protected Sub ConsultarDatosEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEvento As DsEventoOperativo

        dsEvento = servicioRero.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)

        ' String.Format with only the resource value returns that text unchanged; for event 15
        ' "Caída" the label reads "<lblEvento text>: 15-Caída".
        Me.lblDatosEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEvento")) & ": " & dsEvento.TblEventoOperativo(0).idEventoOperativo & "-" & dsEvento.TblEventoOperativo(0).descripcionEvento
        Me.lblDatosEvento.Visible = True

        ' lblEventoActivo changes only when inactivo is present and True; a null or False value
        ' leaves the label's markup text.
        If Not dsEvento.TblEventoOperativo(0).IsinactivoNull Then
            If dsEvento.TblEventoOperativo(0).inactivo = True Then
                Me.lblEventoActivo.Text = "Falso"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Carga el Análisis del evento
    ''' <param>IdEventoOperativo</param>
    ''' </summary>
    Protected Sub CargarAnalisisEvento(ByVal idEventoOperativo As Integer)
        ' Every dependent section is hidden first, so stages skipped by the gates below stay
        ' hidden.
        Me.lblControles.Visible = False
        Me.rbtnControles.Visible = False
        Me.gvListaControles.Visible = False
        Me.lblVulnerabilidades.Visible = False
        Me.gvListaVulnerabilidades.Visible = False

        Me.lblEventoConProceso.Text = CargarProcesoRelacionadoConEvento(idEventoOperativo)

        ' Threat, controls and vulnerabilities load only when a process is linked; the threat
        ' stage must also answer "Si" before controls and vulnerabilities load.
        If (Me.lblEventoConProceso.Text = "Si") Then

            CargarAmenazaRelacionadaConEvento(idEventoOperativo)

            If (Me.lblEventoConAmenaza.Text = "Si") Then
                CargarControlesRelacionadosConEvento(idEventoOperativo)
                CargarVulnerabilidadesRelacionadasConEvento(idEventoOperativo)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Carga el Proceso que esta relacionado con el evento
    ''' <param>IdEventoOperativo</param>
    ''' </summary> 
    Protected Function CargarProcesoRelacionadoConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisis As DsAnalisisEventoOperativo

        dsAnalisis = servicioRero.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
        If (dsAnalisis.TblAnalisisEventoOperativo.Count > 0) Then
            ' If a row exists but idProcesoEmpresa is null, the label is not written, and the
            ' function returns whatever text it already had.
            If Not dsAnalisis.TblAnalisisEventoOperativo(0).IsidProcesoEmpresaNull Then
                ' Selecting works only if drpProceso already holds this process, which depends on
                ' the earlier company load.
                drpProceso.SelectedValue = dsAnalisis.TblAnalisisEventoOperativo(0).idProcesoEmpresa
                Me.lblEventoConProceso.Text = "Si"
            End If
        Else
            ' With no analysis row the selection is cleared and the threat label hidden, so the
            ' chain stops at the process stage.
            drpProceso.SelectedValue = ""
            Me.lblEventoConProceso.Text = "No"
            Me.lblAmenaza.Visible = False
        End If
        Return Me.lblEventoConProceso.Text
    End Function

    ''' <summary>
    ''' Carga la Amenaza que esta relacionado con el evento
    ''' <param>IdEventoOperativo</param>
    ''' </summary>  
    Protected Function CargarAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisis As DsAnalisisEventoOperativo

        dsAnalisis = servicioRero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        If (dsAnalisis.TblAnalisisEventoOperativo.Count > 0) Then
            ' For threat 7 "Inundación" this shows "7 - Inundación".
            Me.lblDatosAmenaza.Text = dsAnalisis.TblAnalisisEventoOperativo(0).idAmenaza & " - " & dsAnalisis.TblAnalisisEventoOperativo(0).descripcionAmenaza
            Me.lblDatosAmenaza.Visible = True
            ' lblIdAmenaza is overwritten here; the study-based queries and btnVolver then use
            ' this threat id.
            Me.lblIdAmenaza.Text = dsAnalisis.TblAnalisisEventoOperativo(0).idAmenaza
            Me.lblEventoConAmenaza.Text = "Si"
        Else
            Me.lblDatosAmenaza.Visible = False
            Me.lblEventoConAmenaza.Text = "No"
        End If
        Return Me.lblEventoConAmenaza.Text
    End Function

    ''' <summary>
    ''' Valida si el proceso que esta relacionado con el evento tiene un estudio
    ''' </summary>
    Public Function ConsultarSiProcesoTieneEstudio()
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEstudioProceso As DsEstudio

        ' SelectedValue is a string converted to Integer, so an empty selection fails before the
        ' service is called.
        Dim idProceso As Integer = Me.drpProceso.SelectedValue
        dsEstudioProceso = servicioRero.ConsultarSiProcesoTieneEstudioSgr(idProceso)
        If dsEstudioProceso.TblEstudio.Count > 0 Then
            tieneEstudio = True
            ' lblIdEstudio carries the study id to both the controls and the vulnerabilities
            ' queries.
            Me.lblIdEstudio.Text = dsEstudioProceso.TblEstudio(0).idEstudio
            Me.lblDatosEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEstudio")) & " " & dsEstudioProceso.TblEstudio(0).idEstudio & "-" & dsEstudioProceso.TblEstudio(0).nombreEstudio
            Me.lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        Return tieneEstudio
    End Function

    ''' <summary>
    ''' Consulta los Controles relacionados con el evento
    ''' <param>IdEventoOperativo</param>
    ''' </summary> 
    Protected Sub CargarControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsControles As DsEventoControl

        ' A process with a study narrows controls by threat, study and event; without one, only
        ' event-level controls are listed.
        tieneEstudio = ConsultarSiProcesoTieneEstudio()

        If tieneEstudio Then
            ' The three-key query returns the study-specific assessment; if it is empty, the
            ' event-only query at the fallback is used.
            dsControles = servicioRero.ConsultarControlesRelacionadosConAmenazaAndEvento(CType(Me.lblIdAmenaza.Text, Integer), CType(Me.lblIdEstudio.Text, Integer), idEventoOperativo)


            ' Tables(0) is the first table of the typed dataset, the same rows later walked as
            ' TblEventoControl.
            If dsControles.Tables(0).Rows.Count.Equals(0) Then
                dsControles = servicioRero.ConsultarControlesRelacionadosConEvento(idEventoOperativo)

                If dsControles.Tables(0).Rows.Count.Equals(0) Then
                    Me.gvListaControles.Visible = False

                    Me.lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEventoAmenazaSinControles"))
                    Me.lblNoControl.Visible = True
                    Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))
                Else
                    ' The first column is hidden for event-only lists and shown only for
                    ' study-specific rows, where rbtnControles is also displayed.
                    Me.gvListaControles.Columns(0).Visible = False
                    Me.gvListaControles.DataSource = dsControles
                    Me.gvListaControles.DataBind()
                    Me.gvListaControles.Visible = True
                    Me.lblNoControl.Visible = False

                    Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))
                End If
            Else
                Me.gvListaControles.DataSource = dsControles
                Me.gvListaControles.DataBind()
                Me.gvListaControles.Visible = True
                Me.lblNoControl.Visible = False

                Me.rbtnControles.Visible = True

                ' The first row with a non-null cumpleControles decides the answer and ends the
                ' loop; rows before it count as nulls.
                Dim cumpleControles As Boolean = False
                Dim cumpleConContadorEnNull As Integer = 0

                For Each fila As DsEventoControl.TblEventoControlRow In dsControles.TblEventoControl
                    If Not fila.IscumpleControlesNull Then
                        If fila.cumpleControles Then
                            cumpleControles = True
                            Exit For
                        Else
                            If Not fila.cumpleControles Then
                                cumpleControles = False
                                Exit For
                            End If
                        End If
                    Else
                        cumpleConContadorEnNull += 1
                    End If
                Next

                ' The counter equals the row count only when every row is null. Rows [null, null,
                ' False] give 2 of 3, so "No"; rows [null, True] give "Si"; three null rows give
                ' an empty selection.
                If cumpleConContadorEnNull = dsControles.TblEventoControl.Count Then
                    Me.rbtnControles.SelectedValue = ""
                    Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                ElseIf Not cumpleControles Then
                    Me.rbtnControles.SelectedValue = "No"
                    Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                ElseIf cumpleControles Then
                    Me.rbtnControles.SelectedValue = "Si"
                    Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                End If

            End If
        Else
            ' With no study, the event-only query runs and the radio list stays hidden in both
            ' outcomes.
            dsControles = servicioRero.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
            Me.lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))
            If dsControles.Tables(0).Rows.Count.Equals(0) Then
                Me.gvListaControles.Visible = False

                Me.lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoEventoControl"))
                Me.lblNoControl.Visible = True
                Me.rbtnControles.Visible = False
            Else
                Me.gvListaControles.Columns(0).Visible = False
                Me.gvListaControles.DataSource = dsControles
                Me.gvListaControles.DataBind()
                Me.gvListaControles.Visible = True

                Me.lblNoControl.Visible = False
                Me.rbtnControles.Visible = False

            End If
        End If

        ' The controls heading is shown in every branch; only its text differs by case.
        Me.lblControles.Visible = True
    End Sub

    ''' <summary>
    ''' Consulta las Vulnerabilidades relacionados con el evento
    ''' <param>IdEventoOperativo</param>
    ''' </summary> 
    Protected Sub CargarVulnerabilidadesRelacionadasConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsVulnerabilidades As DsEventoVulnerabilidad

        ' The heading is shown before any query, so it appears even when no vulnerabilities exist.
        Me.lblVulnerabilidades.Visible = True

        ' The study lookup runs again here, repeating the service call and the label writes done
        ' for controls.
        tieneEstudio = ConsultarSiProcesoTieneEstudio()
        If tieneEstudio Then
            dsVulnerabilidades = servicioRero.ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(CType(Me.lblIdAmenaza.Text, Integer), CType(Me.lblIdEstudio.Text, Integer), idEventoOperativo)
            ' Rows found for threat, study and event are bound with column 0 visible; the fallback
            ' lists below hide it.
            If dsVulnerabilidades.TblEventoVulnerabilidad.Count > 0 Then
                Me.gvListaVulnerabilidades.DataSource = dsVulnerabilidades
                Me.gvListaVulnerabilidades.DataBind()
                Me.gvListaVulnerabilidades.Visible = True


            Else

                ' An empty study-specific result falls back to the event-only vulnerabilities.
                dsVulnerabilidades = servicioRero.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)
                If dsVulnerabilidades.TblEventoVulnerabilidad.Count > 0 Then
                    Me.gvListaVulnerabilidades.Columns(0).Visible = False
                    Me.gvListaVulnerabilidades.DataSource = dsVulnerabilidades
                    Me.gvListaVulnerabilidades.DataBind()
                    Me.gvListaVulnerabilidades.Visible = True


                Else
                    Me.lblNoVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEventoAmenazaSinVulnerabilidades"))
                    Me.lblNoVulnerabilidad.Visible = True
                End If
            End If
        Else
            dsVulnerabilidades = servicioRero.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)
            ' This branch tests Tables(0).Rows, while the study branch tests the typed table; both
            ' read the same rows.
            If dsVulnerabilidades.Tables(0).Rows.Count.Equals(0) Then
                Me.gvListaVulnerabilidades.Visible = False

                Me.lblNoVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoEventoVulnerabilidad"))
                Me.lblNoVulnerabilidad.Visible = True
            Else
                Me.gvListaVulnerabilidades.Columns(0).Visible = False
                Me.gvListaVulnerabilidades.DataSource = dsVulnerabilidades
                Me.gvListaVulnerabilidades.DataBind()
                Me.gvListaVulnerabilidades.Visible = True

                Me.lblNoVulnerabilidad.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Permite navegar a la pagina anterior 
    ''' </summary>   
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Fields restored from labels are sent back; empty labels become 0, e.g.
        ' "...?IdEventoOperativoConsulta=15&IdEventoOperativo=0&IdAmenaza=7".
        Response.Redirect("PartesAnalisisREROPorBusqueda.aspx?IdEventoOperativoConsulta=" & idEventoOperativoConsulta & "&IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza)
    End Sub


    ''' <summary>
    ''' Permite checkear la lista de controles que estan relacionados al evento operativo.
    ''' </summary>
    ''' <remarks> por defecto vienen todos chequeados los que posee en LBRY_EVENTO_CONTROL, estan son las relaciones existentes entre estos dos conceptos.</remarks>
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        ' Header, footer and pager rows have no checkbox, so only data rows are handled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkControl As CheckBox = CType(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblIdEventoControl As Label = CType(e.Row.FindControl("lblIdEventoControl"), Label)
            ' An id text of "0" means no stored relation, and any other text checks the box; the
            ' vulnerabilities grid tests for empty text instead.
            If Not lblIdEventoControl.Text = "0" Then
                chkControl.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The rebind repeats the study check and the service queries, and it runs without the process
    ''' and threat gates used by CargarAnalisisEvento.
    ''' </summary>
    Protected Sub gvListaControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging
        ' Paging rebinds through the loader that first filled the grid, using
        ' idEventoOperativoConsulta restored in Page_Load from lblIdEventoOperativoConsulta.
        Me.gvListaControles.PageIndex = e.NewPageIndex
        CargarControlesRelacionadosConEvento(idEventoOperativoConsulta)

    End Sub

    ''' <summary>
    ''' Permite checkear la lista de vulnerabilidades que estan relacionados al evento operativo.
    ''' </summary>
    ''' <remarks> por defecto vienen todos chequeados los que posee en LBRY_VULNERABILIDADES_EVENTO, estan son las relaciones existentes entre estos dos conceptos.</remarks>
    Protected Sub gvListaVulnerabilidades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaVulnerabilidades.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkVulnerabilidad As CheckBox = CType(e.Row.FindControl("chkVulnerabilidad"), CheckBox)
            Dim lblIdEventoVulnerabilidad As Label = CType(e.Row.FindControl("lblIdEventoVulnerabilidad"), Label)
            ' Here an empty id text means no relation; any non-empty value, even "0", checks the
            ' box.
            If Not lblIdEventoVulnerabilidad.Text = "" Then
                chkVulnerabilidad.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new page index is set before the rebind, so the loader's DataBind renders the requested
    ''' page.
    ''' </summary>
    Protected Sub gvListaVulnerabilidades_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaVulnerabilidades.PageIndexChanging
        ' Paging rebinds through the loader that first filled the grid, using
        ' idEventoOperativoConsulta restored in Page_Load from lblIdEventoOperativoConsulta.
        Me.gvListaVulnerabilidades.PageIndex = e.NewPageIndex
        CargarVulnerabilidadesRelacionadasConEvento(idEventoOperativoConsulta)

    End Sub


#End Region



End Class
