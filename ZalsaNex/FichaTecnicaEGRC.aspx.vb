Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class FichaTecnicaEGRC
    Inherits BasePage

    ''' <summary>
    ''' These fields start empty on every request, so Page_Load restores them from the labels before
    ''' any click handler runs.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idAplicacion As Integer
    Private idDocumentacion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request, so business errors from an earlier save stay visible for one
        ' response only.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                Me.idAplicacion = ConsultarAplicacion(idEstudio)
                If (ExisteDocumentacion(idAplicacion)) Then
                    CargarFichaTecnicaC(idAplicacion)
                End If
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' The raw request values are copied into labels because label text survives postbacks,
            ' while the fields above do not.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' These labels are checked before converting because an empty string cannot be turned into
        ' an Integer. Without a study id, the field stays 0.
        If Not Me.lblIdEmpresa.Text = "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

        If Not Me.lblIdEstudio.Text = "" Then
            idEstudio = Me.lblIdEstudio.Text
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = servicio.CargarEstudio(idEstudio)
        ' Only the first row of the returned study table is read.
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            AgregarFichaTecnicaC()
        End If
    End Sub

    Private Sub AgregarFichaTecnicaC()
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As New DsDocumentacion

        ' A single new row is added, so every later index of 0 refers to it.
        ds.TblDocumentacion.AddTblDocumentacionRow(ds.TblDocumentacion.NewTblDocumentacionRow)
        If Not Me.lblIdDocumentacion.Text = "" Then
            ds.TblDocumentacion(0).idDocumentacion = Me.lblIdDocumentacion.Text
        Else
            ' The id is 0 when no existing record was loaded on first visit, because
            ' lblIdDocumentacion is only filled by CargarFichaTecnicaC.
            ds.TblDocumentacion(0).idDocumentacion = 0
        End If
        ds.TblDocumentacion(0).idAplicacion = Me.lblIdAplicacion.Text
        ds.TblDocumentacion(0).nombreDocumentacion = txtManuales.Text
        ds.TblDocumentacion(0).destinoInformacion = txtDestinoInformacion.Text
        ds.TblDocumentacion(0).fuenteInformacion = txtFuenteInformacion.Text

        Try
            ' If this throws ExceptionLogicaNegocio, the errors are shown and Exit Sub skips the
            ' status update below. Any other exception type propagates out of this method.
            servicio.GuardarFichaTecnicaC(ds)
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
            Exit Sub
        End Try
        ' Runs only after a successful save, and uses the study id kept in its label.
        ActualizarEstadoFichaTecnica(lblIdEstudio.Text)
    End Sub

    Protected Sub ActualizarEstadoFichaTecnica(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        servicio.ActualizaEstadoFichaTecnica(idEstudio)
    End Sub

    Private Function ConsultarAplicacion(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As DsAplicacion

        ds = servicio.ConsultarAplicacion(idEstudio)

        ' The application id is stored in a label because AgregarFichaTecnicaC reads it from there
        ' on a later postback.
        Me.lblIdAplicacion.Text = ds.TblAplicacion(0).idAplicacion

        Return ds.TblAplicacion(0).idAplicacion
    End Function

    Private Function ExisteDocumentacion(ByVal idAplicacion As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim result As Boolean
        result = servicio.ConsultarExistenciaDocumentacion(idAplicacion)
        Return result
    End Function

    ''' <summary>
    ''' Copies the first documentation row into the form, and stores its id so that a later save
    ''' sends that id instead of 0. Any exception during the load leaves the fields as they were.
    ''' </summary>
    Private Sub CargarFichaTecnicaC(ByVal idAplicacion As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As DsDocumentacion

        Try
            ds = servicio.CargarFichaTecnicaC(idAplicacion)

            Me.lblIdDocumentacion.Text = ds.TblDocumentacion(0).idDocumentacion
            Me.txtManuales.Text = ds.TblDocumentacion(0).nombreDocumentacion
            Me.txtDestinoInformacion.Text = ds.TblDocumentacion(0).destinoInformacion
            Me.txtFuenteInformacion.Text = ds.TblDocumentacion(0).fuenteInformacion

        Catch ex As Exception

        End Try

    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        ' Redirecting to this same page with the ids gives a fresh request where IsPostBack is
        ' false, so the form is reloaded from the service.
        Response.Redirect("FichaTecnicaEGRC.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The target URL comes from the session key "paginaVolver", which is set elsewhere.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub cvDestinoInformacion_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDestinoInformacion.ServerValidate
        ' The validity check receives the typed length and the box's MaxLength. The message is
        ' formatted with MaxLength, so a MaxLength of 500 gives the "lblMaximoCaracter" resource
        ' text with 500 in its placeholder.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDestinoInformacion.MaxLength)
        cvDestinoInformacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDestinoInformacion.MaxLength)
    End Sub

    Protected Sub cvFuenteInformacion_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvFuenteInformacion.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtFuenteInformacion.MaxLength)
        cvFuenteInformacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtFuenteInformacion.MaxLength)
    End Sub

    Protected Sub cvManuales_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvManuales.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtManuales.MaxLength)
        cvManuales.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtManuales.MaxLength)
    End Sub

    Protected Sub lnkAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkAnterior.Click
        ' Moves to the previous page in the sequence and passes the same company and study ids.
        Response.Redirect("FichaTecnicaEGRB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
