Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.Seguridad
Imports Com.Alvozo.LogicaNegocio.RERO
Imports System.Web.UI.WebControls
''' <summary>
''' Code-behind for a page that ties an operating event to one of a company's processes. The load
''' then goes down a chain: a process has to be linked before the threat is looked up, and a threat
''' before controls and vulnerabilities are loaded. Ids and yes/no results live in label texts,
''' which view state keeps across postbacks, because every request builds a new page instance.
''' </summary>
Public Class AnalisisEventoOperativo
    Inherits BasePage

    ''' <summary>
    ''' Like the next field, this is zero at the start of every request. Page_Load refills it from
    ''' the matching label, and event handlers run after Load, so they see the value.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    ''' <summary>
    ''' Set by ConsultarSiProcesoTieneEstudio. It decides whether the controls and vulnerabilities
    ''' are queried by threat and study, or by event alone.
    ''' </summary>
    Dim tieneEstudio As Boolean

    ''' <summary>
    ''' The query string is read only on the first request. The order matters: the process dropdown
    ''' must be bound before CargarAnalisisEvento sets its SelectedValue, because setting a value
    ''' not in the bound list throws.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden on every request, so errors from an earlier postback do not
        ' linger. Handlers make it visible again only when they add new errors.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            'Para cargar el nombre de la empresa
            If Not IsNothing(Request.Params("IdEmpresa")) Then

                ' Request returns a string, and it is converted implicitly to the Integer
                ' parameter. A non-numeric IdEmpresa throws here.
                CargarNombreEmpresa(Request("IdEmpresa"))
                CargarProcesosEmpresa(Request("IdEmpresa"))

                ' The id is kept in the label so that later postbacks can rebuild idEmpresa at the
                ' end of Page_Load without the query string.
                lblIdEmpresa.Text = Request("IdEmpresa")

            End If
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                ' ConsultarDatosEvento runs before the analysis is loaded. An inactive event
                ' therefore has its buttons disabled before the cascade sets their visibility.
                ConsultarDatosEvento(Request.Params("IdEventoOperativo"))
                CargarAnalisisEvento(Request.Params("IdEventoOperativo"))
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
            End If
        End If

        ' This runs on first loads and postbacks alike. An empty label leaves the field at zero,
        ' and the redirects then send zero in their query strings.
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reads the name from the first returned row, so at least one row is expected. An empty table
    ''' makes the indexer throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresaConsultada As DsEmpresa

        empresaConsultada = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = empresaConsultada.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Binds the company's processes to drpProceso, showing the description and using the process
    ''' id as the value.
    ''' </summary>
    Protected Sub CargarProcesosEmpresa(ByVal idEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim procesoEmpresaResultado As DsProcesoEmpresa

        procesoEmpresaResultado = servicioConfiguracionEmpresa.ConsultarProcesosPorEmpresa(idEmpresa)
        drpProceso.DataSource = procesoEmpresaResultado
        drpProceso.DataTextField = procesoEmpresaResultado.TblProcesoEmpresa.descripcionProcesoColumn.ColumnName
        drpProceso.DataValueField = procesoEmpresaResultado.TblProcesoEmpresa.idProcesoEmpresaColumn.ColumnName
        drpProceso.DataBind()

        ' This is called after DataBind. A later DataBind clears the list by default, so anything
        ' added here has to come after the binding.
        WebCambios.adicionaVacioADropDown(drpProceso)
    End Sub

    ''' <summary>
    ''' Shows the event as the resource caption, then "id-description", taken from the first row. A
    ''' null inactive flag is treated as active. A true flag marks the event as "Falso" and disables
    ''' editing.
    ''' </summary>
    Protected Sub ConsultarDatosEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim eventoOperativoResultado As DsEventoOperativo

        eventoOperativoResultado = servicioRERO.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
        lblDatosEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEvento")) & ": " & eventoOperativoResultado.TblEventoOperativo(0).idEventoOperativo & "-" & eventoOperativoResultado.TblEventoOperativo(0).descripcionEvento
        lblDatosEvento.Visible = True
        If Not eventoOperativoResultado.TblEventoOperativo(0).IsinactivoNull Then
            If eventoOperativoResultado.TblEventoOperativo(0).inactivo Then
                lblEventoActivo.Text = "Falso"
                Me.InactivarControles()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Enabled is changed here. The loaders still set Visible, so these buttons can appear but
    ''' cannot be clicked. btnVolver is left untouched, so the user can still leave the page.
    ''' </summary>
    Protected Sub InactivarControles()
        Me.btnGuardar.Enabled = False
        Me.btnMantenimientoProceso.Enabled = False
        Me.btnGuardarControl.Enabled = False
        Me.btnGuardarVulnerabilidad.Enabled = False
        Me.btnSeleccionarAmenaza.Enabled = False
        Me.btnSeleccionControl.Enabled = False
        Me.btnSeleccionVulnerabilidad.Enabled = False
        Me.btnVerAmenaza.Enabled = False
        Me.rbtnControles.Enabled = False
    End Sub

    Protected Sub btnMantenimientoProceso_Click(sender As Object, e As EventArgs) Handles btnMantenimientoProceso.Click
        ' Both ids go along, so the process editor receives the same company and event.
        Response.Redirect("..\Configuracion\EditarProceso.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    Protected Sub btnSeleccionarAmenaza_Click(sender As Object, e As EventArgs) Handles btnSeleccionarAmenaza.Click
        idEmpresa = CInt(lblIdEmpresa.Text)
        Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    ''' <summary>
    ''' Checks that a process is chosen. When its study query returns rows, it redirects to threat
    ''' selection with IdEstudio from the first row. Otherwise it redirects with IdEmpresa.
    ''' </summary>
    Protected Sub ConsultarSiProcesoTieneEstudioSGR()
        Dim idProcesoEmpresaSeleccionada As Integer

        Try
            If drpProceso.SelectedValue = "" Then
                Dim objException As New ExceptionLogicaNegocio
                Dim objErrorLN As ErrorLogicaNegocio

                objErrorLN = New ErrorLogicaNegocio
                objErrorLN.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "rfvSeleccionProceso"))
                objException.agregarError(objErrorLN)

                ucErroresLN.llenarErrores(objException)
                ' The throw is caught by the handler just below it. It only stops the method after
                ' ucErroresLN has been filled. A non-numeric value that makes CInt fail ends the
                ' same way, but without adding an error.
                Throw objException
            End If
            idProcesoEmpresaSeleccionada = CInt(drpProceso.SelectedValue)
        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim estudioEmpresaResultado As DsEstudio

        estudioEmpresaResultado = servicioRERO.ConsultarSiProcesoTieneEstudioSgr(idProcesoEmpresaSeleccionada)

        If estudioEmpresaResultado.TblEstudio.Count > 0 Then
            Dim idEstudioActual As Integer = estudioEmpresaResultado.TblEstudio(0).idEstudio
            Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdEstudio=" & idEstudioActual)
        Else
            Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
    End Sub

    ''' <summary>
    ''' All control and vulnerability widgets are hidden first. Only the levels the event has
    ''' reached are shown again: process, then threat, then controls and vulnerabilities.
    ''' </summary>
    Protected Sub CargarAnalisisEvento(ByVal idEventoOperativo As Integer)
        lblControles.Visible = False
        rbtnControles.Visible = False
        gvListaControles.Visible = False
        lblVulnerabilidades.Visible = False
        gvListaVulnerabilidades.Visible = False


        ' The function returns the label's own text. If the first row has a null process id, the
        ' label keeps whatever text it already had.
        lblEventoConProceso.Text = CargarProcesoRelacionadoConEvento(idEventoOperativo)
        If lblEventoConProceso.Text = "Si" Then
            CargarAmenazaRelacionadaConEvento(idEventoOperativo)
            ' lblEventoConAmenaza is set by the call just above. Controls and vulnerabilities also
            ' need lblIdAmenaza, which that call fills.
            If lblEventoConAmenaza.Text = "Si" Then
                CargarControlesRelacionadosConEvento(idEventoOperativo)
                CargarVulnerabilidadesRelacionadasConEvento(idEventoOperativo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No return type is declared, so this returns Object. The caller's comparison with "Si" still
    ''' works on the string inside.
    ''' </summary>
    Protected Function CargarProcesoRelacionadoConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim analisisEventoOperativoResultado As DsAnalisisEventoOperativo

        analisisEventoOperativoResultado = servicioRERO.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)

        If analisisEventoOperativoResultado.TblAnalisisEventoOperativo.Count > 0 Then
            If Not analisisEventoOperativoResultado.TblAnalisisEventoOperativo(0).IsidProcesoEmpresaNull Then
                ' The process list must already hold this id. That is why Page_Load binds
                ' drpProceso before this is called.
                drpProceso.SelectedValue = analisisEventoOperativoResultado.TblAnalisisEventoOperativo(0).idProcesoEmpresa
                lblEventoConProceso.Text = "Si"
            End If
        Else
            drpProceso.SelectedValue = ""
            lblEventoConProceso.Text = "No"

            ' With no process linked, the threat section is hidden, so a threat cannot be chosen
            ' before a process exists.
            lblAmenaza.Visible = False
            btnSeleccionarAmenaza.Visible = False
        End If

        Return lblEventoConProceso.Text
    End Function

    ''' <summary>
    ''' Swaps the select and view buttons depending on whether the event already has a threat. The
    ''' threat id is stored in lblIdAmenaza, and the control and vulnerability queries and the
    ''' control save later run CInt on it.
    ''' </summary>
    Protected Function CargarAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim analisisEventoOperativoResultado As DsAnalisisEventoOperativo

        analisisEventoOperativoResultado = servicioRERO.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)

        If analisisEventoOperativoResultado.TblAnalisisEventoOperativo.Count > 0 Then
            btnSeleccionarAmenaza.Visible = False
            lblDatosAmenaza.Text = analisisEventoOperativoResultado.TblAnalisisEventoOperativo(0).idAmenaza & " - " & analisisEventoOperativoResultado.TblAnalisisEventoOperativo(0).descripcionAmenaza
            lblDatosAmenaza.Visible = True
            btnVerAmenaza.Visible = True
            lblIdAmenaza.Text = analisisEventoOperativoResultado.TblAnalisisEventoOperativo(0).idAmenaza
            lblEventoConAmenaza.Text = "Si"
        Else
            btnSeleccionarAmenaza.Visible = True
            lblDatosAmenaza.Visible = False
            lblEventoConAmenaza.Text = "No"
        End If

        Return lblEventoConAmenaza.Text
    End Function

    ''' <summary>
    ''' Controls come from one of three sources. With a study, the threat-and-study query is tried
    ''' first, then the event-only query. Without a study, only the event-only query is used. The
    ''' radio list and the save button appear only when the threat-and-study query returns rows.
    ''' </summary>
    Protected Sub CargarControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim eventoControles As DsEventoControl

        'Carga los controles relacionados según si el proceso tiene estudio o no.

        tieneEstudio = ConsultarSiProcesoTieneEstudio()

        If tieneEstudio Then
            ' ConsultarSiProcesoTieneEstudio has just filled lblIdStudio... rather, lblIdEstudio.
            ' This is why that check must run before this line.
            eventoControles = servicioRERO.ConsultarControlesRelacionadosConAmenazaAndEvento(CInt(lblIdAmenaza.Text), CInt(lblIdEstudio.Text), idEventoOperativo)

            If eventoControles.Tables(0).Rows.Count <= 0 Then
                eventoControles = servicioRERO.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
                If eventoControles.Tables(0).Rows.Count <= 0 Then
                    gvListaControles.Visible = False
                    lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEventoAmenazaSinControles"))
                    lblNoControl.Visible = True
                    btnSeleccionControl.Visible = True
                    btnGuardarControl.Visible = False

                    lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))

                Else
                    ' In the event-only fallback, the first grid column is hidden and the save
                    ' button stays hidden. Changes then go through the selection page.
                    gvListaControles.Columns(0).Visible = False
                    gvListaControles.DataSource = eventoControles
                    gvListaControles.DataBind()
                    gvListaControles.Visible = True
                    btnSeleccionControl.Visible = True
                    lblNoControl.Visible = False

                    lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))
                End If
            Else
                gvListaControles.DataSource = eventoControles
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                lblNoControl.Visible = False
                btnGuardarControl.Visible = True
                rbtnControles.Visible = True


                Dim cumple As Boolean = False
                Dim contador As Integer = 0
                ' The first row with a non-null cumpleControles decides the answer and ends the
                ' loop. Rows with a null value before it are counted. For example, rows [null,
                ' False, True] give contador 1 and cumple False, so the answer is "No".
                For Each fila As DsEventoControl.TblEventoControlRow In eventoControles.TblEventoControl
                    If Not fila.IscumpleControlesNull Then
                        If fila.cumpleControles Then
                            cumple = True
                            Exit For
                        Else
                            If Not fila.cumpleControles Then
                                cumple = False
                                Exit For
                            End If
                        End If
                    Else
                        contador = contador + 1
                    End If
                Next
                ' The grid has at least one row on this branch. If every row's answer was null,
                ' for example two rows with contador 2, the radio list is cleared.
                If contador = eventoControles.TblEventoControl.Count Then
                    rbtnControles.SelectedValue = ""
                    lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                Else
                    If cumple = False Then
                        rbtnControles.SelectedValue = "No"
                        lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                    Else
                        If cumple = True Then
                            rbtnControles.SelectedValue = "Si"
                            lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControles"))
                        End If
                    End If
                End If
            End If

        Else
            ' Without a study, only the event's own controls are listed. The grid is shown
            ' read-only, with the radio list and the save button hidden.
            eventoControles = servicioRERO.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
            lblControles.Text = String.Format(GetGlobalResourceObject("Idioma", "lblControlesRequeridos"))

            If eventoControles.Tables(0).Rows.Count <= 0 Then
                gvListaControles.Visible = False
                lblNoControl.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoEventoControl"))
                lblNoControl.Visible = True
                rbtnControles.Visible = False
                btnGuardarControl.Visible = False
                btnSeleccionControl.Visible = True
            Else
                gvListaControles.Columns(0).Visible = False
                gvListaControles.DataSource = eventoControles
                gvListaControles.DataBind()
                gvListaControles.Visible = True
                lblNoControl.Visible = False
                rbtnControles.Visible = False
                btnGuardarControl.Visible = False
                btnSeleccionControl.Visible = True
            End If
        End If
        ' The section heading is shown in every branch. Its text has been chosen by the branch
        ' that ran.
        lblControles.Visible = True
    End Sub

    ''' <summary>
    ''' Follows the same source choice as the controls. Here, though, threat-and-study rows show the
    ''' save button and hide the select button, while event-only results do the opposite. The study
    ''' check runs again, so lblIdEstudio is refreshed before it is used.
    ''' </summary>
    Protected Sub CargarVulnerabilidadesRelacionadasConEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim eventoVulnerabilidad As DsEventoVulnerabilidad

        lblVulnerabilidades.Visible = True

        tieneEstudio = ConsultarSiProcesoTieneEstudio()

        If tieneEstudio Then
            eventoVulnerabilidad = servicioRERO.ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(CInt(lblIdAmenaza.Text), CInt(lblIdEstudio.Text), idEventoOperativo)
            ' This branch checks the row count on the typed table. The no-study branch below
            ' checks Tables(0). Both count the rows of the returned dataset.
            If eventoVulnerabilidad.TblEventoVulnerabilidad.Count > 0 Then
                gvListaVulnerabilidades.DataSource = eventoVulnerabilidad
                gvListaVulnerabilidades.DataBind()
                gvListaVulnerabilidades.Visible = True
                btnGuardarVulnerabilidad.Visible = True
                btnSeleccionVulnerabilidad.Visible = False
            Else
                eventoVulnerabilidad = servicioRERO.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)

                If eventoVulnerabilidad.TblEventoVulnerabilidad.Count > 0 Then
                    gvListaVulnerabilidades.Columns(0).Visible = False
                    gvListaVulnerabilidades.DataSource = eventoVulnerabilidad
                    gvListaVulnerabilidades.DataBind()
                    gvListaVulnerabilidades.Visible = True

                    btnGuardarVulnerabilidad.Visible = False
                    btnSeleccionVulnerabilidad.Visible = True
                Else
                    lblNoVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEventoAmenazaSinVulnerabilidades"))
                    lblNoVulnerabilidad.Visible = True
                    btnGuardarVulnerabilidad.Visible = False
                    btnSeleccionVulnerabilidad.Visible = True
                End If
            End If
        Else
            eventoVulnerabilidad = servicioRERO.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)
            If eventoVulnerabilidad.Tables(0).Rows.Count <= 0 Then
                gvListaVulnerabilidades.Visible = False
                lblNoVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoEventoVulnerabilidad"))
                lblNoVulnerabilidad.Visible = True
                btnGuardarVulnerabilidad.Visible = False
                btnSeleccionVulnerabilidad.Visible = True
            Else
                gvListaVulnerabilidades.Columns(0).Visible = False
                gvListaVulnerabilidades.DataSource = eventoVulnerabilidad
                gvListaVulnerabilidades.DataBind()
                gvListaVulnerabilidades.Visible = True
                lblNoVulnerabilidad.Visible = False
                btnGuardarVulnerabilidad.Visible = False
                btnSeleccionVulnerabilidad.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the chosen process and saves one row linking it to the event. On success it
    ''' reloads the cascade, so the threat section appears. Only business-logic exceptions are
    ''' caught. Any other error from the service propagates.
    ''' </summary>
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim servicioRERO As IRero
        Dim idProcesoSeleccionado As Integer
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo

        Try
            ' The check on an empty value and the error display follow the same pattern as
            ' ConsultarSiProcesoTieneEstudioSGR.
            If drpProceso.SelectedValue = "" Then
                Dim objException As New ExceptionLogicaNegocio
                Dim objErrorLN As ErrorLogicaNegocio

                objErrorLN = New ErrorLogicaNegocio
                objErrorLN.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "rfvSeleccionProceso"))
                objException.agregarError(objErrorLN)

                ucErroresLN.llenarErrores(objException)
                Throw objException
            End If

            idProcesoSeleccionado = CInt(drpProceso.SelectedValue)
        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        dsAnalisisEventoOperativo = New DsAnalisisEventoOperativo

        ' The row is added before any field is set, so index 0 exists for the assignments that
        ' follow.
        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.AddTblAnalisisEventoOperativoRow(dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.NewTblAnalisisEventoOperativoRow)
        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idEventoOperativo = idEventoOperativo
        dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idProcesoEmpresa = idProcesoSeleccionado

        servicioRERO = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        Try
            servicioRERO.GuardarRelacionProcesoEvento(dsAnalisisEventoOperativo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            lblAmenaza.Visible = True
            btnSeleccionarAmenaza.Visible = True
            rfvControles.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        ' The label text is converted implicitly to the Integer parameter. The whole chain is
        ' rebuilt with the newly linked process already selected.
        CargarAnalisisEvento(lblIdEventoOperativo.Text)
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("PartesAnalisisEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    ''' <summary>
    ''' Besides returning the flag, this sets tieneEstudio, lblIdEstudio and the study caption.
    ''' drpProceso must hold a numeric value, because CInt of an empty selection throws. With no
    ''' study, both labels keep their earlier text.
    ''' </summary>
    Function ConsultarSiProcesoTieneEstudio()
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim estudioProceso As DsEstudio
        Dim idProcesoEmpresaSeleccionada As Integer

        idProcesoEmpresaSeleccionada = CInt(drpProceso.SelectedValue)
        estudioProceso = servicioRERO.ConsultarSiProcesoTieneEstudioSgr(idProcesoEmpresaSeleccionada)
        If estudioProceso.TblEstudio.Count > 0 Then
            tieneEstudio = True
            lblIdEstudio.Text = estudioProceso.TblEstudio(0).idEstudio
            lblDatosEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEstudio")) & " " & estudioProceso.TblEstudio(0).idEstudio & "-" & estudioProceso.TblEstudio(0).nombreEstudio
            lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        Return tieneEstudio
    End Function

    Protected Sub btnVerAmenaza_Click(sender As Object, e As EventArgs) Handles btnVerAmenaza.Click
        ' Goes to the same selection page as btnSeleccionarAmenaza. The threat is reviewed there.
        Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    Protected Sub btnSeleccionControl_Click(sender As Object, e As EventArgs) Handles btnSeleccionControl.Click
        ' The company id comes straight from lblIdEmpresa.Text. It matches idEmpresa because
        ' Page_Load filled that field from the same label.
        Response.Redirect("SeleccionControlesAsociadosAEvento.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdEmpresa=" + lblIdEmpresa.Text)
    End Sub

    Protected Sub btnSeleccionVulnerabilidad_Click(sender As Object, e As EventArgs) Handles btnSeleccionVulnerabilidad.Click
        Response.Redirect("SeleccionVulnerabilidadesAsociadasAEvento.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdEmpresa=" + lblIdEmpresa.Text)
    End Sub

    ''' <summary>
    ''' The GridView has no data source control, so changing the page means rebinding. The source is
    ''' rebuilt with the same choice CargarControlesRelacionadosConEvento makes: threat-and-study
    ''' first, then event only. Visibility is left as it is.
    ''' </summary>
    Protected Sub gvListaControles_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging
        Dim servicioRERO As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        Dim eventoControles As DsEventoControl
        If ConsultarSiProcesoTieneEstudio() Then
            eventoControles = servicioRERO.ConsultarControlesRelacionadosConAmenazaAndEvento(CInt(lblIdAmenaza.Text), CInt(lblIdEstudio.Text), idEventoOperativo)
            If eventoControles.Tables(0).Rows.Count <= 0 Then
                eventoControles = servicioRERO.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
            End If
        Else
            eventoControles = servicioRERO.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
        End If

        ' PageIndex is set before DataBind, so the binding renders the requested page.
        gvListaControles.PageIndex = e.NewPageIndex

        gvListaControles.DataSource = eventoControles
        gvListaControles.DataBind()
    End Sub

    Protected Sub gvListaVulnerabilidades_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvListaVulnerabilidades.PageIndexChanging
        gvListaVulnerabilidades.PageIndex = e.NewPageIndex
        ' Paging vulnerabilities reruns the full loader. That repeats the study query and resets
        ' the button visibility as well as rebinding the grid.
        CargarVulnerabilidadesRelacionadasConEvento(idEventoOperativo)
    End Sub

    ''' <summary>
    ''' A row whose lblIdEventoControl is not "0" is pre-checked. The grid therefore opens with the
    ''' event's existing links ticked.
    ''' </summary>
    Protected Sub gvListaControles_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaControles.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkControl"), CheckBox)
            Dim lblIdEventoControl As Label = CType(e.Row.FindControl("lblIdEventoControl"), Label)
            If lblIdEventoControl.Text <> "0" Then
                chk.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the rows on the grid's current page are in Rows. A row is sent if it is checked or was
    ''' already linked, so an unchecked linked control reaches the service with seleccionControl
    ''' False. For example, A (checked, "0"), B (unchecked, "0") and C (unchecked, "7") give rows
    ''' for A and C at indices 0 and 1.
    ''' </summary>
    Protected Sub btnGuardarControl_Click(sender As Object, e As EventArgs) Handles btnGuardarControl.Click
        Dim servicioRERO As IRero
        Dim dsEventoControl As New DsEventoControl
        Dim chkControl As CheckBox
        Dim indiceControles As Integer
        Dim lblIdControl, lblIdEventoControl As Label

        For Each gvclRow As GridViewRow In gvListaControles.Rows
            If gvclRow.RowType = DataControlRowType.DataRow Then
                chkControl = CType(gvclRow.FindControl("chkControl"), CheckBox)
                lblIdControl = CType(gvclRow.FindControl("lblIdControl"), Label)
                lblIdEventoControl = CType(gvclRow.FindControl("lblIdEventoControl"), Label)
                If chkControl.Checked Or lblIdEventoControl.Text <> "0" Then
                    dsEventoControl.TblEventoControl.AddTblEventoControlRow(dsEventoControl.TblEventoControl.NewTblEventoControlRow)

                    dsEventoControl.TblEventoControl(indiceControles).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
                    dsEventoControl.TblEventoControl(indiceControles).idControl = CInt(lblIdControl.Text)
                    dsEventoControl.TblEventoControl(indiceControles).seleccionControl = chkControl.Checked
                    ' indiceControles always equals the index of the row just added. This works
                    ' because rows are only ever appended to a fresh dataset.
                    indiceControles = indiceControles + 1
                End If
            End If
        Next

        ' With no control checked or linked, one unselected row still carries the event and its answer.
        If dsEventoControl.TblEventoControl.Count = 0 Then
            dsEventoControl.TblEventoControl.AddTblEventoControlRow(dsEventoControl.TblEventoControl.NewTblEventoControlRow)
            dsEventoControl.TblEventoControl(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
            dsEventoControl.TblEventoControl(0).idControl = 0
            dsEventoControl.TblEventoControl(0).seleccionControl = False
        End If

        ' The answer and the threat are stored only on the first row. Any value other than "Si",
        ' including no selection, is saved as False.
        If rbtnControles.SelectedValue = "Si" Then
            dsEventoControl.TblEventoControl(0).cumpleControles = True
        Else
            dsEventoControl.TblEventoControl(0).cumpleControles = False
        End If
        ' lblIdAmenaza was filled by CargarAmenazaRelacionadaConEvento and kept through view
        ' state. If it were empty, CInt would throw here, outside the Try.
        dsEventoControl.TblEventoControl(0).idAmenaza = CInt(lblIdAmenaza.Text)

        servicioRERO = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Try
            ' Only business-logic exceptions are caught and shown in ucErroresLN. On success,
            ' btnVolver is shown so the user can return to the event's parts page.
            servicioRERO.GuardarRelacionControlesEvento(dsEventoControl)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardarControl.Focus()
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks every control on the current grid page when the answer is "Si" and clears them all
    ''' otherwise. The ticks are not saved until btnGuardarControl is pressed.
    ''' </summary>
    Protected Sub rbtnControles_TextChanged(sender As Object, e As EventArgs) Handles rbtnControles.TextChanged
        Dim chkControl As CheckBox
        Dim lblIdControl, lblIdEventoControl As Label
        For Each gvclRow As GridViewRow In gvListaControles.Rows
            If gvclRow.RowType = DataControlRowType.DataRow Then
                chkControl = CType(gvclRow.FindControl("chkControl"), CheckBox)
                lblIdControl = CType(gvclRow.FindControl("lblIdControl"), Label)
                lblIdEventoControl = CType(gvclRow.FindControl("lblIdEventoControl"), Label)
                If rbtnControles.SelectedValue = "Si" Then
                    chkControl.Checked = True
                Else
                    chkControl.Checked = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Here a row is pre-checked when its event-vulnerability label is not empty. This test differs
    ''' from the "0" test used for controls.
    ''' </summary>
    Protected Sub gvListaVulnerabilidades_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaVulnerabilidades.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkVulnerabilidad"), CheckBox)
            Dim lblIdEventoVulnerabilidad As Label = CType(e.Row.FindControl("lblIdEventoVulnerabilidad"), Label)
            If lblIdEventoVulnerabilidad.Text <> "" Then
                chk.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the rows that are checked or whose lblIdEventoVulnerabilidad is not "0", again from
    ''' the current page only. There is no fallback row, so with nothing collected the dataset
    ''' reaches the service empty.
    ''' </summary>
    Protected Sub btnGuardarVulnerabilidad_Click(sender As Object, e As EventArgs) Handles btnGuardarVulnerabilidad.Click
        Dim servicioRERO As IRero
        Dim dsEventoVulnerabilidad As New DsEventoVulnerabilidad
        Dim chkVulnerabilidad As CheckBox
        Dim indiceVulnerabilidades As Integer
        Dim lblIdVulnerabilidad, lblIdEventoVulnerabilidad As Label

        For Each gvclRow As GridViewRow In gvListaVulnerabilidades.Rows
            If gvclRow.RowType = DataControlRowType.DataRow Then
                chkVulnerabilidad = CType(gvclRow.FindControl("chkVulnerabilidad"), CheckBox)
                lblIdVulnerabilidad = CType(gvclRow.FindControl("lblIdVulnerabilidad"), Label)
                lblIdEventoVulnerabilidad = CType(gvclRow.FindControl("lblIdEventoVulnerabilidad"), Label)
                If chkVulnerabilidad.Checked Or lblIdEventoVulnerabilidad.Text <> "0" Then
                    dsEventoVulnerabilidad.TblEventoVulnerabilidad.AddTblEventoVulnerabilidadRow(dsEventoVulnerabilidad.TblEventoVulnerabilidad.NewTblEventoVulnerabilidadRow)

                    dsEventoVulnerabilidad.TblEventoVulnerabilidad(indiceVulnerabilidades).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
                    dsEventoVulnerabilidad.TblEventoVulnerabilidad(indiceVulnerabilidades).idVulnerabilidad = CInt(lblIdVulnerabilidad.Text)
                    dsEventoVulnerabilidad.TblEventoVulnerabilidad(indiceVulnerabilidades).seleccionVulnerabilidad = chkVulnerabilidad.Checked
                    indiceVulnerabilidades = indiceVulnerabilidades + 1
                End If
            End If
        Next

        servicioRERO = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Try
            servicioRERO.GuardarRelacionVulnerabilidadesEvento(dsEventoVulnerabilidad)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' Focus is set on the grid so the page opens at the saved list when it is rendered
            ' again.
            gvListaVulnerabilidades.Focus()
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

End Class
