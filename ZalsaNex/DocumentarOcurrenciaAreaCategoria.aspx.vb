Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Page for viewing and saving the occurrence text of one study area paired with one study
''' category. The identifiers arrive in the query string on the first request and are carried across
''' postbacks in label text.
''' </summary>
Public Class DocumentarOcurrenciaAreaCategoria
    Inherits BasePage

    ''' <summary>
    ''' The identifier fields do not survive between requests, so InicializarVariables refills them
    ''' on every load, first from the query string and then from the labels. Any label left empty
    ''' keeps its field at 0.
    ''' </summary>
    Dim idEstudioCategoria As Integer
    Dim idEstudioArea As Integer
    Dim idAreaCategoria As Integer
    Dim idEstudio As Integer
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
    End Sub

    ''' <summary>
    ''' On the first request, the loaders fill the hidden labels in order: category, then study and
    ''' company, then area, then the existing occurrence. Later the fields are read back from those
    ''' labels. Postbacks skip the loaders and rely on the label text kept from the first request.
    ''' </summary>
    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudioCategoria")) Then
                idEstudioCategoria = Request("IdEstudioCategoria")
                CargarDatosCategoria(idEstudioCategoria)
            End If
            If Not IsNothing(Request("IdEstudioArea")) Then
                idEstudioArea = Request("IdEstudioArea")
                CargarDatosArea(idEstudioArea)
            End If
            ' This runs even when either query value is missing, in which case 0 is passed for
            ' that identifier. When no matching row exists, the result is 0, so lblIdAreaCategoria
            ' shows "0".
            idAreaCategoria = CargarDocumentacionOcurrencia(idEstudioArea, idEstudioCategoria)
            lblIdAreaCategoria.Text = idAreaCategoria
            lblIdEstudioCategoria.Text = Request("IdEstudioCategoria")
            lblIdEstudioArea.Text = Request("IdEstudioArea")
        End If

        ' Assigning label text to an Integer field converts the text implicitly. Non-numeric text
        ' would raise a cast exception here.
        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = lblIdEstudioCategoria.Text
        End If
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If
        If lblIdAreaCategoria.Text <> "" Then
            idAreaCategoria = lblIdAreaCategoria.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        'definir las pregsutas para cada categoria
        lblPreguntaOcurencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPreguntaAC"), lblIdCategoria.Text, lblIdArea.Text)

    End Sub

    ''' <summary>
    ''' Only the first row of the result is read, so an unknown identifier with no rows fails on the
    ''' index. lblIdEstudio must be filled before ObtenerIdEmpresa, which takes its text. The study
    ''' and company labels are set only through this method, so without IdEstudioCategoria they stay
    ''' empty.
    ''' </summary>
    Private Sub CargarDatosCategoria(ByVal idEstudioCategoria As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioCategoria As DsEstudioCategoria

        dsEstudioCategoria = logicaNegocio.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
        lblIdCategoria.Text = dsEstudioCategoria.TblEstudioCategoria(0).idCategoriaRiesgo
        ' String.Format with no arguments just returns the resource text. That text is followed by
        ' the category id and a colon, for example "<resource> 4:".
        lblCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblCategoria")) + " " + lblIdCategoria.Text + ":"
        lblNombreCategoria.Text = dsEstudioCategoria.TblEstudioCategoria(0).descripcionCategoria
        lblIdEstudio.Text = dsEstudioCategoria.TblEstudioCategoria(0).idEstudio
        ObtenerIdEmpresa(lblIdEstudio.Text)
    End Sub

    Private Sub CargarDatosArea(ByVal idEstudioArea As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsEstudioArea As DsEstudioArea

        dsEstudioArea = logicaNegocio.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
        lblIdArea.Text = dsEstudioArea.TblEstudioArea(0).idArea
        lblArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNombreArea")) + " " + lblIdArea.Text + ":"
        lblDescripcionArea.Text = dsEstudioArea.TblEstudioArea(0).nombreArea
    End Sub

    ''' <summary>
    ''' Returns the idAreaCategoria of the first matching row, or 0 when the pair has no row yet. It
    ''' also fills txtOcurrencia only if the stored occurrence is not null, so an empty box means
    ''' either no row or a null occurrence.
    ''' </summary>
    Private Function CargarDocumentacionOcurrencia(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As Integer
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim dsAreaCategoria As DsAreaCategoria

        dsAreaCategoria = logicaNegocio.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(idEstudioArea, idEstudioCategoria)
        If dsAreaCategoria.TblAreaCategoria.Count <> 0 Then
            lblIdAreaCategoria.Text = dsAreaCategoria.TblAreaCategoria(0).idAreaCategoria
            If dsAreaCategoria.TblAreaCategoria(0).IsocurrenciaNull = False Then
                txtOcurrencia.Text = dsAreaCategoria.TblAreaCategoria(0).ocurrencia
            End If
            Return lblIdAreaCategoria.Text
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' This handles btnAgregar. It exits early when any validator fails, including cvOcurrencia. It
    ''' then builds a single-row dataset from the labels and the text box, where idAreaCategoria is
    ''' 0 if none was found on load.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        If Not Page.IsValid Then
            Exit Sub
        End If
        Dim dsAreaCategoria As New DsAreaCategoria

        dsAreaCategoria.TblAreaCategoria.AddTblAreaCategoriaRow(dsAreaCategoria.TblAreaCategoria.NewTblAreaCategoriaRow())
        dsAreaCategoria.TblAreaCategoria(0).idAreaCategoria = lblIdAreaCategoria.Text
        dsAreaCategoria.TblAreaCategoria(0).idEstudioArea = lblIdEstudioArea.Text
        dsAreaCategoria.TblAreaCategoria(0).idEstudioCategoria = lblIdEstudioCategoria.Text
        dsAreaCategoria.TblAreaCategoria(0).ocurrencia = txtOcurrencia.Text

        Dim logicaNegocio As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Try
            logicaNegocio.GuardarOcurrenciaAreaCategoria(dsAreaCategoria)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, the page offers only Modificar and Volver.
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
    ''' Reads the first row of the study, so a study id with no rows fails on the index. With an
    ''' empty lblIdEstudio, the implicit conversion of "" to Integer fails before the call.
    ''' </summary>
    Private Sub ObtenerIdEmpresa(ByVal idEstudio As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio

        dsEstudio = logicaNegocio.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
    End Sub

    Protected Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        ' Reloads this page with a fresh query string, so the first-request branch reloads the
        ' saved occurrence from the business layer.
        Response.Redirect("DocumentarOcurrenciaAreaCategoria.aspx?IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudioArea=" & idEstudioArea)
    End Sub

    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Redirects to the URL held in the session value "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The field values here were rebuilt from labels during Page_Load. An empty study or
        ' company label sends 0.
        Response.Redirect("DocumentarMatrizAreasVsRiesgos.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvOcurrencia_ServerValidate(source As Object, args As ServerValidateEventArgs) Handles cvOcurrencia.ServerValidate
        ' Checks the submitted length against the text box MaxLength. The message gets MaxLength
        ' as its placeholder, so with MaxLength 500 the text shows 500 whatever the outcome.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtOcurrencia.MaxLength)
        cvOcurrencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtOcurrencia.MaxLength)
    End Sub
End Class
