Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR


Public Class EditarMotivoIncSGR
    Inherits BasePage

#Region "Variables Globales"
    ''' <summary>
    ''' These fields start at zero on every request, because each request gets a new page instance;
    ''' Page_Load refills them from the hidden labels below so the click handlers can use them.
    ''' </summary>
    Dim idGuia As Integer
    Dim idMotivoIncumplimientoSgr As Integer
    Dim idRespuestaEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim opcion As Integer
#End Region

    ''' <summary>
    ''' On the first request it reads the query string into the fields and the labels; on every
    ''' request it then reads the labels back into the fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Opcion has to be read before IdGuia, because CargarDatosGuia picks its lookup from
            ' the opcion field; a non-numeric value fails the implicit Integer conversion.
            If Not IsNothing(Request.Params("Opcion")) Then
                opcion = Request.Params("Opcion")
                ' Only 1 picks the first route text; any other value, including 2, shows the norm
                ' route.
                If opcion = 1 Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarMotIncSGR"))
                Else
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarMotIncSGRNorma"))
                End If
            End If

            ' When a motive id is given, the page opens in edit mode with its current text already
            ' loaded.
            If Not IsNothing(Request.Params("IdMotivoIncumplimientoSgr")) Then
                idMotivoIncumplimientoSgr = Request.Params("IdMotivoIncumplimientoSgr")
                CargarMotivo(idMotivoIncumplimientoSgr)
            End If


            If Not IsNothing(Request.Item("IdGuia")) Then
                idGuia = Request.Item("IdGuia")
                CargarDatosGuia(idGuia)
            End If

            If Not IsNothing(Request.Params("IdRespuestaEmpresa")) Then
                idRespuestaEmpresa = Request.Params("IdRespuestaEmpresa")
            End If

            ' Parameters that are missing leave their field at 0, so the label holds "0" rather
            ' than staying empty; lblIdPlanAuditoria is set inside CargarDatosGuia instead.
            lblIdRespuestaEmpresa.Text = idRespuestaEmpresa
            lblIdGuia.Text = idGuia
            lblIdMotivoIncumplimientoSgr.Text = idMotivoIncumplimientoSgr
            lblOpcion.Text = opcion

        End If


        ' This runs on postbacks too, and there it is the only source of the ids, because the
        ' fields were reset.
        If lblIdRespuestaEmpresa.Text <> "" Then
            idRespuestaEmpresa = lblIdRespuestaEmpresa.Text
        End If

        If lblIdMotivoIncumplimientoSgr.Text <> "" Then
            idMotivoIncumplimientoSgr = lblIdMotivoIncumplimientoSgr.Text
        End If

        If lblIdGuia.Text <> "" Then
            idGuia = lblIdGuia.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

        If lblOpcion.Text <> "" Then
            opcion = lblOpcion.Text
        End If

    End Sub

    ''' <summary>
    ''' Only the first row of the returned dataset is used to fill the editable text box.
    ''' </summary>
    Private Sub CargarMotivo(ByVal IdMotivoIncumplimientoSgr As Integer)
        Dim servicio As IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim ds As DsMotivoIncumplimientoSgr
        ds = servicio.ConsultarMotivoIncumplimientoSGRParaAuditoria(IdMotivoIncumplimientoSgr)

        txtDescripcionMotivo.Text = ds.TblMotivoIncumplimientoSgr(0).motivo

    End Sub

    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMotivo.Click

        ' IsValid reflects the page's validators, so nothing is saved while any of them fails.
        If Me.Page.IsValid Then
            AgregarMotivo()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the labels and the text box and passes it to the service in a
    ''' single save call.
    ''' </summary>
    Private Sub AgregarMotivo()
        Dim ds As New DsMotivoIncumplimientoSgr()
        Dim auditoriaSGR As IAuditoriaSGR
        Dim r As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow
        r = ds.TblMotivoIncumplimientoSgr.NewTblMotivoIncumplimientoSgrRow()
        ds.TblMotivoIncumplimientoSgr.AddTblMotivoIncumplimientoSgrRow(r)
        ' The label text is compared with the number 0. For example, opening with
        ' IdMotivoIncumplimientoSgr=7 sends id 7, while opening without it leaves "0" and sends 0.
        If lblIdMotivoIncumplimientoSgr.Text <> 0 Then
            ds.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr = lblIdMotivoIncumplimientoSgr.Text
        Else
            ds.TblMotivoIncumplimientoSgr(0).idMotivoIncumplimientoSgr = 0
        End If
        ds.TblMotivoIncumplimientoSgr(0).idPlanAuditoria = idPlanAuditoria
        ds.TblMotivoIncumplimientoSgr(0).motivo = txtDescripcionMotivo.Text
        ' opcion is stored as the motive type, so 1 or 2 follows the guide kind chosen on entry.
        ds.TblMotivoIncumplimientoSgr(0).tipoMotivo = opcion


        auditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)

        Try

            auditoriaSGR.GuardarMotivoIncumplimientoParaAuditoriaSGR(ds)

            ' On success the save and cancel buttons are swapped for add-another and back, which
            ' stops the same row being submitted again.
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio

            ' Only ExceptionLogicaNegocio is shown on the page; any other exception is not caught
            ' here.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False

        End Try

    End Sub

    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' The motive id is left off the redirect, so the form reopens empty and the next save
        ' sends id 0. txtComentario is URL-encoded and carried along unchanged.
        Response.Redirect("EditarMotivoIncSGR.aspx?IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&Opcion=" & opcion & "&txtComentario=" & Server.UrlEncode(Request("txtComentario")))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to whatever URL the session holds under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the selection page with the same guide, response, option and comment values
        ' this page received.
        Response.Redirect("SeleccionarMotIncumplimientoSGR.aspx?IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&Opcion=" & opcion & "&txtComentario=" & Server.UrlEncode(Request("txtComentario")))
    End Sub

    ''' <summary>
    ''' Resolves the audit plan and the display names for the guide; the two options read different
    ''' guide tables.
    ''' </summary>
    Private Sub CargarDatosGuia(ByVal idGuia As Integer)
        Dim idArea As Integer
        Dim servicio As IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ' Option 1 goes from guide to plan, then study, then company and study names; option 2
        ' goes from guide to area, then company name.
        If opcion = 1 Then
            Dim ds As DsGuiaAutoaseguramientoControl
            ds = servicio.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(idGuia)
            idPlanAuditoria = ds.TblGuiaAutoaseguramientoControl(0).idPlanAuditoria
            consultarIdentificadorEstudio(idPlanAuditoria)

        ElseIf opcion = 2 Then
            Dim ds As DsGuiaGuiaCumplimientoNorma
            ds = servicio.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(idGuia)
            idPlanAuditoria = ds.TblGuiaGuiaCumplimientoNorma(0).idPlanAuditoria
            idArea = ds.TblGuiaGuiaCumplimientoNorma(0).idArea
            Me.consultarEmpresa(idArea)
        End If

        ' For an opcion other than 1 or 2, neither branch runs, so this stores "0" and later saves
        ' send plan 0.
        lblIdPlanAuditoria.Text = idPlanAuditoria


    End Sub

    ''' <summary>
    ''' Looks up the area to find its company id, then hands that to CargarNombreEmpresa.
    ''' </summary>
    Protected Sub consultarEmpresa(ByVal idArea As Integer)
        Dim serConfiguracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsAreaOrganizacional As DsAreaOrganizacional
        dsAreaOrganizacional = serConfiguracionEmpresa.CargarAreaOrganizacional(idArea)
        Me.CargarNombreEmpresa(dsAreaOrganizacional.TblAreaOrganizacional(0).idEmpresa)
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim serConfiguracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = serConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Uses only the first study returned for the plan.
    ''' </summary>
    Protected Sub consultarIdentificadorEstudio(ByVal idPlanAuditoria As Integer)
        Dim ds As DsEstudioAuditoria
        Dim servicioAuditoriaSGR As IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ds = servicioAuditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        Dim idEstudio As Integer
        idEstudio = ds.TblEstudioAuditoria(0).idEstudio
        obtenerNombreEmpresaAndEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Fills both name labels from that single study row.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = servicio.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub
End Class
