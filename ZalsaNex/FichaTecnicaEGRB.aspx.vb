Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class FichaTecnicaEGRB
    Inherits BasePage

    Dim idEmpresa, idEstudio, idAplicacion, idRequerimiento As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Hidden on every request so the business-error list shows only when a save fails during
        ' the current request.
        ucErroresLN.Visible = False
        ' The ids come from the query string only on the first GET; postbacks rely on the labels
        ' filled below, because these fields start at zero on each request.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CType turns the text into an integer and throws InvalidCastException if the
                ' query value is not numeric.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)

                'Obtención de la aplicación para el baseDato
                idAplicacion = ConsultarAplicacion(idEstudio)


                'Validar la existencia de requerimientoAplicacion
                'Cargar los datos si existe
                If CBool(ExisteRequerimiento(idAplicacion)) Then
                    ' Runs only when a stored requirement exists; otherwise the boxes stay empty
                    ' and lblIdRequerimiento stays blank, so a later save sends idRequerimiento 0.
                    CargarFichaTecnicaB(idAplicacion)
                End If

                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' The labels keep the raw query values so they are still there on postback, when the
            ' code inside this block does not run.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' Runs on every request, including postbacks, so the redirect handlers below see real ids.
        ' Load runs before click events. For example, IdEmpresa=5 gives the label "5", which
        ' becomes idEmpresa 5 on the next postback.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = svNegocio.CargarEstudio(idEstudio)

        ' Only the first row of TblEstudio is read; an empty table throws here.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        ' IsValid is false when any server validator, such as the length checks below, rejected
        ' its text box.
        If Page.IsValid Then
            AgregarFichaTecnicaB()
        End If
    End Sub

    Private Sub AgregarFichaTecnicaB()
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsRequerimientoAplicacion As New DsRequerimientoAplicacion()
        ' One empty row is added so that index 0 exists for the assignments that follow.
        dsRequerimientoAplicacion.TblRequerimientoAplicacion.AddTblRequerimientoAplicacionRow(dsRequerimientoAplicacion.TblRequerimientoAplicacion.NewTblRequerimientoAplicacionRow())

        ' The study id is read again from the query string, not from lblIdEstudio.
        idEstudio = CType(Request("IdEstudio"), Integer)

        ' A blank label means no requirement was loaded on the first view, so 0 is sent in place
        ' of an existing id.
        If lblIdRequerimiento.Text <> "" Then
            dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).idRequerimiento = CType(lblIdRequerimiento.Text, Integer)
        Else
            dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).idRequerimiento = 0
        End If

        ' This label was filled by ConsultarAplicacion on the first load and is kept across the
        ' postback.
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).idAplicacion = CType(lblIdAplicacion.Text, Integer)
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).sistemaOperacional = txtSO.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).baseDatos = txtBD.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).softwareClienteAplicacion = txtSoftwareC.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).softwareRedAplicacion = txtSoftwareR.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).tipoProcesamiento = txtProcesador.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).memoriaRam = txtMemoria.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).discoDuro = txtDico.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).observacion = txtObservaciones.Text
        dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).idEstudio = idEstudio
        Try
            ' Only ExceptionLogicaNegocio is caught below; any other exception from the service
            ' propagates out of the click.
            svNegocio.GuardarFichaTecnicaB(dsRequerimientoAplicacion)

            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, only Modify and Back are offered; Save and Cancel are
            ' hidden.
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
            ' Returning here skips ActualizarEstadoFichaTecnica, so the study status changes only
            ' after a successful save.
            Return
        End Try

        'Actualizar el estado del estudio a la ficha tecnica.
        ActualizarEstadoFichaTecnica(idEstudio)
    End Sub

    Protected Sub ActualizarEstadoFichaTecnica(ByVal idEstudio As Integer)
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        svNegocio.ActualizaEstadoFichaTecnica(idEstudio)
    End Sub

    ''' <summary>
    ''' No return type is declared, so the id is returned as Object; Page_Load assigns it to an
    ''' Integer field. Only the first application row is used.
    ''' </summary>
    Private Function ConsultarAplicacion(ByVal IdEstudio As Integer)
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsAplicacion As DsAplicacion
        dsAplicacion = svNegocio.ConsultarAplicacion(IdEstudio)
        lblIdAplicacion.Text = dsAplicacion.TblAplicacion(0).idAplicacion
        Return dsAplicacion.TblAplicacion(0).idAplicacion
    End Function

    ''' <summary>
    ''' The Boolean from the service is returned as Object, and Page_Load converts it back with
    ''' CBool.
    ''' </summary>
    Private Function ExisteRequerimiento(ByVal idAplicacion As Integer)
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim fichaTecnicaBExists As Boolean = svNegocio.ConsultarExistenciaRequerimiento(idAplicacion)
        Return fichaTecnicaBExists
    End Function

    ''' <summary>
    ''' Fills the form from the first stored row and remembers its id in lblIdRequerimiento, which
    ''' AgregarFichaTecnicaB reads back on save.
    ''' </summary>
    Private Sub CargarFichaTecnicaB(ByVal idAplicacion As Integer)
        Dim svNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsRequerimientoAplicacion As DsRequerimientoAplicacion
        ' If loading or reading a field throws, the boxes already filled keep their values, the
        ' rest stay empty, and the page still renders.
        Try
            dsRequerimientoAplicacion = svNegocio.CargarFichaTecnicaB(idAplicacion)
            lblIdRequerimiento.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).idRequerimiento
            txtSO.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).sistemaOperacional
            txtBD.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).baseDatos
            txtSoftwareC.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).softwareClienteAplicacion
            txtSoftwareR.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).softwareRedAplicacion
            txtProcesador.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).tipoProcesamiento
            txtMemoria.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).memoriaRam
            txtDico.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).discoDuro
            txtObservaciones.Text = dsRequerimientoAplicacion.TblRequerimientoAplicacion(0).observacion
        Catch ex As Exception
        End Try

    End Sub

    Protected Sub cvSistemaOperativo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvSistemaOperativo.ServerValidate
        ' Compares the submitted length with the text box's MaxLength. The message is set whether
        ' or not the check passes, so it always carries the current limit; for example, a
        ' MaxLength of 50 puts 50 into the lblMaximoCaracter text.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtSO.MaxLength)
        cvSistemaOperativo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtSO.MaxLength)
    End Sub

    Protected Sub cvBaseDatos_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvBaseDatos.ServerValidate
        ' Same length rule as above, applied to the database box.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtBD.MaxLength)
        cvBaseDatos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtBD.MaxLength)
    End Sub

    Protected Sub cvSoftwareCliente_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvSoftwareCliente.ServerValidate
        ' Same length rule, applied to the client-software box.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtSoftwareC.MaxLength)
        cvSoftwareCliente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtSoftwareC.MaxLength)
    End Sub

    Protected Sub cvSoftwareRed_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvSoftwareRed.ServerValidate
        ' Same length rule, applied to the network-software box.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtSoftwareR.MaxLength)
        cvSoftwareRed.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtSoftwareR.MaxLength)
    End Sub

    Protected Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        ' Redirecting turns the page into a fresh GET, so it is not a postback and Page_Load
        ' reloads the saved record into the form and shows the Save button again.
        Response.Redirect("FichaTecnicaEGRB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' The target comes from the session value "paginaVolver", which is set outside this page.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' idEmpresa and idEstudio were restored from the labels in Page_Load before this handler
        ' ran.
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    'Navegación entre fichas
    '-----------------------

    'Para la ficha del EGRA
    Protected Sub lnkAnterior_Click(sender As Object, e As EventArgs) Handles lnkAnterior.Click
        ' Carries the same company and study ids to the previous sheet.
        Response.Redirect("FichaTecnicaEGRA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    'Para la ficha del EGRC
    Protected Sub lnkSiguiente_Click(sender As Object, e As EventArgs) Handles lnkSiguiente.Click
        ' Carries the same company and study ids to the next sheet.
        Response.Redirect("FichaTecnicaEGRC.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
