Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>
''' Page for creating or editing one loss range of a company, tied to the impact type given in the
''' query string.
''' </summary>
Public Class EditarRangoPerdida
    Inherits BasePage

    ''' <summary>
    ''' Not kept between requests; Page_Load rebuilds it from lblIdMetodo, whose text survives
    ''' postbacks through view state, so btnVolver_Click can send it back to the list.
    ''' </summary>
    Dim idMetodo As Integer
    Public idTipoImpacto As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False


        ' Read on every request, including postbacks, and before CargarRango and
        ' CargarNombreTipoImpacto run, because both depend on it.
        idTipoImpacto = Request("idTipoImpacto")

        If Not Page.IsPostBack Then

            ' Only on first load: with an IdRango in the query, the stored range fills the form;
            ' without one, the fields keep their markup defaults.
            If Not IsNothing(Request.Params("IdRango")) Then
                CargarRango(Request.Params("IdRango"))

            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                ' The function returns the company's method id rather than a name, and stores it
                ' in a label so later postbacks can recover it.
                lblIdMetodo.Text = CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            CargarNombreTipoImpacto()
            Permisos()

        End If


        ' Runs on postbacks as well; if the label is empty, idMetodo stays 0.
        If (lblIdMetodo.Text <> "") Then
            idMetodo = lblIdMetodo.Text
        End If


    End Sub

    Private Sub Permisos()
        Dim sesion As Sesion
        sesion = Session.Item(WebCambios.DATOS_SESION)

        ' Profile 13 changes nothing; profiles 3 and 6 get the add and cancel buttons disabled;
        ' every other profile keeps the markup state.
        Select Case sesion.IdPerfil
            Case 13
            Case 3, 6
                btnAgregarRango.Enabled = False
                btnCancelar.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Reads only the first company row: it shows that row's name as a side effect and returns its
    ''' idMetodo.
    ''' </summary>
    Private Function CargarNombreEmpresa(ByVal IdEmpresa As Integer) As Integer

        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dataset As DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dataset.tblEmpresa.Item(0).nombreEmpresa
        Return dataset.tblEmpresa.Item(0).idMetodo

    End Function

    Protected Sub btnAgregarRango_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarRango.Click

        If Page.IsValid Then
            AgregarRango()
        End If
        ' Runs whether or not validation passed, so after any click the user can only go back to
        ' the list.
        btnCancelar.Visible = False
        btnVolver.Visible = True

    End Sub

    Private Sub AgregarRango()


        Dim dsRangoPerdida As New DsRangoPerdida
        ' One fresh row is added so that index 0 below refers to it.
        dsRangoPerdida.TblRangoPerdida.AddTblRangoPerdidaRow(dsRangoPerdida.TblRangoPerdida.NewTblRangoPerdidaRow)

        lblIdRangoPerdida.Text = Request.Params("IdRango")

        ' An IdRango in the query makes the saved row carry that id and hides the add button;
        ' without one the id is 0.
        If (lblIdRangoPerdida.Text <> "") Then
            dsRangoPerdida.TblRangoPerdida(0).idRango = lblIdRangoPerdida.Text
            btnAgregarRango.Visible = False
        Else
            dsRangoPerdida.TblRangoPerdida(0).idRango = 0
        End If

        lblIdEmpresa.Text = Request("IdEmpresa")
        dsRangoPerdida.TblRangoPerdida(0).idEmpresa = lblIdEmpresa.Text
        dsRangoPerdida.TblRangoPerdida(0).valorInicial = txtValorInicial.Text
        dsRangoPerdida.TblRangoPerdida(0).valorFinal = txtValorFinal.Text

        ' The impact id and value come from labels that CargarRango filled on first load and that
        ' view state carried to this postback.
        dsRangoPerdida.TblRangoPerdida(0).idImpacto = lblIdImpacto.Text
        dsRangoPerdida.TblRangoPerdida(0).valorImpacto = CInt(lblValorImpacto.Text)
        dsRangoPerdida.TblRangoPerdida(0).descripcion = txtDescripcion.Text
        dsRangoPerdida.TblRangoPerdida(0).idTipoImpacto = idTipoImpacto

        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Try
            ConfiguracionElementoSGR.GuardarRango(dsRangoPerdida)
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarRango.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarRango.Visible = True
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Dim idEmpresa As Integer
        idEmpresa = Request("IdEmpresa")
        ' Returns to the list with the company, method and impact type, so it opens with the same
        ' filters.
        Response.Redirect("ListarRangosPerdida.aspx?IdEmpresa=" & idEmpresa & _
                               "&IdMetodo=" & idMetodo & _
                               "&idTipoImpacto=" & idTipoImpacto)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        ' Goes back to whatever page address an earlier page stored under paginaVolver in the
        ' session.
        Response.Redirect(Session("paginaVolver"))

    End Sub

    Private Sub CargarRango(ByVal IdRango As Integer)

        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRango As DsRangoPerdida
        dsRango = ConfiguracionElementoSGR.CargarRango(IdRango)

        lblValorImpactoNombre.Text = ":  " & dsRango.TblRangoPerdida.Item(0).texto
        lblIdImpacto.Text = dsRango.TblRangoPerdida.Item(0).idImpacto
        lblValorImpacto.Text = dsRango.TblRangoPerdida.Item(0).valorImpacto
        txtDescripcion.Text = dsRango.TblRangoPerdida.Item(0).descripcion

        txtValorInicial.Text = dsRango.TblRangoPerdida.Item(0).valorInicial
        txtValorFinal.Text = dsRango.TblRangoPerdida.Item(0).valorFinal

        lblIdRangoPerdida.Text = dsRango.TblRangoPerdida.Item(0).idRango

        ' The initial and final values, their labels and validators are used only for impact type
        ' 1; a disabled validator is skipped, so it cannot make Page.IsValid false.
        txtValorInicial.Visible = idTipoImpacto = 1
        txtValorFinal.Visible = idTipoImpacto = 1
        lblValorInicial.Visible = idTipoImpacto = 1
        lblValorFinal.Visible = idTipoImpacto = 1
        cvValorInicial.Enabled = idTipoImpacto = 1
        cvValorFinal.Enabled = idTipoImpacto = 1
        lblMillon.Visible = idTipoImpacto = 1


    End Sub

    Protected Sub cvValorInicial_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorInicial.ServerValidate
        ' Validity depends only on DecimalEsValido; the error text is set every time, whatever the
        ' result.
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        cvValorInicial.Text = String.Format(Me.GetLocalResourceObject("lblValInicialNoValido"))
    End Sub

    Protected Sub cvValorFinal_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorFinal.ServerValidate
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        cvValorFinal.Text = String.Format(Me.GetLocalResourceObject("lblValFinalNoValido"))
    End Sub

    Private Sub CargarNombreTipoImpacto()

        ' Reads the first row of the first table returned for the current impact type and shows
        ' its descripcion column.
        Dim daoTipoImpacto As New DaoTipoImpacto
        Dim dsTipoImpacto As DataSet
        dsTipoImpacto = daoTipoImpacto.ConsultarTipoImpactoPorId(idTipoImpacto)
        lblNombreTipoImpacto.Text = dsTipoImpacto.Tables(0).Rows(0).Item("descripcion")
    End Sub
End Class
