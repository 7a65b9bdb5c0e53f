Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
''' <summary>
''' Page for viewing and editing the occurrence text that links one study scenario to one study risk
''' category. On the first request it reads both ids from the query string, loads the scenario
''' (which also loads the study and company), the category and any existing occurrence record
''' through the service locator. It stores every id in labels because the page's fields are reset on
''' each request, and copies them back into the fields on every load. The save button sends a
''' one-row dataset to the stage-three service, then swaps which buttons are shown.
''' </summary>
Public Class DocumentarOcurrenciaEscenarioCategoria
    Inherits BasePage
    Dim idEstudioEscenario As Integer
    Dim idEstudioCategoria As Integer
    Dim idEscenarioCategoria As Integer
    Dim idEstudio As Integer
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before any button handler, because the handlers read the id fields that this
        ' call refills from the labels.
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' Inicializa las variables
    ''' </summary>
    Private Sub InicializarVariables()

        If Not IsPostBack Then

            ' If a query value is absent, its field stays 0, and that 0 is still passed to the
            ' occurrence lookup below.
            If (Not IsNothing(Request("IdEstudioEscenario"))) Then
                idEstudioEscenario = Request("IdEstudioEscenario")
                CargarDatosEscenario(idEstudioEscenario)
            End If
            If (Not IsNothing(Request("IdEstudioCategoria"))) Then
                idEstudioCategoria = Request("IdEstudioCategoria")
                CargarDatosCategoria(idEstudioCategoria)
            End If


            ' Returns 0 when no occurrence row exists yet, so the label shows "0" and a later save
            ' sends 0 as the record id.
            idEscenarioCategoria = CargarDocumentacionOcurrencia(idEstudioEscenario, idEstudioCategoria)

            lblIdEscenarioCategoria.Text = CStr(idEscenarioCategoria)



            ' Keeps the raw query text so that postbacks can rebuild the ids from the labels.
            lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
            lblIdEstudioCategoria.Text = Request("IdEstudioCategoria")
        End If


        ' On postbacks the labels, kept in view state, are the only source for the ids. On the
        ' first load this copies back the same values just written.
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        End If

        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
        End If

        If lblIdEscenarioCategoria.Text <> "" Then
            idEscenarioCategoria = CInt(lblIdEscenarioCategoria.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If


        ' Runs on every request. Placeholder {0} takes the category id and {1} the scenario id,
        ' both read from labels that were filled on the first load.
        lblPreguntaOcurencia.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblPreguntaEC"), lblIdCategoria.Text, lblIdEscenario.Text)

    End Sub

    ''' <summary>
    ''' Carga los datos del escenario de un idEstudioEscenario
    ''' </summary>
    Private Sub CargarDatosEscenario(ByVal idEstudioEscenario As Integer)
        Dim dsEstudioEscenario As DsEstudioEscenario
        Dim ISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        dsEstudioEscenario = ISistemaGestionRiesgosEtapaTres.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        ' Expects the service to return at least one row, and only the first row is read.
        lblIdEscenario.Text = CStr(dsEstudioEscenario.TblEstudioEscenario(0).idEscenario)
        lblEscenario.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblEscenario")) + " " + lblIdEscenario.Text + ":"


        lblNombreEscenario.Text = dsEstudioEscenario.TblEstudioEscenario(0).descripcionEscenario
        lblIdEstudio.Text = CStr(dsEstudioEscenario.TblEstudioEscenario(0).idEstudio)

        ' The study id just stored is used to fetch the study's company and names.
        ObtenerIdEmpresa(CInt(lblIdEstudio.Text))


    End Sub


    ''' <summary>
    ''' Carga los datos de la Categoria de un idEstudioCategoria
    ''' </summary>
    Private Sub CargarDatosCategoria(ByVal idEstudioCategoria As Integer)
        Dim dsEstudioCategoria As DsEstudioCategoria
        Dim ISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        dsEstudioCategoria = ISistemaGestionRiesgosEtapaTres.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
        lblIdCategoria.Text = CStr(dsEstudioCategoria.TblEstudioCategoria(0).idCategoriaRiesgo)
        lblCategoria.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCategoria")) + " " + lblIdCategoria.Text + ":"

        lblDescripcionCategoria.Text = dsEstudioCategoria.TblEstudioCategoria(0).descripcionCategoria

    End Sub


    ''' <summary>
    ''' Fills the occurrence text box from an existing record and returns that record's id, or 0
    ''' when the scenario and category pair has no record.
    ''' </summary>
    Private Function CargarDocumentacionOcurrencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As Integer
        Dim dsEscenarioCategoria As DsEscenarioCategoria
        Dim ISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        dsEscenarioCategoria = ISistemaGestionRiesgosEtapaTres.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(idEstudioEscenario, idEstudioCategoria)
        If Not (dsEscenarioCategoria.TblEscenarioCategoria.Count = 0) Then

            lblIdEscenarioCategoria.Text = CStr(dsEscenarioCategoria.TblEscenarioCategoria(0).idEscenarioCategoria)
            ' A typed dataset column property throws when read as null, so the nullable column is
            ' checked first.
            If Not dsEscenarioCategoria.TblEscenarioCategoria(0).IsocurrenciaNull Then

                txtOcurrencia.Text = dsEscenarioCategoria.TblEscenarioCategoria(0).ocurrencia

            End If
            Return (CInt(lblIdEscenarioCategoria.Text))
        Else

            Return (0)

        End If


    End Function

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' IsValid includes the result of cvOcurrencia_ServerValidate, so text that is too long
        ' stops the save here.
        If Not Page.IsValid Then
            Exit Sub
        End If


        Dim dsEscenarioCategoria As DsEscenarioCategoria = New DsEscenarioCategoria
        ' A new table holds no rows, so the row added here is the only one and sits at index 0.
        dsEscenarioCategoria.TblEscenarioCategoria.AddTblEscenarioCategoriaRow(dsEscenarioCategoria.TblEscenarioCategoria.NewTblEscenarioCategoriaRow)
        ' All ids come from the labels, not the fields. The record id can be 0 when no record
        ' existed on load.
        dsEscenarioCategoria.TblEscenarioCategoria(0).idEscenarioCategoria = CType(lblIdEscenarioCategoria.Text, Integer)
        dsEscenarioCategoria.TblEscenarioCategoria(0).idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        dsEscenarioCategoria.TblEscenarioCategoria(0).idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
        dsEscenarioCategoria.TblEscenarioCategoria(0).ocurrencia = txtOcurrencia.Text

        Dim ISistemaGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        Try

            ISistemaGestionRiesgosEtapaTres.GuardarOcurrenciaEscenarioCategoria(dsEscenarioCategoria)


            ' Success path: the Modify and Return buttons are shown, and the Save and Cancel
            ' buttons are hidden.
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))


            lblExito.Visible = True
            btnAgregar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregar.Visible = True
            btnModificar.Visible = False
            btnCancelar.Visible = True


        End Try

    End Sub

    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsEstudio = ISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        ' Only the first returned study row is used.
        lblIdEmpresa.Text = CStr(dsEstudio.TblEstudio(0).idEmpresa)
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
    End Sub


    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        ' Reloads the page as a fresh request, so the occurrence record and its id are read again
        ' from the service.
        Response.Redirect("DocumentarOcurrenciaEscenarioCategoria.aspx?IdEstudioEscenario=" & idEstudioEscenario & "&IdEstudioCategoria=" & idEstudioCategoria)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to the address kept in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEstudio and idEmpresa were restored from labels in InicializarVariables during this
        ' same request.
        Response.Redirect("DocumentarMatrizEscenariosVsRiesgos.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvOcurrencia_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvOcurrencia.ServerValidate
        ' Compares the entered length with the text box's MaxLength, and the message shows that
        ' maximum.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtOcurrencia.MaxLength)
        cvOcurrencia.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtOcurrencia.MaxLength)
    End Sub
End Class
