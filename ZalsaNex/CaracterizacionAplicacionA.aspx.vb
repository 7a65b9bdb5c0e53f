Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class CaracterizacionAplicacionA
    Inherits BasePage

    ''' <summary>
    ''' Holds the company id for the current request only, because page fields are reset on every
    ''' postback; Page_Load refills it from lblIdEmpresa, whose text survives postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Study id used by the save logic and by every redirect; it is refilled from lblIdEstudio on
    ''' each request, just as idEmpresa is.
    ''' </summary>
    Private idEstudio As Integer
    ''' <summary>
    ''' Set only on the first load, from the study's record, and used only to choose which scenarios
    ''' the grid lists.
    ''' </summary>
    Private idTipoEstudio As Integer

    ''' <summary>
    ''' The first load reads the ids from the query string and fills the form; postbacks rebuild the
    ''' id fields from the two hidden-value labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then

                idEstudio = CInt(Request("IdEstudio"))
                ' Must run before LlenarDatosEscenarios, because the scenario query needs the
                ' study type that this call returns; it also fills the study and company name
                ' labels.
                idTipoEstudio = CInt(ObtenerTipoEstudio(idEstudio))
                habilitarLinkSiguiente(idEstudio)
                LlenarDatosEscenarios(idEmpresa, idTipoEstudio)
                ' An existing characterization is loaded into the text boxes only when the service
                ' reports one, so a new study shows an empty form.
                If ExisteCaracterizacion(CInt(Request("IdEstudio"))) Then
                    CargarCaracterizacionAplicacion(CInt(Request("IdEstudio")))
                End If

            End If

            ' This runs after CargarCaracterizacionAplicacion, so lblIdEstudio ends up holding the
            ' query-string value even if the loaded record set it first.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If
        ' The labels are empty on a first load without query values, and in that case the fields
        ' stay at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' The link to the next stage is usable only when the service returns at least one application
    ''' row for the study, such as one saved earlier.
    ''' </summary>
    Protected Sub habilitarLinkSiguiente(ByVal idEstudio As Integer)
        Dim dsAplicacion As DsAplicacion
        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
           LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
          dsAplicacion = sgrEtapaUno.ConsultarAplicacion(idEstudio)

        If dsAplicacion.TblAplicacion.Count > 0 Then
            lnkSiguiente.Enabled = True
        Else
            lnkSiguiente.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the study and company name labels as a side effect, and returns the study type from
    ''' the first row of the loaded study.
    ''' </summary>
    Private Function ObtenerTipoEstudio(ByVal IdEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sgrEtapaUno.CargarEstudio(IdEstudio)
        lblNombreEstudio.Text = CStr(dsEstudio.TblEstudio(0).nombreEstudio)
        lblNombreEmpresa.Text = CStr(dsEstudio.TblEstudio(0).nombreEmpresa)
        Return dsEstudio.TblEstudio(0).idTipoEstudio
    End Function
    ''' <summary>
    ''' llena la grilla con los datos de los escenarios
    ''' </summary>
    ''' <param name="idEmpresa">ID de la empresa</param>
    ''' <param name="idTipoEscenario">Tipo de escenario</param>
    Private Sub LlenarDatosEscenarios(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer)

        Dim dsEstudioEscenario As DsEstudioEscenario

        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
           LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
      
        ' The idEstudio passed here is the field, which Page_Load sets before calling this method.
        dsEstudioEscenario = sgrEtapaUno.ConsultarEscenariosEstudios(idTipoEscenario, idEmpresa, idEstudio)
        ' The bound grid rows carry the chkEscenario checkbox and the lblIdEstudioEscenario label
        ' that RowDataBound and the save logic read back.
        gvListaEscenario.DataSource = dsEstudioEscenario
        gvListaEscenario.DataBind()
        gvListaEscenario.Visible = True
    End Sub
    ''' <summary>
    '''  Consulta si hay una caracterizacion existente
    ''' </summary>
    ''' <param name="idEstudio">ID del estudio</param>
    ''' <returns>Existencia de la caracterizacion</returns>
    Private Function ExisteCaracterizacion(ByVal idEstudio As Integer)
        Dim ExisteCarac As Boolean

        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
           LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Page_Load uses this result to decide whether to call CargarCaracterizacionAplicacion.
        ExisteCarac = sgrEtapaUno.ConsultarExistenciaCaracterizacion(idEstudio)
        Return ExisteCarac
    End Function
    ''' <summary>
    ''' Realiza los llamados a la logica de negocio y capa de datos para carga los datos de la aplicacion
    ''' </summary>
    ''' <param name="idEstudio">ID del estudio</param>
    Private Sub CargarCaracterizacionAplicacion(ByVal idEstudio As Integer)
        Dim dsAplicacion As DsAplicacion

        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
              LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Try
            ' Only the first returned row is copied into the form, and lblIdAplicacion keeps its
            ' id so that a later save sends that id back with the data.
            dsAplicacion = sgrEtapaUno.CargarAplicacion(idEstudio)
            lblIdAplicacion.Text = CStr(dsAplicacion.TblAplicacion(0).idAplicacion)
            lblIdEstudio.Text = CStr(dsAplicacion.TblAplicacion(0).idEstudio)
            txtNombreAplicacion.Text = CStr(dsAplicacion.TblAplicacion(0).nombreAplicacion)
            txtProcesoApoyo.Text = CStr(dsAplicacion.TblAplicacion(0).procesonegocioApoyo)
            txtObjetivoAplicacion.Text = CStr(dsAplicacion.TblAplicacion(0).objetivoAplicacion)
            txtInformacionManeja.Text = CStr(dsAplicacion.TblAplicacion(0).informacionManeja)
            txtEntrada.Text = CStr(dsAplicacion.TblAplicacion(0).entradaAplicacion)
            txtSalida.Text = CStr(dsAplicacion.TblAplicacion(0).salidaAplicacion)
            txtProveedor.Text = CStr(dsAplicacion.TblAplicacion(0).proveedorAplicacion)
            txtCliente.Text = CStr(dsAplicacion.TblAplicacion(0).clienteAplicacion)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' CLick sobre el boton guardar
    ''' </summary>
    ''' <param name="sender">Objeto al que se le hizo el llamado</param>
    ''' <param name="e">Argumentos del evento click</param>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' IsValid reflects the results of all the cv*_ServerValidate length checks on this
        ' postback, so nothing is saved if any field is too long.
        If Me.Page.IsValid Then
            GuardarCaracterizacionAplicacion()
        End If
    End Sub
    ''' <summary>
    ''' Llama a la logica de negocios para guardar los datos del negocio
    ''' </summary>
    Private Sub GuardarCaracterizacionAplicacion()
        ' The service receives one application row built from the form, plus one scenario row for
        ' each grid row that is checked or already linked to the study.
        Dim dsAplicacion As New DsAplicacion
        ' The single row is added first so that TblAplicacion(0) exists for the field assignments
        ' below.
        dsAplicacion.TblAplicacion.AddTblAplicacionRow(dsAplicacion.TblAplicacion.NewTblAplicacionRow)

        If lblIdAplicacion.Text <> "" Then
            dsAplicacion.TblAplicacion(0).idAplicacion = CInt(lblIdAplicacion.Text)
        Else
            ' An empty lblIdAplicacion means no application was loaded, so the row carries 0 as
            ' its id.
            dsAplicacion.TblAplicacion(0).idAplicacion = 0
        End If
        dsAplicacion.TblAplicacion(0).idEstudio = CInt(lblIdEstudio.Text)
        dsAplicacion.TblAplicacion(0).nombreAplicacion = txtNombreAplicacion.Text
        dsAplicacion.TblAplicacion(0).procesonegocioApoyo = txtProcesoApoyo.Text
        dsAplicacion.TblAplicacion(0).objetivoAplicacion = txtObjetivoAplicacion.Text
        dsAplicacion.TblAplicacion(0).informacionManeja = txtInformacionManeja.Text
        dsAplicacion.TblAplicacion(0).entradaAplicacion = txtEntrada.Text
        dsAplicacion.TblAplicacion(0).salidaAplicacion = txtSalida.Text
        dsAplicacion.TblAplicacion(0).proveedorAplicacion = txtProveedor.Text
        dsAplicacion.TblAplicacion(0).clienteAplicacion = txtCliente.Text

        ''declaracion tabla estudioEscenario
        Dim dsEstudioEscenario As New DsEstudioEscenario
        Dim chkEscenario As CheckBox
        ' Index of the next scenario row to fill; it grows only when a row is added, so it always
        ' points at the row just added.
        Dim rows As Integer = 0
        Dim idEscenario As Integer
        Dim lblIdEstudioEscenario As Label
        ' Supplies the user id that is stamped on each scenario row.
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

        Dim idUsuario As Integer = sesion.IdUsuario
        'recorrido sobre la grilla
        For Each ERow As GridViewRow In gvListaEscenario.Rows()
            If ERow.RowType = DataControlRowType.DataRow Then
                chkEscenario = DirectCast(ERow.FindControl("chkEscenario"), CheckBox)
                lblIdEstudioEscenario = DirectCast(ERow.FindControl("lblIdEstudioEscenario"), Label)
                ' A grid row is sent when it is checked, or when it already has a stored link (id
                ' not "0"), so that unchecking a linked scenario is saved as seleccionado False.
                ' For example, an unchecked row with id "15" is sent as idEstudioEscenario 15 with
                ' seleccionado False, while an unchecked row with id "0" is skipped.
                If chkEscenario.Checked Or lblIdEstudioEscenario.Text <> "0" Then
                    dsEstudioEscenario.TblEstudioEscenario.AddTblEstudioEscenarioRow(dsEstudioEscenario.TblEstudioEscenario.NewTblEstudioEscenarioRow)
                    If lblIdEstudioEscenario.Text <> "0" Then
                        dsEstudioEscenario.TblEstudioEscenario(rows).idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
                    Else
                        dsEstudioEscenario.TblEstudioEscenario(rows).idEstudioEscenario = 0
                    End If
                    ' The scenario id is parsed from the text of the grid's second column.
                    idEscenario = CInt(ERow.Cells(1).Text)
                    dsEstudioEscenario.TblEstudioEscenario(rows).idEscenario = idEscenario
                    dsEstudioEscenario.TblEstudioEscenario(rows).idEstudio = idEstudio
                    dsEstudioEscenario.TblEstudioEscenario(rows).seleccionado = chkEscenario.Checked
                    dsEstudioEscenario.TblEstudioEscenario(rows).idUsuario = idUsuario
                    rows = rows + 1
                End If
            End If
        Next

        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
              LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Try
            'llamada al metodo para guardar los datos de la caracterizacion
            sgrEtapaUno.GuardarCaracterizacionAplicacion(dsAplicacion, dsEstudioEscenario)
            ' After a successful save the page switches to its saved state: the save and cancel
            ' buttons are hidden, while modify, back and the next link become available.
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
            lnkSiguiente.Enabled = True
        Catch ex As ExceptionLogicaNegocio

            ' Business-logic errors are listed in the error user control, and the save button
            ' stays visible so the user can retry.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Pre-checks each scenario that already has a stored link, so the grid shows what was saved.
    ''' The save loop reads these same checkboxes back.
    ''' </summary>
    Protected Sub gvListaEscenario_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaEscenario.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim chkEscenario As CheckBox
            chkEscenario = DirectCast(e.Row.FindControl("chkEscenario"), CheckBox)

            Dim lblIdEstudioEscenario As Label
            lblIdEstudioEscenario = DirectCast(e.Row.FindControl("lblIdEstudioEscenario"), Label)

            ' Any text other than "0" counts as an existing link; rows with "0" keep the checkbox
            ' state from the grid template.
            If lblIdEstudioEscenario.Text <> "0" Then
                chkEscenario.Checked = True
            End If

        End If
    End Sub

    Protected Sub cvNombreAplicacion_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvNombreAplicacion.ServerValidate
        ' Checks the posted length against the text box MaxLength, and sets the message from the
        ' lblMaximoCaracter resource with MaxLength as its format argument. The seven handlers
        ' below repeat this for their own fields.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtNombreAplicacion.MaxLength)
        cvNombreAplicacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtNombreAplicacion.MaxLength)
    End Sub

    Protected Sub cvProcesoApoyo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvProcesoApoyo.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtProcesoApoyo.MaxLength)
        cvProcesoApoyo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtProcesoApoyo.MaxLength)
    End Sub

    Protected Sub cvObjetivoAplicacion_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvObjetivoAplicacion.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtObjetivoAplicacion.MaxLength)
        cvObjetivoAplicacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtObjetivoAplicacion.MaxLength)
    End Sub

    Protected Sub cvInformacionManeja_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvInformacionManeja.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtInformacionManeja.MaxLength)
        cvInformacionManeja.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtInformacionManeja.MaxLength)
    End Sub

    Protected Sub cvEntrada_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvEntrada.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtEntrada.MaxLength)
        cvEntrada.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtEntrada.MaxLength)
    End Sub

    Protected Sub cvSalida_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvSalida.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtSalida.MaxLength)
        cvSalida.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtSalida.MaxLength)
    End Sub

    Protected Sub cvProveedor_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvProveedor.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtProveedor.MaxLength)
        cvProveedor.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtProveedor.MaxLength)
    End Sub

    Protected Sub cvCliente_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCliente.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtCliente.MaxLength)
        cvCliente.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtCliente.MaxLength)
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Redirecting to the same page with a GET request makes Page_Load take its first-load
        ' branch, so the saved data is read back into the form with the default button layout.
        Response.Redirect("CaracterizacionAplicacionA.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the URL stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Redirige a la pagina ListarEscenarios para llenar la grilla con los datos que se dejaron seleccionados
    ''' </summary>
    ''' <param name="sender">Objeto al que se le hizo el llamado</param>
    ''' <param name="e">Argumentos del evento click</param>
    Protected Sub btnEscenarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEscenarios.Click
        ' Passes both ids so that the scenario list page can come back to this study.
        Response.Redirect("../Configuracion/ListarEscenarios.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub
    ''' <summary>
    ''' Redirige a la pagina caracterizacion B si se cumplen las condiciones
    ''' </summary>
    ''' <param name="sender">Objeto al que se le hizo el llamado</param>
    ''' <param name="e">Argumentos del evento lnkSiguiente_Click</param>
    Protected Sub lnkSiguiente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSiguiente.Click
        ' Carries the company and study ids on to the B stage of the characterization.
        Response.Redirect("CaracterizacionAplicacionB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' This local variable hides the field and is read again from the current query string. The
        ' study id still comes from the field.
        Dim idEmpresa As Integer

        idEmpresa = CInt(Request("IdEmpresa"))

        Response.Redirect("../Reportes/Etapa1/ReporteCaracterizacionAplicacion.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

End Class
