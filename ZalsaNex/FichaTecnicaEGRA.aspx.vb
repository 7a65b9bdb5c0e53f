#Region "Imports"

Imports System
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
#End Region

Partial Public Class FichaTecnicaEGRA
    Inherits BasePage

    ''' <summary>
    ''' Identificador de la empresa
    ''' </summary>
    ''' <remarks></remarks>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Identificador del estudio
    ''' </summary>
    ''' <remarks></remarks>
    Private idEstudio As Integer
    ''' <summary>
    ''' Identificador de la aplicación
    ''' </summary>
    ''' <remarks></remarks>
    Private idAplicacion As Integer

#Region "Eventos Predeterminados"

    ''' <summary>
    ''' Cargar la página ASPX
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on every request so a message from an earlier failed save
        ' does not persist. Only a failed save turns it back on.
        ucErroresLN.Visible = False
        If Not (IsPostBack) Then
            If Not (IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not (IsNothing(Request("IdEstudio"))) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
                btnReporte.Visible = False
            End If

            Dim fichaTecnica As Boolean
            ' The request value is converted to Integer implicitly. Only an existing sheet is
            ' loaded into the controls. Otherwise the controls keep their markup defaults.
            fichaTecnica = ExisteFichaTecnica(Request("IdEstudio"))

            If (fichaTecnica = True) Then
                CargarFichaTecnica(Request("IdEstudio"))
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' Page fields are not kept between postbacks. The ids are restored on every request from
        ' the label text, which view state carries. The redirect handlers rely on these fields.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
    End Sub
#End Region

#Region "Métodos Utilerías"

    ''' <summary>
    ''' Consulta y actualiza los datos del estudio en etapa I
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaUno
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio

        ds = logica.CargarEstudio(idEstudio)

        ' At least one study row is expected for the given id.
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consulta la existencia de la ficha técnica
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Devuelve el estado de la existencia de la ficha técnica (true/false)</returns>
    ''' <remarks></remarks>
    Private Function ExisteFichaTecnica(ByVal idEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaUno
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim existeF As Boolean
        existeF = logica.ConsultarExistenciaFichaTecnica(idEstudio)

        Return existeF
    End Function

    ''' <summary>
    ''' Cargar la ficha técnica de un estudio en específico mediante el identificador del estudio
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <remarks></remarks>
    Protected Sub CargarFichaTecnica(ByVal IdEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaUno
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsObtenerDatosFichaTecnica As DsAplicacion
        ' Two datasets are read. The null checks below use the one from CargarFichaTecnicaA, while
        ' the checkbox values are taken from the ConsultarAplicacion result.
        dsObtenerDatosFichaTecnica = logica.ConsultarAplicacion(IdEstudio)
        Dim ds As DsAplicacion
        ds = logica.CargarFichaTecnicaA(IdEstudio)

        ' Keeps the application id in the page across postbacks.
        lblIdAplicacion.Text = ds.TblAplicacion(0).idAplicacion

        'Tipo de Procesamiento
        If (ds.TblAplicacion(0).IsprocesamientoEnLineaNull = True) Then
            chkTipoProcesamiento.Items(0).Selected = False 'Set por defecto de Linea
        End If
        If Not (ds.TblAplicacion(0).IsprocesamientoEnLineaNull) Then
            chkTipoProcesamiento.Items(0).Selected = dsObtenerDatosFichaTecnica.TblAplicacion(0).procesamientoEnLinea   'True/Marca/Seleccionado
        End If
        If (ds.TblAplicacion(0).IsprocesamientoPorLotesNull = True) Then
            chkTipoProcesamiento.Items(1).Selected = False 'Set por defecto de Linea
        End If
        If Not (ds.TblAplicacion(0).IsprocesamientoPorLotesNull) Then
            chkTipoProcesamiento.Items(1).Selected = dsObtenerDatosFichaTecnica.TblAplicacion(0).procesamientoPorLotes 'True/Marca/Seleccionado
        End If

        'Tipo de Usuario
        If (ds.TblAplicacion(0).IsusuarioInternoNull = True) Then
            chkUsuarios.Items(0).Selected = False 'Set por defecto
        End If
        If Not (ds.TblAplicacion(0).IsusuarioInternoNull) Then
            chkUsuarios.Items(0).Selected = dsObtenerDatosFichaTecnica.TblAplicacion(0).usuarioInterno 'True/Marca/Seleccionado
        End If
        If (ds.TblAplicacion(0).IsusuarioExternoNull = True) Then
            chkUsuarios.Items(1).Selected = False 'Set por defecto de Linea
        End If
        If Not (ds.TblAplicacion(0).IsusuarioExternoNull) Then
            chkUsuarios.Items(1).Selected = dsObtenerDatosFichaTecnica.TblAplicacion(0).usuarioExterno 'True/Marca/Seleccionado
        End If

        'Origen del Sistema
        If (ds.TblAplicacion(0).IsidOrigenSistemaNull = True) Then
            ' A null origin selects the item whose value is 0. A stored 0 leaves the list's
            ' current selection untouched.
            rbnlOrigenSistema.SelectedValue = 0
        ElseIf (ds.TblAplicacion(0).idOrigenSistema <> 0) Then
            ' A stored id that matches no list item makes SelectedValue throw. The exception is
            ' caught, so the page still loads with the selection unchanged.
            Try
                rbnlOrigenSistema.SelectedValue = ds.TblAplicacion(0).idOrigenSistema
            Catch ex As Exception
            End Try
        End If

        'Fecha de Inicio de Proyecto
        If (ds.TblAplicacion(0).IsfechaInicioProyectoNull = True) Then
            txtFechaInicio.Text = ""
        ElseIf (ds.TblAplicacion(0).fechaInicioProyecto <> WebCambios.ObtenerFechaNula) Then
            txtFechaInicio.Text = WebCambios.ObtenerFechaComoCadenaSinHora(ds.TblAplicacion(0).fechaInicioProyecto)
        Else
            txtFechaInicio.Text = ""
        End If

        'Duración de Proyecto
        If (ds.TblAplicacion(0).IsduracionProyectoNull = True) Then
            txtDuracionP.Text = ""
        End If
        If Not (ds.TblAplicacion(0).IsduracionProyectoNull) Then
            txtDuracionP.Text = ds.TblAplicacion(0).duracionProyecto
        End If

        'Costo del Proyecto
        If (ds.TblAplicacion(0).IscostoProyectoNull = True) Then
            txtCosto.Text = ""
        End If
        If Not (ds.TblAplicacion(0).IscostoProyectoNull) Then
            txtCosto.Text = ds.TblAplicacion(0).costoProyecto
        End If

        'Jefe de Proyecto
        If (ds.TblAplicacion(0).IsjefeProyectoNull = True) Then
            txtJefe.Text = ""
        End If
        If Not (ds.TblAplicacion(0).IsjefeProyectoNull) Then
            txtJefe.Text = ds.TblAplicacion(0).jefeProyecto
        End If

        'Participante
        If (ds.TblAplicacion(0).IsparticipanteNull = True) Then
            txtParticipantes.Text = ""
        End If
        If Not (ds.TblAplicacion(0).IsparticipanteNull) Then
            txtParticipantes.Text = ds.TblAplicacion(0).participante
        End If

    End Sub

    ''' <summary>
    ''' Crear o modificar un registro asociado a una ficha técnica
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnGuardar_Click(sender As Object, e As System.EventArgs) Handles btnGuardar.Click
        If Not (Page.IsValid) Then
            Return
        End If

        AgregarFichaTecnicaA()
    End Sub

    ''' <summary>
    ''' Crear un nuevo registro de la ficha técnica
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AgregarFichaTecnicaA()
        Dim ds As New DsAplicacion

        ' The dataset holds exactly one row, so index 0 is used throughout.
        ds.TblAplicacion.AddTblAplicacionRow(ds.TblAplicacion.NewTblAplicacionRow())

        'Datos necesarios para el Sistema
        ds.TblAplicacion(0).idEstudio = lblIdEstudio.Text
        ds.TblAplicacion(0).duracionProyecto = txtDuracionP.Text
        ds.TblAplicacion(0).costoProyecto = txtCosto.Text
        ds.TblAplicacion(0).jefeProyecto = txtJefe.Text
        ds.TblAplicacion(0).participante = txtParticipantes.Text

        'Fecha de Inicio de Proyecto Registro
        If (txtFechaInicio.Text <> "") Then
            ' The text is converted to a date using the current culture. This is the same culture
            ' the calendar uses to write it.
            ds.TblAplicacion(0).fechaInicioProyecto = txtFechaInicio.Text
        Else
            ds.TblAplicacion(0).fechaInicioProyecto = WebCambios.ObtenerFechaNula()
        End If

        'Origen del Sistema
        If (rbnlOrigenSistema.SelectedIndex > -1) Then
            ' Only values 1 to 4 are mapped. Any other selected value leaves idOrigenSistema
            ' unassigned.
            If rbnlOrigenSistema.SelectedValue = 1 Then
                ds.TblAplicacion(0).idOrigenSistema = 1
            ElseIf rbnlOrigenSistema.SelectedValue = 2 Then
                ds.TblAplicacion(0).idOrigenSistema = 2
            ElseIf rbnlOrigenSistema.SelectedValue = 3 Then
                ds.TblAplicacion(0).idOrigenSistema = 3
            ElseIf rbnlOrigenSistema.SelectedValue = 4 Then
                ds.TblAplicacion(0).idOrigenSistema = 4
            End If
        End If
        ' 0 is stored when nothing is selected, the value the load side treats as no origin.
        If (rbnlOrigenSistema.SelectedIndex <= -1) Then
            ds.TblAplicacion(0).idOrigenSistema = 0
        End If

        'Tipos de Procesamiento
        If (chkTipoProcesamiento.SelectedIndex > -1) Then
            ' On a CheckBoxList, SelectedValue returns only the value of the lowest-index checked
            ' item. Each flag here reads the checked state of its own item instead.
            If chkTipoProcesamiento.Items(1).Selected Then
                ds.TblAplicacion(0).procesamientoPorLotes = True
            ElseIf Not (chkTipoProcesamiento.Items(1).Selected) Then
                ds.TblAplicacion(0).procesamientoPorLotes = False
            End If
            If chkTipoProcesamiento.Items(0).Selected Then
                ds.TblAplicacion(0).procesamientoEnLinea = True
            ElseIf Not (chkTipoProcesamiento.Items(0).Selected) Then
                ds.TblAplicacion(0).procesamientoEnLinea = False
            End If
        End If
        ' With nothing checked, both flags are stored as False rather than left null.
        If (chkTipoProcesamiento.SelectedIndex <= -1) Then
            ds.TblAplicacion(0).procesamientoPorLotes = False
            ds.TblAplicacion(0).procesamientoEnLinea = False
        End If

        'Tipos de Usuario
        If (chkUsuarios.SelectedIndex > -1) Then
            If chkUsuarios.Items(0).Selected Then
                ds.TblAplicacion(0).usuarioInterno = True
            ElseIf Not (chkUsuarios.Items(0).Selected) Then
                ds.TblAplicacion(0).usuarioInterno = False
            End If
            If chkUsuarios.Items(1).Selected Then
                ds.TblAplicacion(0).usuarioExterno = True
            ElseIf Not (chkUsuarios.Items(1).Selected) Then
                ds.TblAplicacion(0).usuarioExterno = False
            End If
        End If
        If (chkUsuarios.SelectedIndex <= -1) Then
            ds.TblAplicacion(0).usuarioInterno = False
            ds.TblAplicacion(0).usuarioExterno = False
        End If

        Dim logica As ISistemaGestionRiesgosEtapaUno
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        'Guardar la Ficha Técnica
        Try
            ' Only ExceptionLogicaNegocio is handled here. Any other exception propagates out of
            ' the page. After a success, Guardar is swapped for Modificar and Volver.
            logica.GuardarFichaTecnicaA(ds)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
            ' Returning here skips the state update, so the sheet is marked complete only after a
            ' successful save.
            Return
        End Try

        ActualizarEstadoFichaTecnica(lblIdEstudio.Text)

    End Sub

    ''' <summary>
    ''' Marks the study's technical sheet as complete. The caller passes label text, which is
    ''' converted to Integer.
    ''' </summary>
    Protected Sub ActualizarEstadoFichaTecnica(ByVal idEstudio As Integer)
        Dim logica As ISistemaGestionRiesgosEtapaUno
        logica = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        logica.ActualizaEstadoFichaTecnica(idEstudio)
    End Sub

    ''' <summary>
    ''' Input de captura del campo "Fecha Inicio del Proyecto"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnSeleccionarFecha_Click(sender As Object, e As System.EventArgs) Handles btnSeleccionarFecha.Click
        cdFechaInicio.Visible = True
    End Sub
    ''' <summary>
    ''' Calendario de apoyo para captura del campo "Fecha Inicio del Proyecto"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub cdFechaInicio_SelectionChanged(sender As Object, e As System.EventArgs) Handles cdFechaInicio.SelectionChanged
        ' The calendar selection has no time part, so the converted text holds only the date. The
        ' calendar is hidden again once a date is picked.
        txtFechaInicio.Text = cdFechaInicio.SelectedDate
        cdFechaInicio.Visible = False
    End Sub

    ''' <summary>
    ''' Validación de longitud de caracteres del campo "Participantes" para el registro en la base de datos
    ''' </summary>
    ''' <param name="source">Objeto, clase, controlador</param>
    ''' <param name="args">Parámetros de referencia de validación</param>
    ''' <remarks></remarks>
    Protected Sub cvParticipantes_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvParticipantes.ServerValidate
        ' The limit is the textbox MaxLength. The message text is set on every validation and
        ' shown only when the value is invalid.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtParticipantes.MaxLength)
        cvParticipantes.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtParticipantes.MaxLength)
    End Sub

#End Region

#Region "Botones de Acción"

    ''' <summary>
    ''' Botón de "Modificar"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        ' The redirect is a plain GET, so IsPostBack is False and the stored sheet is reloaded
        ' into the controls.
        Response.Redirect("FichaTecnicaEGRA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Botón de "Cancelar"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Session("paginaVolver") must already have been set before this page was reached.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Botón de "Volver"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Botón de "Siguiente"
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub lnkSiguiente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSiguiente.Click
        Response.Redirect("FichaTecnicaEGRB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Acceso a la página de reportes
    ''' </summary>
    ''' <param name="sender">Objeto, clase, controlador</param>
    ''' <param name="e">Parámetros del sistema</param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresaReporte As Integer
        ' The form posts back to the same URL, so the query string is still available here on
        ' postback.
        idEmpresaReporte = Request("IdEmpresa")
        Response.Redirect("../Reportes/Etapa1/ReporteFichaTecnicaAplicacion.aspx?IdEmpresa=" & idEmpresaReporte & "&IdEstudio=" & idEstudio)
    End Sub

#End Region

End Class
