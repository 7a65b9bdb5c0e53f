Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Web page for creating or editing a chapter of a company's current audit plan and saving it
''' through the audit planning service. On the first request it reads Opcion, IdEmpresa and
''' IdCapitulo from the request, loads the company name, the current audit plan and any existing
''' chapter, and copies those ids into labels. Page_Load then reads the labels back into the fields
''' on every request, so the event handlers see the first request's values. Opcion 1 and 2 pick
''' their own route text and audit type, and any other value falls back to the third. Saving sends a
''' one-row DsCapitulo built from the form and swaps the visible buttons according to the outcome.
''' </summary>
Public Class EditarCapitulo
    Inherits BasePage

    ''' <summary>
    ''' These fields are not kept between requests; the ids survive postbacks only through the
    ''' labels that Page_Load reads back.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idCapitulo As Integer
    Dim opcion As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Error list is hidden on each request and shown again only when a save fails, so an
        ' earlier failure's messages do not linger.
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request("Opcion")) Then

                opcion = CInt(Request("Opcion"))
                lblOpcion.Text = CStr(opcion)

                ' Opcion 1 selects the SGR route text, 2 the RERO text, and any other number the
                ' BCP text.
                If opcion = 1 Then
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblEditarCapituloSGR")))
                ElseIf opcion = 2 Then
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblEditarCapituloRERO")))
                Else
                    lblRuta.Text = String.Format(CStr(GetGlobalResourceObject("Rutas", "lblEditarCapituloBCP")))
                End If
            End If

            ' The type list must be bound before CargarCapitulo sets SelectedValue, which needs
            ' the items to exist.
            cargarTipoCapitulo()

            If Not IsNothing(Request("IdEmpresa")) Then

                Me.idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))

                ' This call depends on opcion already being set above; without Opcion in the
                ' request opcion stays 0 and audit type 3 is requested.
                idPlanAuditoria = CInt(consultarAuditoriaActual(Me.idEmpresa))
                Me.lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)

                Me.lblIdEmpresa.Text = CStr(Me.idEmpresa)
            End If

            If Not IsNothing(Request.Params("IdCapitulo")) Then

                Me.idCapitulo = CInt(Request.Params("IdCapitulo"))
                CargarCapitulo(Me.idCapitulo)

                Me.lblIdCapitulo.Text = CStr(Me.idCapitulo)
            End If

        End If

        ' On postbacks the fields start at 0, so the values saved in the labels on the first
        ' request are restored here.
        If lblIdEmpresa.Text <> "" Then

            Me.idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then

            Me.idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

        If lblIdCapitulo.Text <> "" Then

            Me.idCapitulo = CInt(lblIdCapitulo.Text)
        End If

        If lblOpcion.Text <> "" Then

            Me.opcion = CInt(lblOpcion.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' Reads the first row directly, so an empty result raises an exception instead of leaving
        ' the name blank.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub cargarTipoCapitulo()

        Dim servicio As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Dim ds As DsTipoCapitulo = servicio.ConsultarTipoCapitulos()

        drpTipoCapitulo.DataSource = ds
        drpTipoCapitulo.DataTextField = ds.TblTipoCapitulo.nombreTipoCapituloColumn.ColumnName
        drpTipoCapitulo.DataValueField = ds.TblTipoCapitulo.idTipoCapituloColumn.ColumnName

        drpTipoCapitulo.DataBind()

        ' An empty entry is added after binding, so no type is chosen until the user picks one.
        WebCambios.adicionaVacioADropDown(drpTipoCapitulo)
    End Sub

    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer) As Object

        Dim servicio As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Dim ds As DsPlanAuditoria

        ' Options 1 and 2 pass their own number; every other option passes 3.
        If opcion = 1 Then
            ds = servicio.CargarAuditoriaActual(idEmpresa, 1)
        ElseIf opcion = 2 Then
            ds = servicio.CargarAuditoriaActual(idEmpresa, 2)
        Else
            ds = servicio.CargarAuditoriaActual(idEmpresa, 3)
        End If

        ' The plan id is written to the label here as well as returned as a string in an Object,
        ' which the caller converts with CInt.
        lblIdPlanAuditoria.Text = CStr(ds.TblPlanAuditoria(0).idPlanAuditoria)
        Return lblIdPlanAuditoria.Text

    End Function

    Private Sub CargarCapitulo(ByVal idCapitulo As Integer)

        Dim servicio As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Dim ds As DsCapitulo = servicio.ConsultarCapituloPorId(idCapitulo)

        Me.txtDescripcion.Text = ds.TblCapitulo(0).descripcionCapitulo

        ' Nullable columns are checked first because the typed row accessors throw when the value
        ' is DBNull.
        If ds.TblCapitulo(0).IsdetalleCapituloNull Then
            Me.txtDetalle.Text = ""
        Else
            Me.txtDetalle.Text = ds.TblCapitulo(0).detalleCapitulo
        End If

        If ds.TblCapitulo(0).IsidTipoCapituloNull Then
            Me.drpTipoCapitulo.SelectedValue = ""
        Else
            Me.drpTipoCapitulo.SelectedValue = CStr(ds.TblCapitulo(0).idTipoCapitulo)
        End If

    End Sub

    Protected Sub cvDetalle_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalle.ServerValidate
        ' The detail is valid when its length fits txtDetalle.MaxLength; the message fills the
        ' resource's placeholder with that limit, e.g. 500.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalle.MaxLength)
        cvDetalle.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalle.MaxLength)
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        ' Saving happens only when every validator on the page, cvDetalle included, has passed.
        If Page.IsValid Then
            AgregarCapitulo()
        End If
    End Sub

    Private Sub AgregarCapitulo()

        ' Primero Se crea el dataset que se va a enviar a la BD
        Dim ds As New DsCapitulo
        ' The new row is added first so that TblCapitulo(0) below refers to it.
        ds.TblCapitulo.AddTblCapituloRow(ds.TblCapitulo.NewTblCapituloRow)

        ' Id 0 is sent when no chapter was loaded, marking a new chapter; otherwise the loaded
        ' chapter's id is sent.
        If Me.lblIdCapitulo.Text <> "" Then
            ds.TblCapitulo(0).idCapitulo = CInt(Me.lblIdCapitulo.Text)
        Else
            ds.TblCapitulo(0).idCapitulo = 0
        End If
        ds.TblCapitulo(0).idEmpresa = CInt(lblIdEmpresa.Text)
        ds.TblCapitulo(0).descripcionCapitulo = txtDescripcion.Text
        ds.TblCapitulo(0).detalleCapitulo = txtDetalle.Text
        ' The selected type value is converted to Integer with CInt.
        ds.TblCapitulo(0).idTipoCapitulo = CInt(drpTipoCapitulo.SelectedValue)

        Dim servicio As Com.Alvozo.LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Try
            servicio.GuardarCapitulo(ds)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            ' After a successful save the save and cancel buttons are hidden, and the add-another
            ' and back buttons are shown.
            btnAgregar.Visible = False
            btnAdicionarOtro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregar.Visible = True
            btnAdicionarOtro.Visible = False
        End Try

    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' Reopens this page without IdCapitulo, giving an empty form for the same company and
        ' option.
        Response.Redirect("EditarCapitulo.aspx?IdEmpresa=" & CStr(idEmpresa) & "&Opcion=" & CStr(opcion))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the page stored in the session under "paginaVolver".
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes to the scenario list with the company, the plan id found on the first request, and
        ' the option.
        Response.Redirect("ListarEscenariosAuditoria.aspx?IdEmpresa=" & CStr(Me.idEmpresa) & "&IdPlanAuditoria=" & CStr(Me.idPlanAuditoria) & "&Opcion=" & CStr(Me.opcion))
    End Sub
End Class
