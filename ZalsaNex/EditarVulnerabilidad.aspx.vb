Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Portal

''' <summary>
''' Edits or creates one vulnerability record for a company. On the first request, the query-string
''' ids load the existing record and the company name, and they are copied into labels so that later
''' postbacks can read them back into the fields. The user profile then decides which buttons are
''' enabled. Saving builds a one-row DsVulnerabilidad and hands it to the SGR element service. A
''' successful save swaps the save and cancel buttons for "add another" and "back", which redirect
''' while keeping IdEmpresa and IdEstudio, and IdEstudioAmenaza when it is not zero.
''' </summary>
Public Class EditarVulnerabilidad
    Inherits BasePage

    'Propiedades
    Private idEmpresa As Integer
    ''' <summary>
    ''' Instance fields do not survive between requests, so Page_Load reloads these ids from the
    ''' label texts on every request, including postbacks.
    ''' </summary>
    Private idVulnerabilidad As Integer
    Private idEstudioAmenaza As Integer
    'Page Load
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of each request, so it only shows business
        ' errors raised during the current postback.
        Me.ucErroresLN.Visible = False
        If Not Page.IsPostBack Then
            'Obteniendo Id Vulnerabilidad por queryString
            If Not IsNothing(Request.Params("IdVulnerabilidad")) Then
                ' CInt throws if the parameter is not numeric; when the parameter is absent, the
                ' id stays 0 and no record is loaded.
                idVulnerabilidad = CInt(Request.Params("IdVulnerabilidad"))
                CargarVulnerabilidad(idVulnerabilidad)

            End If
            'Obteniendo IdEmpresa por QueryString
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If

            ' The code field is hidden when a threat study id is passed, but AgregarVulnerabilidad
            ' still saves txtCodigo.Text, which keeps whatever CargarVulnerabilidad put there.
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = CInt(Request.Params("IdEstudioAmenaza"))
                Me.lblCodigo.Visible = False
                Me.txtCodigo.Visible = False
            End If
            ' Missing ids are written as "0" rather than left empty, so after the first load these
            ' labels hold numbers. IdEstudio is stored as given, and it is empty when it is
            ' absent.
            Me.lblIdVulnerabilidad.Text = CType(idVulnerabilidad, String)
            Me.lblIdEmpresa.Text = CType(idEmpresa, String)
            Me.lblIdEstudioAmenaza.Text = CType(idEstudioAmenaza, String)
            Me.lblIdEstudio.Text = CType(Request("IdEstudio"), String)
            Permisos()
        End If
        ' Runs on every request, so the click handlers that follow see the ids captured on the
        ' first load.
        If Not Me.lblIdVulnerabilidad.Text = "" Then
            idVulnerabilidad = CInt(Me.lblIdVulnerabilidad.Text)
        End If
        If Not Me.lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Not Me.lblIdEstudioAmenaza.Text = "" Then
            idEstudioAmenaza = CInt(Me.lblIdEstudioAmenaza.Text)
        End If

    End Sub

    'Permisos de los usuarios
    Private Sub Permisos()
        Dim sesionActual As Sesion = CType(Me.Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 13 leaves both buttons enabled. Profile 6 disables both. Profile 3 enables them
        ' only when an IdEstudio was supplied. Any other profile leaves the buttons as the markup
        ' defines them.
        Select Case sesionActual.IdPerfil
            Case 13
            Case 6
                'Lectura
                Me.btnAgregar.Enabled = False
                Me.btnCancelar.Enabled = False
            Case 3
                Me.btnAgregar.Enabled = Not (Me.lblIdEstudio.Text = "")
                Me.btnCancelar.Enabled = Not (Me.lblIdEstudio.Text = "")
        End Select

    End Sub

    'Cargar Nombre Empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the first row of the result, so the company must exist or the indexer throws.
        Me.lblNombreEmpresa.Text = dsEmp.tblEmpresa(0).nombreEmpresa
    End Sub

    'Cargar Vulnerabilidades
    Private Sub CargarVulnerabilidad(ByVal IdVulnerabilidad As Integer)
        Dim configuracionElemento As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim ds As DsVulnerabilidad = configuracionElemento.CargarVulnerabilidad(IdVulnerabilidad)

        Me.txtDescripcionVulnerabilidad.Text = ds.TblVulnerabilidad(0).descripcionVulnerabilidad
        ' For each nullable column, the null flag picks an empty string or the stored value. Any
        ' exception here is caught and ignored, so fields that are already filled stay as they
        ' are.
        Try
            If ds.TblVulnerabilidad(0).IsdetalleVulnerabilidadNull Then
                Me.txtDetalleVulnerabilidad.Text = ""
            End If

            If Not ds.TblVulnerabilidad(0).IsdetalleVulnerabilidadNull Then
                Me.txtDetalleVulnerabilidad.Text = ds.TblVulnerabilidad(0).detalleVulnerabilidad
            End If
            If ds.TblVulnerabilidad(0).IscodigoNull Then
                Me.txtCodigo.Text = ""
            End If
            If Not ds.TblVulnerabilidad(0).IscodigoNull Then
                Me.txtCodigo.Text = ds.TblVulnerabilidad(0).codigo
            End If
        Catch ex As Exception

        End Try

    End Sub

    'Boton Agregar
    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        If Me.Page.IsValid Then
            AgregarVulnerabilidad()
        End If
    End Sub

    Private Sub AgregarVulnerabilidad()
        ' Builds a fresh dataset with one new row and fills it from the form, not from the record
        ' loaded earlier.
        Dim ds As New DsVulnerabilidad
        ds.TblVulnerabilidad.AddTblVulnerabilidadRow(ds.TblVulnerabilidad.NewTblVulnerabilidadRow)

        ' Because Page_Load stores "0" when no IdVulnerabilidad is given, a new record normally
        ' reaches the service with id 0 through the label as well.
        If Not Me.lblIdVulnerabilidad.Text = "" Then
            ds.TblVulnerabilidad(0).idVulnerabilidad = CInt(Me.lblIdVulnerabilidad.Text)
        Else
            ds.TblVulnerabilidad(0).idVulnerabilidad = 0
        End If

        ds.TblVulnerabilidad(0).idEmpresa = CInt(Me.lblIdEmpresa.Text)
        ds.TblVulnerabilidad(0).descripcionVulnerabilidad = Me.txtDescripcionVulnerabilidad.Text
        ds.TblVulnerabilidad(0).detalleVulnerabilidad = Me.txtDetalleVulnerabilidad.Text
        ds.TblVulnerabilidad(0).codigo = Me.txtCodigo.Text


        Dim configuracionElemento As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Try
            ' On success, the buttons switch to the post-save set. On ExceptionLogicaNegocio, the
            ' errors are listed and saving stays available. Other exceptions are not caught here.
            configuracionElemento.GuardarVulnerabilidad(ds)
            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnAgregar.Visible = False
            Me.btnAdicionarOtraVulnerabilidad.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnAgregar.Visible = True
            Me.btnAdicionarOtraVulnerabilidad.Visible = False
        End Try
    End Sub

    'Boton Adicionar Otra Vulnerabilidad 
    Protected Sub btnAdicionarOtraVulnerabilidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraVulnerabilidad.Click
        If Not Me.lblIdEstudioAmenaza.Text = "" Then
            If Not Me.lblIdEstudioAmenaza.Text = "0" Then
                Response.Redirect("EditarVulnerabilidad.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudioAmenaza=" & CType(idEstudioAmenaza, String) & "&IdEstudio=" & Me.lblIdEstudio.Text)
            End If
        End If
        Response.Redirect("EditarVulnerabilidad.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    'Boton Cancelar 
    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the page whose address was stored in session under "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))

    End Sub

    'Boton Volver 
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Same branching as the "add another" handler, but it targets the vulnerability list.
        If Not Me.lblIdEstudioAmenaza.Text = "" Then
            If Not Me.lblIdEstudioAmenaza.Text = "0" Then
                Response.Redirect("ListarVulnerabilidades.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudioAmenaza=" & CType(idEstudioAmenaza, String) & "&IdEstudio=" & Me.lblIdEstudio.Text)
            End If
        End If
        Response.Redirect("ListarVulnerabilidades.aspx?IdEmpresa=" & CType(idEmpresa, String) & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    Protected Sub cvDetalleVulnerabilidad_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleVulnerabilidad.ServerValidate
        ' Checks the detail length against the text box MaxLength and rewrites the message each
        ' time, so a MaxLength of 500 puts 500 into the localized text.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDetalleVulnerabilidad.MaxLength)
        Me.cvDetalleVulnerabilidad.Text = (String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDetalleVulnerabilidad.MaxLength))
    End Sub
End Class
