Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

Partial Public Class CaracterizacionProcesoB
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer
    Dim idTipoEscenario As Integer
    Dim idProceso As Integer

    ''' <summary>
    ''' Page objects are rebuilt on every request, so these fields hold values for one request only,
    ''' and Page_Load refills idEmpresa and idEstudio each time from the hidden labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on every request; only the catch in GuardarCaracterizacion
        ' shows it again, so errors stay on screen for just the postback that raised them.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Request values are strings put into Integer fields by implicit conversion, so a
            ' non-numeric IdEmpresa or IdEstudio raises an InvalidCastException here.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                ' idEstudio must be set before LlenarDatosAreas runs, because that method reads
                ' the field rather than taking the study id as a parameter.
                idEstudio = Request("IdEstudio")
                LlenarDatosAreas(idEmpresa)
                ' The process id comes from the study, and CargarProceso then fills the text boxes
                ' from that process.
                idProceso = ConsultarProceso(idEstudio)
                CargarProceso(idProceso)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            ' The ids are copied into labels so the postback handlers can read them back in the
            ' block below. If IdEstudio was absent, idProceso keeps its default and lblIdProceso
            ' shows "0".
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdProceso.Text = idProceso

        End If

        ' This block runs on first load and on every postback. The empty check guards the CType,
        ' which would fail on an empty string.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Shows the study and company names from the first row of the loaded study; an empty result
    ''' makes the index (0) throw.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio
        Dim blFachada As ISistemaGestionRiesgosEtapaUno = _
                             CType(LocalizadorServicios.ObtenerServicio( _
                                LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = blFachada.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' No return type is declared, so the function returns Object; the caller converts it to
    ''' Integer. It takes the first process row for the study and throws if there is none.
    ''' </summary>
    Private Function ConsultarProceso(ByVal IdEstudio As Integer)
        Dim ds As DsProceso
        Dim blFachada As ISistemaGestionRiesgosEtapaUno = _
                            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = blFachada.ConsultarProceso(IdEstudio)
        Return ds.TblProceso(0).idProceso
    End Function

    ''' <summary>
    ''' The idEmpresa parameter is passed on, but the study id is the class field idEstudio. When no
    ''' rows come back, the grid is hidden and the "no areas" label is shown instead.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEmpresa As Integer)

        Dim ds As DsEstudioArea
        Dim blFachada As ISistemaGestionRiesgosEtapaUno = _
                            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = blFachada.ConsultarAreasEstudios(idEstudio, idEmpresa)

        If (ds.Tables(0).Rows.Count <= 0) Then
            gvListaArea.Visible = False
            lblNoArea.Visible = True
        Else
            ' Binding the whole DataSet without a DataMember makes the GridView use its first
            ' table.
            gvListaArea.DataSource = ds
            gvListaArea.DataBind()
            gvListaArea.Visible = True
            lblNoArea.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Only data rows are handled; header and footer rows have no checkbox. A lblIdEstudioArea of
    ''' "0" means the area is not yet linked to the study, so "0" leaves the box unchecked and, say,
    ''' "15" checks it.
    ''' </summary>
    Protected Sub gvListaArea_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaArea.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim chk As CheckBox = CType(e.Row.FindControl("chkArea"), CheckBox)
            Dim lblIdEstudio As Label = CType(e.Row.FindControl("lblIdEstudioArea"), Label)

            If lblIdEstudio.Text <> "0" Then
                chk.Checked = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each column is handled with a null check and its opposite, so exactly one branch runs. A
    ''' null database value becomes an empty text box instead of an exception from the typed getter.
    ''' The method requires at least one row.
    ''' </summary>
    Protected Sub CargarProceso(ByVal idProceso As Integer)

        Dim ds As DsProceso
        Dim blFachada As ISistemaGestionRiesgosEtapaUno = _
                           CType(LocalizadorServicios.ObtenerServicio( _
                               LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = blFachada.CargarProceso(idProceso)

        If ds.TblProceso(0).IsrequerimientoClienteNull() Then
            txtRequisitoCliente.Text = ""
        End If
        If Not ds.TblProceso(0).IsrequerimientoClienteNull() Then
            txtRequisitoCliente.Text = ds.TblProceso(0).requerimientoCliente
        End If
        If ds.TblProceso(0).IsrequerimientoLegalNull() Then
            txtRequisitoLegal.Text = ""
        End If
        If Not ds.TblProceso(0).IsrequerimientoLegalNull() Then
            txtRequisitoLegal.Text = ds.TblProceso(0).requerimientoLegal
        End If

        If ds.TblProceso(0).IsrequerimientoEmpresaNull() Then
            txtRequisitoEmpresa.Text = ""
        End If
        If Not ds.TblProceso(0).IsrequerimientoEmpresaNull() Then
            txtRequisitoEmpresa.Text = ds.TblProceso(0).requerimientoEmpresa
        End If

        If ds.TblProceso(0).IsindicadorNull() Then
            txtIndicador.Text = ""
        End If
        If Not ds.TblProceso(0).IsindicadorNull() Then
            txtIndicador.Text = ds.TblProceso(0).indicador
        End If

        If ds.TblProceso(0).IsrecursoNull() Then
            txtRecurso.Text = ""
        End If
        If Not ds.TblProceso(0).IsrecursoNull() Then
            txtRecurso.Text = ds.TblProceso(0).recurso
        End If

        If ds.TblProceso(0).IsmetodoSeguimientoNull() Then
            txtMetodoS.Text = ""
        End If
        If Not ds.TblProceso(0).IsmetodoSeguimientoNull() Then
            txtMetodoS.Text = ds.TblProceso(0).metodoSeguimiento
        End If

        If ds.TblProceso(0).IsprocesoApoyoNull() Then
            txtProcesoS.Text = ""
        End If
        If Not ds.TblProceso(0).IsprocesoApoyoNull() Then
            txtProcesoS.Text = ds.TblProceso(0).procesoApoyo
        End If

        If ds.TblProceso(0).IsdocumentacionEstudioNull() Then
            txtDocumentacion.Text = ""
        End If
        If Not ds.TblProceso(0).IsdocumentacionEstudioNull() Then
            txtDocumentacion.Text = ds.TblProceso(0).documentacionEstudio
        End If

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' IsValid combines the custom length validators below, so nothing is saved if any text box
        ' is over its limit.
        If Page.IsValid Then
            GuardarCaracterizacion()
        End If

    End Sub

    ''' <summary>
    ''' Builds a one-row process DataSet from the labels and text boxes, plus one DataSet row per
    ''' relevant grid area, and sends both to the business layer in a single call. Empty text boxes
    ''' are sent as empty strings, not nulls.
    ''' </summary>
    Protected Sub GuardarCaracterizacion()
        Dim ds As New DsProceso
        Dim dsAreas As DsEstudioArea
        Dim chk As CheckBox
        Dim fila As Integer
        Dim idArea As Integer
        Dim usuario As Integer
        Dim lblIdEstudioArea As Label

        ds.TblProceso.AddTblProcesoRow(ds.TblProceso.NewTblProcesoRow())
        ds.TblProceso(0).idProceso = CType(lblIdProceso.Text, Integer)
        ds.TblProceso(0).idEstudio = CType(lblIdEstudio.Text, Integer)
        ds.TblProceso(0).requerimientoCliente = txtRequisitoCliente.Text
        ds.TblProceso(0).requerimientoLegal = txtRequisitoLegal.Text
        ds.TblProceso(0).requerimientoEmpresa = txtRequisitoEmpresa.Text
        ds.TblProceso(0).indicador = txtIndicador.Text
        ds.TblProceso(0).recurso = txtRecurso.Text
        ds.TblProceso(0).metodoSeguimiento = txtMetodoS.Text
        ds.TblProceso(0).procesoApoyo = txtProcesoS.Text
        ds.TblProceso(0).documentacionEstudio = txtDocumentacion.Text

        dsAreas = New DsEstudioArea
        fila = 0

        ' The session object must be present; a missing one makes ses.IdUsuario throw a
        ' NullReferenceException.
        Dim ses As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        usuario = ses.IdUsuario

        For Each filaA As GridViewRow In gvListaArea.Rows
            If filaA.RowType = DataControlRowType.DataRow Then
                chk = CType(filaA.FindControl("chkArea"), CheckBox)
                lblIdEstudioArea = CType(filaA.FindControl("lblIdEstudioArea"), Label)

                ' A row is sent if it is checked or already linked. An unchecked area that was
                ' linked is still sent, with seleccionado False, while unlinked unchecked areas
                ' are left out. For grid rows A (id 0, unchecked), B (id 7, unchecked) and C (id
                ' 0, checked), A is skipped, B becomes row 0 with id 7 and False, and C becomes
                ' row 1 with id 0 and True.
                If chk.Checked Or Not lblIdEstudioArea.Text = "0" Then
                    ' fila counts only the rows added, so TblEstudioArea(fila) always points at
                    ' the row just created.
                    dsAreas.TblEstudioArea.AddTblEstudioAreaRow(dsAreas.TblEstudioArea.NewTblEstudioAreaRow())

                    If lblIdEstudioArea.Text <> "0" Then
                        dsAreas.TblEstudioArea(fila).idEstudioArea = CType(lblIdEstudioArea.Text, Integer)
                    Else
                        ' An id of 0 marks an area link that does not exist yet.
                        dsAreas.TblEstudioArea(fila).idEstudioArea = CType(0, Integer)
                    End If

                    ' The area id is read from the text of the grid row's second cell and
                    ' converted implicitly, so it depends on the column order in the grid.
                    idArea = filaA.Cells(1).Text
                    dsAreas.TblEstudioArea(fila).idArea = idArea
                    ' idEstudio here is the field that Page_Load restored from lblIdEstudio on
                    ' this postback.
                    dsAreas.TblEstudioArea(fila).idEstudio = idEstudio
                    dsAreas.TblEstudioArea(fila).seleccionado = chk.Checked

                    dsAreas.TblEstudioArea(fila).idUsuario = usuario
                    fila = fila + 1
                End If
            End If
        Next


        Dim blFachada As ISistemaGestionRiesgosEtapaUno = _
                            CType(LocalizadorServicios.ObtenerServicio( _
                                LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Try
            ' On success, Guardar and Cancelar are hidden and Modificar and Volver are shown.
            blFachada.GuardarCaracterizacionProcesoB(ds, dsAreas)
            ' String.Format is given no arguments here, so the resource text is used as it stands.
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

        End Try

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the URL kept in the session under "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the ids restored from the labels in Page_Load, so they are correct on postback.
        Response.Redirect("EstablecerMarcoReferencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArea.Click
        Response.Redirect("../Configuracion/ListarAreasOrganizacionales.aspx?IdEstudio=" + CStr(idEstudio) + "&IdEmpresa=" + CStr(idEmpresa))
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Reloads this page with a fresh GET, so the first-load path runs again and reloads the
        ' saved data.
        Response.Redirect("CaracterizacionProcesoB.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Each validator checks the submitted text length against the text box's MaxLength through
    ''' NumeroCaracteresEsValido. It then sets the message from the "lblMaximoCaracter" resource,
    ''' with MaxLength as the format argument, whether the check passes or not.
    ''' </summary>
    Protected Sub cvRequisitoCliente_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRequisitoCliente.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRequisitoCliente.MaxLength)
        cvRequisitoCliente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtRequisitoCliente.MaxLength)
    End Sub

    Protected Sub cvRequisitoEmpresa_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRequisitoEmpresa.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRequisitoEmpresa.MaxLength)
        cvRequisitoEmpresa.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtRequisitoEmpresa.MaxLength)
    End Sub

    Protected Sub cvRequisitoLegal_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRequisitoLegal.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRequisitoLegal.MaxLength)
        cvRequisitoLegal.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtRequisitoLegal.MaxLength)
    End Sub

    Protected Sub cvIndicador_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvIndicador.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtIndicador.MaxLength)
        cvIndicador.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtIndicador.MaxLength)
    End Sub

    Protected Sub cvRecurso_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRecurso.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRecurso.MaxLength)
        cvRecurso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtRecurso.MaxLength)
    End Sub

    Protected Sub cvMetodoS_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvMetodoS.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtMetodoS.MaxLength)
        cvMetodoS.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtMetodoS.MaxLength)
    End Sub

    ''' <summary>
    ''' Unlike the other validators, this one only sets IsValid and leaves the validator's text as
    ''' it is.
    ''' </summary>
    Protected Sub cvProcesoS_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvProcesoS.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtProcesoS.MaxLength)
    End Sub

    Protected Sub cvDocumentacion_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDocumentacion.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDocumentacion.MaxLength)
        cvDocumentacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDocumentacion.MaxLength)
    End Sub

    Protected Sub lnkAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAnterior.Click
        ' Goes to part A of the characterization, carrying the same company and study ids.
        Response.Redirect("CaracterizacionProcesoA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub
End Class
