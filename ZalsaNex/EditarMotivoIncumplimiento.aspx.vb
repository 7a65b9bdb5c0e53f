Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Page for entering or editing the description of a non-compliance reason. The ids it needs are
''' kept in hidden labels, so the values survive between postbacks.
''' </summary>
Public Class EditarMotivoIncumplimiento
    Inherits BasePage
    ''' <summary>
    ''' Instance fields are rebuilt on every request. Page_Load copies them back from the labels, so
    ''' the click handlers see the ids that were first read from the query string.
    ''' </summary>
    Dim idGuia As Integer
    Dim idMotivoIncumplimiento As Integer
    Dim idRespuestaEmpresa As Integer
    Dim idMonitoreo As Integer

    'Inicializamos los componentes del formulario
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            ' Hides the error control on every request, so errors shown after an earlier failed
            ' save do not stay on screen.
            ucErroresLN.Visible = False

            ' Only on the first request are the query string values read, the reason loaded and
            ' the guide's data looked up. A parameter that is missing leaves its id at 0, and the
            ' label then shows "0".
            If Not IsPostBack Then
                If Not IsNothing(Request.Params("IdMotivoIncumplimiento")) Then
                idMotivoIncumplimiento = Request.Params("IdMotivoIncumplimiento")
                CargarMotivo(idMotivoIncumplimiento)
                End If

                If Not IsNothing(Request("IdGuia")) Then
                    idGuia = Request("IdGuia")
                    CargarDatosGuia(idGuia)
                End If

            If Not IsNothing(Request.Params("IdRespuestaEmpresa")) Then
                idRespuestaEmpresa = Request.Params("IdRespuestaEmpresa")
            End If


            ' Writing the ids into labels keeps them through postbacks. For example, IdGuia=7
            ' becomes lblIdGuia "7", and that value is read back on every later click.
            lblIdRespuestaEmpresa.Text = idRespuestaEmpresa
            lblIdGuia.Text = idGuia
            lblIdMotivoIncumplimiento.Text = idMotivoIncumplimiento

        End If

            ' Runs on every request, postbacks included. Each field is restored from its label
            ' when the label is not empty. lblIdMonitoreo is filled only by CargarDatosGuia.
            If lblIdRespuestaEmpresa.Text <> "" Then
                idRespuestaEmpresa = lblIdRespuestaEmpresa.Text

            End If
            If lblIdMotivoIncumplimiento.Text <> "" Then
                idMotivoIncumplimiento = lblIdMotivoIncumplimiento.Text

            End If
            If lblIdGuia.Text <> "" Then
            idGuia = lblIdGuia.Text
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = lblIdMonitoreo.Text
        End If

    End Sub

    'Cargamos la descripcion del motivo
    Private Sub CargarMotivo(ByVal idMotivoIncumplimiento As Integer)
            ' Assumes the service returns at least one reason row. With an empty table, indexing
            ' row 0 throws.
            Dim dsMotivo As DsMotivoIncumplimiento
            Dim interfaz As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
            dsMotivo = interfaz.CargarMotivoIncumplimiento(idMotivoIncumplimiento)
            txtDescripcionMotivo.Text = dsMotivo.TblMotivoIncumplimiento(0).motivo

        End Sub

    'Se crea un evento para el agregar los motivos
    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMotivo.Click
        If Page.IsValid Then
            AgregarMotivo()
        End If
    End Sub

    'Agregamos los motivos
    Private Sub AgregarMotivo()
            ' Builds a single-row dataset to send to the service. Row 0 is added first so the
            ' assignments below have a row to fill.
            Dim dsMotivo As New DsMotivoIncumplimiento
            dsMotivo.TblMotivoIncumplimiento.AddTblMotivoIncumplimientoRow(dsMotivo.TblMotivoIncumplimiento.NewTblMotivoIncumplimientoRow())


            ' The label text is converted to a number for this comparison. With "15", the existing
            ' reason 15 is updated. With "0", id 0 is sent, which marks a new reason.
            If lblIdMotivoIncumplimiento.Text <> 0.0 Then
                dsMotivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento = lblIdMotivoIncumplimiento.Text
            Else
                dsMotivo.TblMotivoIncumplimiento(0).idMotivoIncumplimiento = 0
            End If

            ' idMonitoreo comes from lblIdMonitoreo, which was restored in Page_Load from the
            ' guide looked up on the first request.
            dsMotivo.TblMotivoIncumplimiento(0).idMonitoreoActual = idMonitoreo
            dsMotivo.TblMotivoIncumplimiento(0).motivo = txtDescripcionMotivo.Text

            Dim sgr As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
            Try
                sgr.GuardarMotivoIncumplimiento(dsMotivo)

                ' After a successful save, Add and Cancel are swapped for "add another" and
                ' "back", so the same row is not submitted again by accident.
                lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
                lblExito.Visible = True
                btnAgregarMotivo.Visible = False
                btnAdicionarOtroMotivo.Visible = True
                btnCancelar.Visible = False
                btnVolver.Visible = True

            Catch ex As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
                btnAgregarMotivo.Visible = True
                btnAdicionarOtroMotivo.Visible = False
            End Try
        End Sub


    'Se redirecciona para adicionar otra causa
    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' Reopens this page without IdMotivoIncumplimiento. The new request therefore starts with
        ' id 0 and an empty description, which makes it an insert. The guide, the response id and
        ' the URL-encoded comment are passed on.
        Response.Redirect("EditarMotivoIncumplimiento.aspx?" & "IdGuia=" & idGuia & "&" & "IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(Request("txtComentario")))
    End Sub

    'Se redirecciona cuando se presiona el boton cancelar
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Goes back to the address held in the session key paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    'Se redirecciona para volver a la pantalla de seleccionar motivo
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the selection page, carrying on the same guide, response id and comment
        ' parameters.
        Response.Redirect("SeleccionarMotivoIncumplimiento.aspx?" & "IdGuia=" & idGuia & "&" & "IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(Request("txtComentario")))
    End Sub

    'Cargamos el identificador del monitoreo
    Private Sub CargarDatosGuia(ByVal idGuia As Integer)
            ' Follows a chain of lookups: guide, then study office, then study. The monitoring id
            ' is stored in a label, and the study and company names are shown. Each step reads row
            ' 0 of its result.
            Dim dsGuia As DsGuiaAutoaseguramientoControl
            Dim idEstudioOficina As Integer
            Dim interfazSGR As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
            dsGuia = interfazSGR.ConsultarFilaGuiaPoridGuia(idGuia)
            idMonitoreo = dsGuia.TblGuiaAutoaseguramientoControl(0).idMonitoreo
            lblIdMonitoreo.Text = idMonitoreo
            'Obtenemos el idEstudioOficina
            idEstudioOficina = dsGuia.TblGuiaAutoaseguramientoControl(0).idEstudioOficina
            consultarIdentificadorEstudio(idEstudioOficina)
        End Sub

    'Obtenemos el nombre del estudio y la empresa
    Protected Sub consultarIdentificadorEstudio(ByVal idEstudioOficina As Integer)
            ' Gets the study id that belongs to the office, then passes it on to load the names.
            Dim dsOficina As DsEstudioOficina
            Dim idEstudio As Integer
            Dim interfazSGR As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
            dsOficina = interfazSGR.ConsultarNombresAreaYOficina(idEstudioOficina)
            idEstudio = dsOficina.TblEstudioOficina(0).idEstudio
            obtenerNombreEmpresaAndEstudio(idEstudio)
        End Sub

    'Obtenemos el nombre del estudio y la empresa
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
            ' Uses the stage-one service, unlike the stage-seven service used by the other
            ' lookups, to load the study record.
            Dim interfazSGR As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            Dim dsDatosEstudio As DsEstudio = interfazSGR.CargarEstudio(idEstudio)
            lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio
            lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
        End Sub


    End Class
