Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports ZalsaNex.Comunes

Partial Public Class EditarActivoRERO
    Inherits BasePage

    ''' <summary>
    ''' Rebuilt on every request from the hidden labels in Page_Load, because field values do not
    ''' survive between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer

    ''' <summary>
    ''' On the first load, the query-string ids go into labels, which carry them across postbacks.
    ''' Every request then reads the labels back into the fields, so click handlers such as
    ''' btnVolver_Click can use them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request and is only shown again by AgregarActivo
        ' when saving fails.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = CInt(Request("IdEventoOperativo"))
                lblIdEventoOperativo.Text = Request("IdEventoOperativo")
            End If

        End If

        ' This runs on postbacks too, which are the requests where the fields would otherwise
        ' still be zero.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If


    End Sub

    ''' <summary>
    ''' Gets the company configuration service from the service locator and shows the name from the
    ''' first row of tblEmpresa, so the dataset must contain at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim configuracionEmpresaLN As Configuracion.IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa

        DsEmpresa = configuracionEmpresaLN.CargarEmpresa(idEmpresaConsulta)

        lblNombreEmpresa.Text = DsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub btnAgregarActivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarActivo.Click

        ' The two custom validators below must both pass before the asset is saved.
        If Page.IsValid Then
            AgregarActivo()
        End If

    End Sub

    Protected Sub cvDescripcionActivo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionActivo.ServerValidate
        ' The message is set whatever the result, so it is ready if the validator fails. For
        ' example, with MaxLength 200 it shows the resource text formatted with 200.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescripcionActivo.MaxLength)
        Me.cvDescripcionActivo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), Me.txtDescripcionActivo.MaxLength)
    End Sub

    Protected Sub cvValorActivo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorActivo.ServerValidate
        ' The text is checked here so that the later CDec conversion in AgregarActivo does not
        ' fail on malformed input.
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        Me.cvValorActivo.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValorNoValido"), Me.txtValor.Text)
    End Sub


    ''' <summary>
    ''' Builds a dataset with a single asset row (index 0) from the form and the label-held ids,
    ''' then sends it to the RERO service to be saved.
    ''' </summary>
    Protected Sub AgregarActivo()
        Dim lnDsActivoImpactadoDT As New DsActivoImpactado()
        lnDsActivoImpactadoDT.TblActivoImpactado.AddTblActivoImpactadoRow(lnDsActivoImpactadoDT.TblActivoImpactado.NewTblActivoImpactadoRow)

        lnDsActivoImpactadoDT.TblActivoImpactado(0).idActivo = 0
        lnDsActivoImpactadoDT.TblActivoImpactado(0).idEmpresa = CInt(lblIdEmpresa.Text)
        lnDsActivoImpactadoDT.TblActivoImpactado(0).descripcionActivo = txtDescripcionActivo.Text
        lnDsActivoImpactadoDT.TblActivoImpactado(0).valorActivo = CDec(txtValor.Text)
        lnDsActivoImpactadoDT.TblActivoImpactado(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        Dim reroLN As IRero = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)

        ' On success, the add and cancel buttons give way to the back button. A business-logic
        ' exception shows its errors and leaves adding available, while any other exception is not
        ' caught here.
        Try
            reroLN.GuardarActivoRero(lnDsActivoImpactadoDT)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnAgregarActivo.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarActivo.Visible = True
            btnVolver.Visible = True
        End Try

    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Sends the user to the page stored under the session key "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Relies on the ids that Page_Load restored from the labels for this postback.
        Response.Redirect("SeleccionActivosAsociadosAEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub
End Class
