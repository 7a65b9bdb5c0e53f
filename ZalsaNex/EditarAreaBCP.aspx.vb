Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class EditarAreaBCP
    Inherits BasePage

    ''' <summary>
    ''' Not kept between requests; Page_Load restores this and idArea from the id labels at the end
    ''' of every load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idArea As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdArea")) Then
                idArea = Request.Params("IdArea")
                ' At this point idEmpresa has not been read yet; the zones are bound again once
                ' the company id is known.
                CargarComboZona()
                CargarArea(idArea)
                lblIdArea.Text = idArea
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Request("IdEmpresa"))
                CargarComboZona()
                lblIdEmpresa.Text = idEmpresa
            End If
        End If

        ' Runs on postbacks too, so the ids written into the labels on first load are available to
        ' the click handlers.
        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsE As DsEmpresa = configEmpresa.CargarEmpresa(codigoEmpresa)
        ' Reads the first returned row, so the company id must match an existing company.
        lblNombreEmpresa.Text = dsE.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarArea(ByVal codigoArea As Integer)
        'No se selecciona el tipo de area, pero se debe ocultar los controles
        rblTipoArea.Visible = False
        rfvTipoArea.Visible = False
        Dim dsArea As DsAreaOrganizacional
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim strInterna As String

        dsArea = configEmpresa.CargarAreaOrganizacional(codigoArea)
        'Valores 
        strInterna = "True"
        'Cargar el tipo de area
        If dsArea.TblAreaOrganizacional.Item(0).interna = strInterna Then
            lblTipoAreaNombre.Text = String.Format(GetLocalResourceObject("lblInterna"))
        Else
            lblTipoAreaNombre.Text = String.Format(GetLocalResourceObject("lblExterna"))
        End If
        lblTipoAreaNombre.Visible = True

        'Carga Nombre y descripcion
        txtNombreArea.Text = dsArea.TblAreaOrganizacional.Item(0).nombreArea
        txtDescripcionArea.Text = dsArea.TblAreaOrganizacional.Item(0).descripcionArea
        'Carga el codigo
        If Not dsArea.TblAreaOrganizacional(0).IscodigoNull Then
            txtCodigo.Text = dsArea.TblAreaOrganizacional(0).codigo
            ' Once an area has a code it is shown read-only and cannot be changed from this page.
            txtCodigo.Enabled = False
        End If
        'Carga si tiene oficinas
        If dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = Boolean.TrueString Then
            ' The label holds the text "True" or "False", and AgregarArea compares it with the
            ' string "True" to recover the flag on save.
            lblTieneOficinas.Text = True
            'Selecciono que tiene oficinas y no requiero elegir si se crea o no la oficina principal
            lblTieneOficina.Visible = True
            rblTieneOficinas.Visible = False
            rfvSeleccionTieneOficina.Enabled = False
        Else
            lblTieneOficinas.Text = False
            lblTieneOficina.Visible = False
            rblTieneOficinas.Visible = True
            rfvSeleccionTieneOficina.Enabled = True
        End If
    End Sub

    Private Sub CargarComboZona()
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Filters zones by the current idEmpresa field, so that field must be set before this
        ' call.
        Dim dsZona As DsZonaGeografica = configEmpresa.ConsultarZonas(idEmpresa)
        drpZona.DataSource = dsZona
        drpZona.DataTextField = dsZona.TblZonaGeografica.nombreZonaColumn.ColumnName
        drpZona.DataValueField = dsZona.TblZonaGeografica.idZonaColumn.ColumnName
        drpZona.DataBind()
        WebCambios.adicionaVacioADropDown(drpZona)
    End Sub

    Protected Sub btnAgregarArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarArea.Click
        If Page.IsValid Then
            ' A failed save returns Nothing, which becomes 0 for an Integer.
            idArea = AgregarArea()
        End If
    End Sub

    Private Function AgregarArea() As Integer
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        Dim IdUsuario As Integer = datosSesion.IdUsuario
        Dim strInterna As String = "True"
        Dim dsArea As New DsAreaOrganizacional
        Dim configEmpresa As IConfiguracionEmpresa
        'Añadir datos
        dsArea.TblAreaOrganizacional.AddTblAreaOrganizacionalRow(dsArea.TblAreaOrganizacional.NewTblAreaOrganizacionalRow)
        'Colocar el idArea en caso de no ser 0
        If lblIdArea.Text <> "" Then

            dsArea.TblAreaOrganizacional.Item(0).idArea = lblIdArea.Text
            'Verificar tipo de area y tiene oficinas
            If lblTipoAreaNombre.Text = GetLocalResourceObject("lblInterna") Then
                dsArea.TblAreaOrganizacional.Item(0).interna = True
            Else
                dsArea.TblAreaOrganizacional.Item(0).interna = False
            End If
            ' A stored "True" wins; otherwise the radio list decides, and with neither the flag is
            ' left unset on the row.
            If lblTieneOficinas.Text = strInterna Then
                dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = True
            ElseIf rblTieneOficinas.SelectedIndex > -1 Then
                If rblTieneOficinas.SelectedValue = strInterna Then
                    dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = True
                Else
                    dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = False
                End If
            End If
        Else
            ' Uses 0 as the id of an area that has not been saved yet.
            dsArea.TblAreaOrganizacional.Item(0).idArea = 0
            If rblTipoArea.SelectedIndex > -1 Then
                If rblTipoArea.SelectedValue = strInterna Then
                    dsArea.TblAreaOrganizacional.Item(0).interna = True
                Else
                    dsArea.TblAreaOrganizacional.Item(0).interna = False
                End If
            End If
            If rblTieneOficinas.SelectedIndex > -1 Then
                If rblTieneOficinas.SelectedValue = strInterna Then
                    dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = True
                Else
                    dsArea.TblAreaOrganizacional.Item(0).tieneOficinas = False
                    ' A zone is recorded only for a new area without offices, the same case in
                    ' which rblTieneOficinas_SelectedIndexChanged shows the zone row; a blank
                    ' selection becomes zone 0.
                    If drpZona.SelectedIndex > -1 Then
                        If drpZona.SelectedValue.Trim <> "" Then
                            dsArea.TblAreaOrganizacional.Item(0).idZona = drpZona.SelectedValue
                        Else
                            dsArea.TblAreaOrganizacional.Item(0).idZona = 0
                        End If
                    End If
                End If
            End If

        End If

        ' The label text is converted to an Integer, so the company id must have been supplied on
        ' first load.
        dsArea.TblAreaOrganizacional.Item(0).idEmpresa = lblIdEmpresa.Text
        dsArea.TblAreaOrganizacional.Item(0).nombreArea = txtNombreArea.Text
        dsArea.TblAreaOrganizacional.Item(0).descripcionArea = txtDescripcionArea.Text
        dsArea.TblAreaOrganizacional.Item(0).codigo = txtCodigo.Text
        dsArea.TblAreaOrganizacional.Item(0).idUsuario = IdUsuario

        configEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Try
            idArea = configEmpresa.GuardarAreaOrganizacional(dsArea)
            ' Storing the new id means a later save from this page takes the edit branch instead
            ' of creating a duplicate area.
            lblIdArea.Text = idArea
            'Mostrar mensaje de exito
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarArea.Visible = False
            btnAdicionarOtraArea.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
            Return idArea
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarArea.Visible = True
            btnAdicionarOtraArea.Visible = False
            ' Errors leave the add button visible so the user can correct the form and retry.
            Return Nothing
        End Try
    End Function

    Protected Sub btnAdicionarOtraArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraArea.Click
        ' Passes only the company id, so the page reopens as an empty create form for the same
        ' company.
        Response.Redirect("EditarAreaBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The target is whatever page address was last stored under this session key.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvDescripcionArea_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionArea.ServerValidate
        ' Checks the description length against the textbox MaxLength; the message is rebuilt with
        ' that limit on each validation.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescripcionArea.MaxLength)
        Me.cvDescripcionArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDescripcionArea.MaxLength)
    End Sub

    Protected Sub rblTieneOficinas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblTieneOficinas.SelectedIndexChanged
        'Si tiene oficinas no se elige zona para la oficina principal
        If rblTieneOficinas.SelectedValue Then
            trZona.Visible = False
            rfvSeleccionZona.Enabled = False
        ElseIf lblIdArea.Text = "" Then
            trZona.Visible = True
            rfvSeleccionZona.Enabled = True
        End If
    End Sub
End Class
