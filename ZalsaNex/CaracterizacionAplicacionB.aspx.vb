Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Code-behind for a two-part form. It lists the organizational areas of a study, each with a
''' checkbox, plus three text fields. Existing values are loaded on the first request, and both
''' parts are sent back to the service in one save call.
''' </summary>
Public Class CaracterizacionAplicacionB
    Inherits BasePage

    ''' <summary>
    ''' These fields are reset on every request. Page_Load restores idEmpresa and idEstudio from
    ''' lblIdEmpresa and lblIdEstudio, whose text survives postbacks in view state. The redirect
    ''' handlers read them from there.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer

    ''' <summary>
    ''' On the first request the ids come from the query string. On every request, postbacks
    ''' included, they are then read back from the labels. The query-string ids must be set before
    ''' LlenarDatosAreas runs, because it uses the idEmpresa argument and the idEstudio field.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query-string text is converted to Integer by Visual Basic's implicit
                ' conversion.
                idEmpresa = Request("IdEmpresa")


            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Must follow the idEstudio assignment above, since LlenarDatosAreas reads the
                ' field rather than a parameter.
                Me.LlenarDatosAreas(idEmpresa)

                ' With no stored characterization, the text boxes and lblIdAplicacion stay empty.
                ' GuardarCaracterizacionAplicacion later turns the empty label into idAplicacion
                ' 0.
                If ExisteCaracterizacion(Request("IdEstudio")) Then
                    Me.CargarCaracterizacionAplicacion(Request("IdEstudio"))
                End If

                Me.obtenerNombreEmpresaAndEstudio(idEstudio)

            End If

            ' The query-string value also replaces the idEstudio that
            ' CargarCaracterizacionAplicacion put in lblIdEstudio. If a parameter is missing, the
            ' label stays empty and the matching field keeps 0.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")

        End If

        ' This runs on postbacks too, so button handlers see the ids from the first request.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = Me.lblIdEstudio.Text
        End If

        ' The label text is built on each request from a local resource plus the "lblAsterisco"
        ' entry of the global "Idioma" resource.
        Me.lblDependenciaUsuaria.Text = Me.GetLocalResourceObject("lblDependenciaUsuaria") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")

    End Sub


    ''' <summary>
    ''' The idEmpresa parameter shadows the field of the same name, but the study id is taken from
    ''' the idEstudio field.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEmpresa As Integer)

        Dim dsEstudioArea As DsEstudioArea
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudioArea = ISistemaGestionRiesgosEtapaUno.ConsultarAreasEstudios(idEstudio, idEmpresa)

        ' When there are no rows, the grid is hidden and lblNoArea shown. The save loop then finds
        ' no grid rows, so no area rows are sent.
        If dsEstudioArea.Tables(0).Rows.Count > 0 Then
            Me.gvListaArea.DataSource = dsEstudioArea
            Me.gvListaArea.DataBind()
            Me.gvListaArea.Visible = True
            Me.lblNoArea.Visible = False
        Else
            Me.gvListaArea.Visible = False
            Me.lblNoArea.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Declared without an As clause, so the Boolean from the service is returned as Object and
    ''' converted where the If tests it.
    ''' </summary>
    Private Function ExisteCaracterizacion(ByVal idEstudio As Integer)

        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        Dim existe As Boolean

        ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        existe = ISistemaGestionRiesgosEtapaUno.ConsultarExistenciaCaracterizacion(idEstudio)

        Return existe

    End Function

    ''' <summary>
    ''' Copies the first TblAplicacion row into the hidden id label and the three text boxes. Any
    ''' exception, such as an empty table, ends the copying at that point. Fields not yet reached
    ''' keep their previous text.
    ''' </summary>
    Private Sub CargarCaracterizacionAplicacion(ByVal idEstudio As Integer)

        Dim dsAplicacion As DsAplicacion
        Dim iSGR As ISistemaGestionRiesgosEtapaUno
        iSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Try

            dsAplicacion = iSGR.CargarAplicacion(idEstudio)
            Me.lblIdAplicacion.Text = dsAplicacion.TblAplicacion(0).idAplicacion
            Me.lblIdEstudio.Text = dsAplicacion.TblAplicacion(0).idEstudio
            Me.txtInterna.Text = dsAplicacion.TblAplicacion(0).normatividadInterna
            Me.txtExterna.Text = dsAplicacion.TblAplicacion(0).normatividadExterna
            Me.txtIndicador.Text = dsAplicacion.TblAplicacion(0).indicador

        Catch ex As System.Exception

        End Try

    End Sub


    ''' <summary>
    ''' Saving happens only when every validator passes, including the three length checks below.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Me.Page.IsValid Then
            Me.GuardarCaracterizacionAplicacion()
        End If
    End Sub

    ''' <summary>
    ''' Builds one application row and zero or more study-area rows. Both datasets go to the service
    ''' together in a single GuardarCaracterizacionAplicacionB call.
    ''' </summary>
    Private Sub GuardarCaracterizacionAplicacion()

        Dim dsAplicacion As DsAplicacion = New DsAplicacion()

        ' The row is added before it is filled, so index 0 always refers to it.
        dsAplicacion.TblAplicacion.AddTblAplicacionRow(dsAplicacion.TblAplicacion.NewTblAplicacionRow())
        ' An empty label means nothing was loaded, so 0 is sent as the id. Otherwise the stored id
        ' is sent back.
        If Me.lblIdAplicacion.Text <> "" Then
            dsAplicacion.TblAplicacion(0).idAplicacion = Me.lblIdAplicacion.Text
        Else
            dsAplicacion.TblAplicacion(0).idAplicacion = 0
        End If
        dsAplicacion.TblAplicacion(0).idEstudio = Me.lblIdEstudio.Text
        dsAplicacion.TblAplicacion(0).normatividadInterna = Me.txtInterna.Text
        dsAplicacion.TblAplicacion(0).normatividadExterna = Me.txtExterna.Text
        dsAplicacion.TblAplicacion(0).indicador = Me.txtIndicador.Text


        Dim dsEstudioArea As New DsEstudioArea
        Dim idArea As Integer
        Dim chkSeleccionado As CheckBox
        Dim lblIdEstudio As Label
        Dim n As Integer = 0

        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        Dim idUsuario As Integer = sesion.IdUsuario

        For Each row As GridViewRow In Me.gvListaArea.Rows
            If row.RowType = DataControlRowType.DataRow Then

                chkSeleccionado = row.FindControl("chkArea")
                lblIdEstudio = row.FindControl("lblIdEstudioArea")

                ' A grid row produces a data row if it is checked now or was already linked
                ' (lblIdEstudioArea not "0"). For example, a linked area with id 15 that the user
                ' unchecks is sent with idEstudioArea 15 and seleccionado False. An area that is
                ' unlinked and unchecked is skipped.
                If chkSeleccionado.Checked Or lblIdEstudio.Text <> "0" Then

                    ' n counts only added rows, so it indexes the new row, not the grid row.
                    dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow())
                    If lblIdEstudio.Text <> "0" Then
                        dsEstudioArea.TblEstudioArea(n).idEstudioArea = lblIdEstudio.Text
                    Else
                        dsEstudioArea.TblEstudioArea(n).idEstudioArea = 0
                    End If

                    ' The area id is read from the text of the grid's second cell and converted to
                    ' Integer.
                    idArea = row.Cells(1).Text
                    dsEstudioArea.TblEstudioArea(n).idArea = idArea
                    dsEstudioArea.TblEstudioArea(n).idEstudio = Me.idEstudio
                    dsEstudioArea.TblEstudioArea(n).seleccionado = chkSeleccionado.Checked
                    dsEstudioArea.TblEstudioArea(n).idUsuario = idUsuario
                    n += 1

                End If

            End If
        Next

        Dim iSGR As ISistemaGestionRiesgosEtapaUno
        iSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Only ExceptionLogicaNegocio is caught and passed to ucErroresLN. On success, Save and
        ' Cancel are hidden and Modify and Back are shown.
        Try

            iSGR.GuardarCaracterizacionAplicacionB(dsAplicacion, dsEstudioArea)

            Me.lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnGuardar.Visible = False
            Me.btnModificar.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio

            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnGuardar.Visible = True
            Me.btnModificar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Pre-checks areas already linked to the study. This keeps the boxes consistent with the
    ''' inclusion rule used when saving.
    ''' </summary>
    Protected Sub gvListaArea_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaArea.RowDataBound
        Dim chkSeleccionado As CheckBox
        Dim lblIdEstudio As Label

        If e.Row.RowType = DataControlRowType.DataRow Then
            chkSeleccionado = e.Row.FindControl("chkArea")
            lblIdEstudio = e.Row.FindControl("lblIdEstudioArea")
            If lblIdEstudio.Text <> "0" Then
                chkSeleccionado.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redirecting to the same page makes a fresh non-postback request, so Page_Load reloads the
    ''' stored data.
    ''' </summary>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        Response.Redirect("CaracterizacionAplicacionB.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The target URL is whatever the session holds under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnAreas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAreas.Click
        Response.Redirect("../Configuracion/ListarAreasOrganizacionales.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Validity comes from WebCambios.NumeroCaracteresEsValido, comparing the entered length with
    ''' the box's MaxLength. The message is formatted with that MaxLength through the
    ''' "lblMaximoCaracter" resource and is set whether or not the check passes.
    ''' </summary>
    Protected Sub cvInterna_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvInterna.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtInterna.MaxLength)
        Me.cvInterna.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtInterna.MaxLength)
    End Sub

    Protected Sub cvExterna_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvExterna.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtExterna.MaxLength)
        Me.cvExterna.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtExterna.MaxLength)
    End Sub

    Protected Sub cvIndicador_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvIndicador.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtIndicador.MaxLength)
        Me.cvIndicador.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtIndicador.MaxLength)
    End Sub

    Protected Sub lnkAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkAnterior.Click
        Response.Redirect("CaracterizacionAplicacionA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The study's first TblEstudio row supplies both the study name and the company name.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim dsEstudio As DsEstudio
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = ISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)

            Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
            Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

    End Sub


End Class
