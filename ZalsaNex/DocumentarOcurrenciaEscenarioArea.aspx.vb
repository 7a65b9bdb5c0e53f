Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Imports System.Web.UI.WebControls

Partial Public Class DocumentarOcurrenciaEscenarioArea
    Inherits BasePage
    'Variable global para guardar el identificador del Estudio_Escenario
    Dim idEstudioEscenario As Integer
    'Variable global para guardar el identificador del Estudio_Area
    Dim idEstudioArea As Integer
    'Variable global para guardar el identificador del Escenario_Area
    Dim idEscenarioArea As Integer
    'Variable global para guardar el identificador del Estudio
    Dim idEstudio As Integer
    'Variable global para guardar el identificador de la Empresa
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Runs on every request, postbacks included, because the Integer fields are not kept between
    ''' requests and must be rebuilt before any button handler reads them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' Metodo que inicializa las variables leidas de la pagina anterior.
    ''' </summary>
    ''' <history>
    ''' 12-Agosto-2010  Creacion
    ''' </history>
    Private Sub InicializarVariables()
        ' Only the first request reads the query string and calls the services. The results are
        ' stored in labels, which carry them across postbacks, and the code after this block reads
        ' them back.
        If Not IsPostBack Then
            'Obtener Identificador Estudio_Escenario
            If Not IsNothing(Request("IdEstudioEscenario")) Then
                ' CInt throws if the query value is not numeric. A missing key skips the block and
                ' leaves the field at 0.
                idEstudioEscenario = CInt(Request("IdEstudioEscenario"))
                'Cargar datos de Escenario
                CargarDatosEscenario(idEstudioEscenario)
            End If
            'Obtener Identificador Estudio_Area
            If Not IsNothing(Request("IdEstudioArea")) Then
                idEstudioArea = CInt(Request("IdEstudioArea"))
                'Cargar datos de area
                CargarDatosArea(idEstudioArea)
            End If
            'Verifica si existe escenario_area
            idEscenarioArea = CargarDocumentacionOcurrencia(idEstudioEscenario, idEstudioArea)
            lblIdEscenarioArea.Text = idEscenarioArea
            ' The raw query values are stored rather than the parsed fields. When a key is absent
            ' the label stays empty, so the parse below is skipped and the field stays 0.
            lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
            lblIdEstudioArea.Text = Request("IdEstudioArea")
        End If
        'Escenario
        If lblIdEstudioEscenario.Text <> "" Then
            ' On postbacks these label reads are the only source of the ids, so each label must
            ' keep holding a numeric string or be empty.
            idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        End If
        'Area
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = CInt(lblIdEstudioArea.Text)
        End If
        'Area_Escenario
        If lblIdEscenarioArea.Text <> "" Then
            idEscenarioArea = CInt(lblIdEscenarioArea.Text)
        End If
        'Obtener Estudio
        If lblIdEstudio.Text <> "" Then
            ' lblIdEstudio is filled only inside CargarDatosEscenario, and lblIdEmpresa only
            ' through it. Without IdEstudioEscenario in the query, both ids stay 0.
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        'Obtener Empresa
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        ' Rebuilt on every load from the area and scenario id labels, passed in that order as the
        ' first and second format arguments of the resource text.
        lblPreguntaOcurencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPreguntaEA"), lblIdArea.Text, lblIdEscenario.Text)
    End Sub

    ''' <summary>
    ''' Reads only the first returned row, so an empty result throws on index 0. It also fills the
    ''' study id and chains to ObtenerIdEmpresa, which fills the company labels.
    ''' </summary>
    Private Sub CargarDatosEscenario(ByVal idEstudioEscenario As Integer)
        Dim ds As DsEstudioEscenario
        Dim servicioE3 As ISistemaGestionRiesgosEtapaTres
        servicioE3 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                                                              SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres)

        ds = servicioE3.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
        lblIdEscenario.Text = ds.TblEstudioEscenario(0).idEscenario
        ' The heading is the resource text, a space, the id and a colon. For example, scenario id
        ' 7 gives "<text> 7:".
        lblEscenario.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEscenario")) + " " + lblIdEscenario.Text + ":"
        lblNombreEscenario.Text = ds.TblEstudioEscenario(0).descripcionEscenario
        lblIdEstudio.Text = ds.TblEstudioEscenario(0).idEstudio
        'Obtener empresa
        ObtenerIdEmpresa(CInt(lblIdEstudio.Text))
    End Sub

    ''' <summary>
    ''' Same pattern as CargarDatosEscenario for the area, reading row 0 with no empty check, but it
    ''' loads nothing further.
    ''' </summary>
    Private Sub CargarDatosArea(ByVal idEstudioArea As Integer)
        Dim ds As DsEstudioArea
        Dim servicioE3 As ISistemaGestionRiesgosEtapaTres
        servicioE3 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                                                              SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres)

        ds = servicioE3.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
        lblIdArea.Text = ds.TblEstudioArea(0).idArea
        lblArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNombreArea")) + " " + lblIdArea.Text + ":"
        lblDescripcionArea.Text = ds.TblEstudioArea(0).nombreArea
    End Sub

    ''' <summary>
    ''' Metodo que consulta la la documentacion de la Ocurrencia
    ''' </summary>
    ''' <history>
    ''' 15-Agosto-2010  Creacion
    ''' </history>
    Private Function CargarDocumentacionOcurrencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As Integer
        Dim ds As DsEscenarioArea
        Dim servicioE3 As ISistemaGestionRiesgosEtapaTres
        servicioE3 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                                                              SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres)

        ' Returns the first row's idEscenarioArea, or 0 when the pair has no record. On a match it
        ' also fills txtOcurrencia, but only when the stored value is not null.
        ds = servicioE3.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(idEstudioEscenario, idEstudioArea)

        'Si existe escneario_Area
        If ds.TblEscenarioArea.Count <> 0 Then
            lblIdEscenarioArea.Text = ds.TblEscenarioArea(0).idEscenarioArea
            If (Not ds.TblEscenarioArea(0).IsocurrenciaNull) Then
                txtOcurrencia.Text = ds.TblEscenarioArea(0).ocurrencia
            End If
            Return CInt(lblIdEscenarioArea.Text)
        Else
            Return 0
        End If


    End Function
    ''' <summary>
    ''' Metodo que guarda la documentacion de la ocurrencia
    ''' </summary>
    ''' <history>
    ''' 15-Agosto-2010  Creacion
    ''' </history>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim ds As DsEscenarioArea
        Dim servicioE3 As ISistemaGestionRiesgosEtapaTres

        ' IsValid includes the result of cvOcurrencia_ServerValidate, so text longer than the
        ' allowed maximum stops the save here.
        If Not Page.IsValid Then
            Return
        End If

        ' Builds a fresh one-row dataset from the label values instead of editing loaded data. An
        ' idEscenarioArea of 0 is sent as is whenever no record existed at load.
        ds = New DsEscenarioArea
        ds.TblEscenarioArea.AddTblEscenarioAreaRow(ds.TblEscenarioArea.NewTblEscenarioAreaRow)
        ds.TblEscenarioArea(0).idEscenarioArea = CInt(lblIdEscenarioArea.Text)
        ds.TblEscenarioArea(0).idEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
        ds.TblEscenarioArea(0).idEstudioArea = CInt(lblIdEstudioArea.Text)
        ds.TblEscenarioArea(0).ocurrencia = txtOcurrencia.Text

        servicioE3 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                                                              SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres)
        Try
            ' After a successful save, Agregar and Cancelar are hidden and Modificar and Volver
            ' are shown, so this page cannot save twice without reloading.
            servicioE3.GuardarOcurrenciaEscenarioArea(ds)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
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

    ''' <summary>
    ''' Reads row 0 of the study. Its idEmpresa goes into lblIdEmpresa, which InicializarVariables
    ''' parses on later loads for btnVolver_Click.
    ''' </summary>
    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        'Instanciacion del servicio
        Dim servicioE1 As ISistemaGestionRiesgosEtapaUno
        'Creacion del dataset
        Dim ds As DsEstudio


        servicioE1 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
                                                               SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        ds = servicioE1.CargarEstudio(idEstudio)

        lblIdEmpresa.Text = ds.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' Reloads this page with the same query keys so the first-request path runs again and
        ' picks up the saved text and its record id. The fields used here were already refilled in
        ' Page_Load, which runs before click handlers.
        Response.Redirect("DocumentarOcurrenciaEscenarioArea.aspx" & "?IdEstudioEscenario=" & idEstudioEscenario & "&IdEstudioArea=" & idEstudioArea)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to whatever address the session holds under "paginaVolver". This page does not
        ' set that value.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEstudio and idEmpresa come from the hidden labels. Either one is 0 if its label was
        ' never filled.
        Response.Redirect("DocumentarMatrizEscenariosVsAreas.aspx" & "?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvOcurrencia_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvOcurrencia.ServerValidate
        ' args.Value is the text of the validated control. Its length and the textbox MaxLength
        ' are passed to WebCambios.NumeroCaracteresEsValido, whose result decides validity.
        args.IsValid = (WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtOcurrencia.MaxLength))
        ' The message is formatted with the maximum length on every validation, whatever the
        ' result, so it is ready whenever the validator shows it.
        cvOcurrencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtOcurrencia.MaxLength)
    End Sub
End Class
