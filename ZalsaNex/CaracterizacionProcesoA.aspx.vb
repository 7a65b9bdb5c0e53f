Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaInformacionEvento
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Drives one step of a study: it shows the study's header, a grid of scenarios to link to the
''' study and a form describing a single process, then saves the process and the scenario links in
''' one service call. On the first request the company and study ids come from the query string, and
''' the study's type decides which title label shows and which scenario query runs; if a process
''' already exists, its fields fill the form. Page fields are reset on every request, so Page_Load
''' copies the ids back from hidden labels each time before any click handler reads them. Saving
''' builds a one-row process dataset and a dataset of scenario rows from the grid and passes both to
''' GuardarProceso. Navigation buttons redirect with the ids in the query string.
''' </summary>
Public Class CaracterizacionProcesoA : Inherits BasePage
#Region "  Campos  "

#End Region

#Region "  Atributos  "

#End Region

#Region "  Propiedades  "
    ''' <summary>
    ''' These fields are not kept between requests; Page_Load refills them from the id labels on
    ''' every request, and the click handlers depend on that. idTipoEscenario is never assigned
    ''' here.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer
    Dim idTipoEscenario As Integer
    Dim idProceso As Integer

#End Region

#Region "  Eventos  "

#Region "  Formulario  "
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Query string reads and service loads happen only on the first request; on postbacks the
        ' labels carry the ids instead.
        If Not Page.IsPostBack Then
            If IsNothing(Request("IdEmpresa")) = False Then
                idEmpresa = Request("IdEmpresa")
            End If
            If IsNothing(Request("IdEstudio")) = False Then
                ' idEstudio must be set before LlenarEscenarios runs, because that method reads
                ' the field rather than a parameter.
                idEstudio = Request("IdEstudio")

                ' Besides returning the type, ObtenerTipoEstudio fills the company and study name
                ' labels.
                idTipoEstudio = ObtenerTipoEstudio(idEstudio)
                If idTipoEstudio = 2 Then
                    lblCaracterizacionTI.Visible = True
                ElseIf idTipoEstudio = 3 Then
                    lblCaracterizacionIT.Visible = True
                ElseIf idTipoEstudio = 4 Then
                    lblCaracterizacionProceso.Visible = True
                End If
                ' The study type is passed as the scenario type, so type 4 selects
                ' ConsultarEscenariosProceso inside LlenarEscenarios.
                LlenarEscenarios(idEmpresa, idTipoEstudio)
                lblIdTipoEstudio.Text = idTipoEstudio

                ' Only an existing process is loaded; otherwise the form stays empty and
                ' lblIdProceso stays blank, which AgregarProceso reads as a new process with id 0.
                If ExisteCaracterizacionProceso(Request("IdEstudio")) Then
                    idProceso = ConsultarProceso(idEstudio)
                    CargarProceso(idProceso)
                    lblIdProceso.Text = idProceso
                End If
            End If
            ' These labels hold the raw query string values so that the block below can restore
            ' the ids on later postbacks.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If


        ' Runs on every request, after the first-request block. Example: a first request with
        ' IdEstudio=15 leaves lblIdStudio text "15"; on a later click, idEstudio becomes 15 again
        ' and btnVolver builds its URL from it. An empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = lblIdTipoEstudio.Text
        End If
        If lblIdProceso.Text <> "" Then
            idProceso = lblIdProceso.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of the loaded study, so the study must exist; the result is
    ''' returned as Object and converted where it is assigned.
    ''' </summary>
    Private Function ObtenerTipoEstudio(ByVal IdEstudio As Integer)
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsEstudio

        servicioSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = servicioSgr.CargarEstudio(IdEstudio)

        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio

        Return ds.TblEstudio(0).idTipoEstudio
    End Function

    ''' <summary>
    ''' Fetches the process for a study, records its id in lblIdProceso and enables the link to the
    ''' next step only when that id text is not empty.
    ''' </summary>
    Private Function ConsultarProceso(ByVal IdEstudio As Integer)
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsProceso

        servicioSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = servicioSgr.ConsultarProceso(IdEstudio)

        lblIdProceso.Text = ds.TblProceso(0).idProceso

        If lblIdProceso.Text <> "" Then
            lnkSiguiente.Enabled = True
        Else
            lnkSiguiente.Enabled = False
        End If

        Return ds.TblProceso(0).idProceso
    End Function

    ''' <summary>
    ''' Chooses the scenario query by type: 4 uses the process query and other values use the study
    ''' query, with the arguments in a different order for each. idEstudio comes from the page
    ''' field.
    ''' </summary>
    Private Sub LlenarEscenarios(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer)
        'llenar tabla de escenarios
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsEstudioEscenario

        servicioSgr = LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        If idTipoEscenario = 4 Then
            ds = servicioSgr.ConsultarEscenariosProceso(idEstudio, idTipoEscenario, idEmpresa)
        Else
            ds = servicioSgr.ConsultarEscenariosEstudios(idTipoEscenario, idEmpresa, idEstudio)
        End If

        ' When there are no rows the grid is hidden; btnEscenarios shows in both branches, so the
        ' scenario list page stays reachable.
        If (ds.Tables(0).Rows.Count <= 0) Then
            gvListaEscenario.Visible = False
            btnEscenarios.Visible = True
        Else
            gvListaEscenario.DataSource = ds
            gvListaEscenario.DataBind()
            gvListaEscenario.Visible = True
            btnEscenarios.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Pre-checks each scenario that is already linked to the study, that is, any row whose hidden
    ''' link id is not "0".
    ''' </summary>
    Protected Sub gvListaEscenario_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) _
    Handles gvListaEscenario.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            'seleccionar los registros
            Dim chkEscenario As CheckBox = CType(e.Row.FindControl("chkEscenario"), CheckBox)
            Dim lblIdEstudioEscenario As Label = CType(e.Row.FindControl("lblIdEstudioEscenario"), Label)
            If lblIdEstudioEscenario.Text <> "0" Then
                chkEscenario.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks the service whether the study already has a process characterization; Page_Load uses
    ''' the answer to decide whether to load one.
    ''' </summary>
    Private Function ExisteCaracterizacionProceso(ByVal idEstudio As Integer)
        Dim existeEstudio As Boolean
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno

        servicioSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        existeEstudio = servicioSgr.ConsultarExistenciaCaracterizacionProceso(idEstudio)

        Return existeEstudio
    End Function

    ''' <summary>
    ''' Fills the form from the first process row. Each nullable column is tested before it is read,
    ''' because reading a null typed column throws; a null shows as an empty text box.
    ''' </summary>
    Protected Sub CargarProceso(ByVal idProceso As Integer)
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsProceso

        servicioSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = servicioSgr.CargarProceso(idProceso)

        txtNombreProceso.Text = ds.TblProceso(0).nombreProceso

        If ds.TblProceso(0).IsobjetivoEstudioNull() Then
            txtObjetivo.Text = ""
        End If

        If Not ds.TblProceso(0).IsobjetivoEstudioNull() Then
            txtObjetivo.Text = ds.TblProceso(0).objetivoEstudio
        End If

        If ds.TblProceso(0).IsinicioEstudioNull() Then
            txtInicioProceso.Text = ""
        End If

        If Not ds.TblProceso(0).IsinicioEstudioNull() Then
            txtInicioProceso.Text = ds.TblProceso(0).inicioEstudio
        End If


        If ds.TblProceso(0).IsfinEstudioNull Then
            txtFinProceso.Text = ""
        End If

        If Not ds.TblProceso(0).IsfinEstudioNull Then
            txtFinProceso.Text = ds.TblProceso(0).finEstudio
        End If

        If ds.TblProceso(0).IsentradaEstudioNull Then
            txtEntradas.Text = ""
        End If

        If Not ds.TblProceso(0).IsentradaEstudioNull Then
            txtEntradas.Text = ds.TblProceso(0).entradaEstudio
        End If

        If ds.TblProceso(0).IssalidaEstudioNull Then
            txtSalidas.Text = ""
        End If

        If Not ds.TblProceso(0).IssalidaEstudioNull Then
            txtSalidas.Text = ds.TblProceso(0).salidaEstudio
        End If

        If ds.TblProceso(0).IsclienteEstudioNull Then
            txtClientes.Text = ""
        End If

        If Not ds.TblProceso(0).IsclienteEstudioNull Then
            txtClientes.Text = ds.TblProceso(0).clienteEstudio
        End If

        If ds.TblProceso(0).IsproveedorEstudioNull Then
            txtProveedores.Text = ""
        End If

        If Not ds.TblProceso(0).IsproveedorEstudioNull Then
            txtProveedores.Text = ds.TblProceso(0).proveedorEstudio
        End If
    End Sub

    ''' <summary>
    ''' Saves only when every validator passed, including the length checks below.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            AgregarProceso()
        End If
    End Sub

    ''' <summary>
    ''' Builds the two datasets for GuardarProceso: one process row from the form, and one scenario
    ''' row for each grid row that is checked or already linked.
    ''' </summary>
    Private Sub AgregarProceso()
        Dim chkEscenario As CheckBox
        Dim ds As DsEstudioEscenario
        Dim dsProceso As New DsProceso

        ' The single row is added first so that TblProceso(0) exists for the assignments below.
        dsProceso.TblProceso.AddTblProcesoRow(dsProceso.TblProceso.NewTblProcesoRow)

        ' A blank lblIdProceso means no process was loaded, so id 0 is sent.
        If lblIdProceso.Text <> "" Then
            dsProceso.TblProceso(0).idProceso = lblIdProceso.Text
        Else
            dsProceso.TblProceso(0).idProceso = 0
        End If
        dsProceso.TblProceso(0).idEstudio = lblIdEstudio.Text
        dsProceso.TblProceso(0).nombreProceso = txtNombreProceso.Text
        dsProceso.TblProceso(0).objetivoEstudio = txtObjetivo.Text
        dsProceso.TblProceso(0).entradaEstudio = txtEntradas.Text
        dsProceso.TblProceso(0).salidaEstudio = txtSalidas.Text
        dsProceso.TblProceso(0).inicioEstudio = txtInicioProceso.Text
        dsProceso.TblProceso(0).finEstudio = txtFinProceso.Text
        dsProceso.TblProceso(0).clienteEstudio = txtClientes.Text
        dsProceso.TblProceso(0).proveedorEstudio = txtProveedores.Text
        ' The label texts are converted to the row's column types when assigned; empty id labels
        ' here would fail to convert.
        dsProceso.TblProceso(0).idTipoEstudio = lblIdTipoEstudio.Text

        ds = New DsEstudioEscenario
        ' idRegistro indexes the rows added to ds and grows only when a row is added. Example: if
        ' only grid rows 1 and 3 qualify, they become ds rows 0 and 1.
        Dim idRegistro As Integer = 0
        Dim escenario As Integer
        Dim lblIdEstudioEscenario As Label


        ' The user id comes from the session object stored under WebCambios.DATOS_SESION; each
        ' scenario row carries it.
        Dim sesionActual As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idUsuario As Integer = sesionActual.IdUsuario


        For Each dgRow As GridViewRow In gvListaEscenario.Rows
            If dgRow.RowType = DataControlRowType.DataRow Then


                chkEscenario = CType(dgRow.FindControl("chkEscenario"), CheckBox)
                lblIdEstudioEscenario = CType(dgRow.FindControl("lblIdEstudioEscenario"), Label)
                ' A scenario that was linked but is now unchecked still produces a row, with
                ' seleccionado False, so GuardarProceso receives unchecks as well as checks.
                If chkEscenario.Checked = True Or lblIdEstudioEscenario.Text <> "0" Then

                    ds.TblEstudioEscenario.AddTblEstudioEscenarioRow(ds.TblEstudioEscenario.NewTblEstudioEscenarioRow)

                    ' A nonzero hidden id marks an existing link and is sent as is; new links are
                    ' sent with id 0.
                    If lblIdEstudioEscenario.Text <> "0" Then
                        ds.TblEstudioEscenario(idRegistro).idEstudioEscenario = lblIdEstudioEscenario.Text
                    Else
                        ds.TblEstudioEscenario(idRegistro).idEstudioEscenario = 0
                    End If


                    ' The scenario id is taken from the text of the grid's second cell and
                    ' converted to Integer.
                    escenario = dgRow.Cells(1).Text
                    ds.TblEstudioEscenario(idRegistro).idEscenario = escenario
                    ds.TblEstudioEscenario(idRegistro).idEstudio = idEstudio
                    ds.TblEstudioEscenario(idRegistro).seleccionado = chkEscenario.Checked
                    ds.TblEstudioEscenario(idRegistro).idUsuario = idUsuario

                    idRegistro = idRegistro + 1
                End If
            End If
        Next
        Dim servicioSgr As ISistemaGestionRiesgosEtapaUno
        servicioSgr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Only ExceptionLogicaNegocio is caught and shown in the error control; any other
        ' exception from the service passes out of the handler.
        Try
            servicioSgr.GuardarProceso(dsProceso, ds)

            ' On success, Guardar and Cancelar are hidden and Modificar and Volver are shown;
            ' Modificar reloads the page to edit again.
            Me.lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the URL stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the ids restored from the labels in Page_Load.
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnEscenarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEscenarios.Click
        Response.Redirect("../Configuracion/ListarEscenarios.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Redirecting to the same page with the ids makes the next request a first request, so
        ' Page_Load reloads the saved process and scenarios.
        Response.Redirect("CaracterizacionProcesoA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub


    'Validar longitud de cajas de texto.
    Protected Sub cvNombreProceso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvNombreProceso.ServerValidate
        ' Each length validator compares the entered length with its text box's MaxLength and also
        ' sets its message text with that maximum from the Idioma resource.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtNombreProceso.MaxLength)
        Me.cvNombreProceso.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtNombreProceso.MaxLength)
    End Sub

    Protected Sub cvObjetivo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvObjetivo.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtObjetivo.MaxLength)
        Me.cvObjetivo.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtObjetivo.MaxLength)
    End Sub

    Protected Sub cvInicioProceso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvInicioProceso.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtInicioProceso.MaxLength)
        Me.cvInicioProceso.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtInicioProceso.MaxLength)
    End Sub

    Protected Sub cvFinProceso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFinProceso.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtFinProceso.MaxLength)
        Me.cvFinProceso.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtFinProceso.MaxLength)
    End Sub

    Protected Sub cvEntradas_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvEntradas.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtEntradas.MaxLength)
        Me.cvEntradas.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtEntradas.MaxLength)
    End Sub

    Protected Sub cvSalidas_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvSalidas.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtSalidas.MaxLength)
        Me.cvSalidas.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtSalidas.MaxLength)
    End Sub

    Protected Sub cvClientes_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvClientes.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtClientes.MaxLength)
        Me.cvClientes.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtClientes.MaxLength)
    End Sub

    Protected Sub cvProveedores_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvProveedores.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtProveedores.MaxLength)
        Me.cvProveedores.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtProveedores.MaxLength)
    End Sub


    Protected Sub lnkSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSiguiente.Click
        ' Passes the same company and study ids to the next step of the characterization.
        Response.Redirect("CaracterizacionProcesoB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' This local variable hides the field and reads the company id from the request; the study
        ' id still comes from the field.
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Response.Redirect("../Reportes/Etapa1/ReporteCaracterizacionProcesos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

#End Region

#End Region
End Class
