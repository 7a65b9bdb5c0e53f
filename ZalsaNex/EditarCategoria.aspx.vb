Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Lets a user create or edit one risk category for a company, optionally within a study, and save
''' it through the configuration service. Page_Load reads IdCategoria, IdEmpresa and IdEstudio from
''' the query string only on the first request. It copies them into hidden labels, then rebuilds the
''' integer fields from those labels on every request. CargarCategoria fills the form for an
''' existing category, and AgregarCategoria turns the form back into a one-row DsCategoriaRiesgo for
''' GuardarCategoria. The button handlers then redirect using the restored ids.
''' </summary>
Public Class EditarCategoria
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on each request; Page_Load refills them from lblIdCategoria,
    ''' lblIdEmpresa and lblIdEstudio, so the labels, not these fields, carry the ids across
    ''' postbacks.
    ''' </summary>
    Dim idEmpresa, idCategoria, idEstudio As Integer


    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' ** SI EL IDCATEGORIA VIENE EN BLANCO ES PORQUE ESTA AGREGANDO UNA CATEGORIA NUEVA DESDE AGREGARCATEGORIA
            If Not IsNothing(Request.Params("IdCategoria")) Then
                ' Without IdCategoria the form stays empty and a save creates a new category,
                ' because AgregarCategoria then sends id 0.
                idCategoria = CType(Request.Params("IdCategoria"), Integer)
                CargarCategoria(idCategoria)
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
                CargarComboModRiesgo(idEmpresa)
            End If

            ' When a study is given, the company is taken from the study's record instead of from
            ' IdEmpresa. The name and modality list are reloaded for that company, and the code
            ' field and modality-list button are hidden.
            If Not IsNothing(Request.Params("IdEstudio")) Then
                idEstudio = CInt(Request.Params("IdEstudio"))
                lblIdEmpresa.Text = CStr(obtenerDatosEmpresa(idEstudio))
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
                CargarComboModRiesgo(CInt(lblIdEmpresa.Text))
                btnListarModRiesgo.Visible = False
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            lblIdCategoria.Text = Request.Params("IdCategoria")
            lblIdEstudio.Text = Request("IdEstudio")
            ' Only without a study does IdEmpresa fill the label; with a study,
            ' obtenerDatosEmpresa has already written the study's company there.
            If lblIdEstudio.Text = "" Then
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            Permisos()
        End If
        ' Runs on postbacks as well, restoring the ids that the button handlers need from the
        ' labels.
        If lblIdCategoria.Text <> "" Then
            idCategoria = CInt(lblIdCategoria.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        btnListarModRiesgo.Enabled = True

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
            btnListarModRiesgo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Only two profiles change the buttons. Externo can never save, add another or cancel, and
    ''' Analista can do so only when the page belongs to a study. Every other profile keeps the
    ''' buttons as the markup sets them.
    ''' </summary>
    Private Sub Permisos()
        Dim UsrSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim perfil As Integer = UsrSesion.IdPerfil
        Select Case perfil
            Case EnumPerfil.Externo
                btnAdicionarOtraCategoria.Enabled = False
                btnAgregarCategoria.Enabled = False
                btnCancelar.Enabled = False
            Case EnumPerfil.Analista
                btnAdicionarOtraCategoria.Enabled = Not lblIdEstudio.Text = ""
                btnAgregarCategoria.Enabled = Not lblIdEstudio.Text = ""
                btnCancelar.Enabled = Not lblIdEstudio.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Loads the study and takes the company id from its first row, storing it in lblIdEmpresa as a
    ''' side effect and returning that text.
    ''' </summary>
    Private Function obtenerDatosEmpresa(ByVal idEstudio As Integer)
        Dim sgr As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio = sgr.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = CStr(dsEstudio.TblEstudio(0).idEmpresa)
        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' Fills the form from the first row of the loaded category and returns its modality id, which
    ''' the caller in Page_Load discards.
    ''' </summary>
    Private Function CargarCategoria(ByVal IdCategoria As Integer) As Integer
        Dim config As Configuracion.IConfiguracionElementoSGR = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsCategoria As DsCategoriaRiesgo = config.CargarCategoria(IdCategoria)
        txtDescripcionCategoria.Text = dsCategoria.TblCategoriaRiesgo(0).descripcionCategoria
        txtDetalleCategoria.Text = dsCategoria.TblCategoriaRiesgo(0).detalleCategoria
        Try
            ' A category already tied to a modality shows the modality as fixed text, and the
            ' dropdown is hidden. Its id is kept in lblIdModRiesgo so AgregarCategoria can send it
            ' back unchanged.
            If dsCategoria.TblCategoriaRiesgo(0).idModRiesgo <> 0 Then
                drpModRiesgo.Visible = False
                lblNombreModRiesgo.Visible = True
                lblNombreModRiesgo.Text = dsCategoria.TblCategoriaRiesgo(0).nombreModalidad
                lblIdModRiesgo.Text = CStr(dsCategoria.TblCategoriaRiesgo(0).idModRiesgo)
            Else
                drpModRiesgo.Visible = True
            End If

            ' Code, provision and saldoProvision are copied only when not null. Otherwise the
            ' controls keep their current text, and AgregarCategoria later sends blank provision
            ' values as 0.
            If dsCategoria.TblCategoriaRiesgo(0).IscodigoNull = False Then
                txtCodigo.Text = dsCategoria.TblCategoriaRiesgo(0).codigo
            End If
            If dsCategoria.TblCategoriaRiesgo(0).IsprovisionNull = False Then
                lblProvision.Text = CStr(dsCategoria.TblCategoriaRiesgo(0).provision)
            End If
            If dsCategoria.TblCategoriaRiesgo(0).IssaldoProvisionNull = False Then
                lblSaldoProvision.Text = CStr(dsCategoria.TblCategoriaRiesgo(0).saldoProvision)
            End If

        Catch ex As Exception

        End Try


        Return dsCategoria.TblCategoriaRiesgo(0).idModRiesgo
    End Function

    Protected Sub btnAgregarCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarCategoria.Click
        If Page.IsValid Then
            AgregarCategoria()
        End If
    End Sub

    ''' <summary>
    ''' Builds a single-row dataset from the form, saves it, and returns the saved category id, or 0
    ''' when the business layer rejects it.
    ''' </summary>
    Private Function AgregarCategoria() As Integer
        Dim UsrSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = UsrSesion.IdUsuario
        Dim dsCategoria As New DsCategoriaRiesgo
        Dim nCategoria As Configuracion.IConfiguracionElementoSGR
        dsCategoria.TblCategoriaRiesgo.AddTblCategoriaRiesgoRow(dsCategoria.TblCategoriaRiesgo.NewTblCategoriaRiesgoRow)

        If lblIdCategoria.Text <> "" Then
            dsCategoria.TblCategoriaRiesgo(0).idCategoriaRiesgo = CInt(lblIdCategoria.Text)
            If lblIdModRiesgo.Text.Trim <> "" Then
                dsCategoria.TblCategoriaRiesgo(0).idModRiesgo = CInt(lblIdModRiesgo.Text)
            End If
        Else
            ' An id of 0 marks the row as a new category for GuardarCategoria.
            dsCategoria.TblCategoriaRiesgo(0).idCategoriaRiesgo = 0
        End If

        ' The dropdown overrides the modality only while visible, that is, for new or unlinked
        ' categories. An empty selected value saves modality 0.
        If drpModRiesgo.Visible AndAlso drpModRiesgo.SelectedIndex > -1 Then
            If drpModRiesgo.SelectedValue.Trim <> "" Then
                dsCategoria.TblCategoriaRiesgo(0).idModRiesgo = CInt(drpModRiesgo.SelectedValue)
            Else
                dsCategoria.TblCategoriaRiesgo(0).idModRiesgo = 0
            End If

        End If
        dsCategoria.TblCategoriaRiesgo(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsCategoria.TblCategoriaRiesgo(0).descripcionCategoria = txtDescripcionCategoria.Text
        dsCategoria.TblCategoriaRiesgo(0).detalleCategoria = txtDetalleCategoria.Text
        dsCategoria.TblCategoriaRiesgo(0).codigo = txtCodigo.Text
        ' Provision values are never typed by the user; they only round-trip what CargarCategoria
        ' put in the labels. For example, a label holding "1500.50" is saved as 1500.50D, while a
        ' blank one is saved as 0.
        If lblProvision.Text.Trim <> "" Then
            dsCategoria.TblCategoriaRiesgo(0).provision = CDec(lblProvision.Text)
        Else
            dsCategoria.TblCategoriaRiesgo(0).provision = 0
        End If
        If lblSaldoProvision.Text.Trim <> "" Then
            dsCategoria.TblCategoriaRiesgo(0).saldoProvision = CDec(lblSaldoProvision.Text)
        Else
            dsCategoria.TblCategoriaRiesgo(0).saldoProvision = 0
        End If

        dsCategoria.TblCategoriaRiesgo(0).idUsuario = idUsuario

        'Guardar módulo
        nCategoria = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Try

            WebCambios.LlenarDatosAuditoria(dsCategoria)


            ' On success the save button is swapped for add-another and back, so the same form is
            ' not submitted twice.
            idCategoria = nCategoria.GuardarCategoria(dsCategoria)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnAgregarCategoria.Visible = False
            btnAdicionarOtraCategoria.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
            Return idCategoria
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarCategoria.Visible = True
            btnAdicionarOtraCategoria.Visible = False
            Return 0
        End Try

    End Function


    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim nEmpresa As Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = nEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Reloads this page without IdCategoria to start a blank category. A one-argument
    ''' Response.Redirect ends the response, so the second redirect is reached only when there is no
    ''' study.
    ''' </summary>
    Protected Sub btnAdicionarOtraCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraCategoria.Click
        If lblIdEstudio.Text <> "" Then
            Response.Redirect("EditarCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("EditarCategoria.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to whatever page URL was stored in the session under "paginaVolver".
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' As with add-another, the study id is kept in the list URL only when the page belongs to
        ' a study.
        If lblIdEstudio.Text <> "" Then
            Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("ListarCategorias.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Rejects detail text longer than the textbox MaxLength, showing the limit in the localized
    ''' message. For example, with MaxLength 500, a 501-character text fails.
    ''' </summary>
    Protected Sub cvDetalleCategoria_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleCategoria.ServerValidate
        Dim largo As Integer = args.Value.Length
        If largo > txtDetalleCategoria.MaxLength Then
            args.IsValid = False
            cvDetalleCategoria.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtDetalleCategoria.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Binds the company's modalities as name/id pairs, then passes the bound dropdown to
    ''' WebCambios.adicionaVacioADropDown.
    ''' </summary>
    Private Sub CargarComboModRiesgo(ByVal idEmpresa As Integer)
        Dim ConfiguracionModelo As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsModelo As Com.Alvozo.LogicaNegocio.DsModRiesgo = ConfiguracionModelo.ConsultarModRiesgos(idEmpresa)
        Me.drpModRiesgo.DataSource = dsModelo
        Me.drpModRiesgo.DataTextField = dsModelo.TblModRiesgo.nombreModalidadColumn.ColumnName
        Me.drpModRiesgo.DataValueField = dsModelo.TblModRiesgo.idModRiesgoColumn.ColumnName
        Me.drpModRiesgo.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpModRiesgo)
    End Sub

    ''' <summary>
    ''' Saves first when both description and detail are filled, so the modality list can open for
    ''' that category. If the save returns, say, 57, the redirect is
    ''' ListarModelosRiesgo.aspx?IdEmpresa=3&amp;IdCategoria=57. If it returns 0, or either field is
    ''' empty, control falls through to the company-only list.
    ''' </summary>
    Protected Sub btnListarModRiesgo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListarModRiesgo.Click
        If txtDetalleCategoria.Text <> "" And txtDescripcionCategoria.Text <> "" Then
            idCategoria = AgregarCategoria()
            lblIdCategoria.Text = CStr(idCategoria)
            If lblIdCategoria.Text <> "" AndAlso lblIdCategoria.Text <> "0" Then
                Response.Redirect("ListarModelosRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdCategoria=" & idCategoria)
            End If
        End If
        Response.Redirect("ListarModelosRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
