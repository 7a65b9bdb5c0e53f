Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class EditarCostoControles
    Inherits BasePage

#Region "Declaración de Constantes y Variables"
    Dim idFactorCostoControl As Integer
    Dim idEmpresa As Integer

#End Region
    ''' <summary>
    ''' Runs on every request. On the first request it reads the ids from the query string, loads
    ''' the cost and company data and copies each id into a label. On every request, postbacks
    ''' included, it then reloads both fields from those labels, because page fields start fresh
    ''' each request and the handlers below use them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden by default on each request. It is shown again only when a
        ' save fails with a business exception.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdfactorCostoControl")) Then
                ' The query value is converted implicitly to Integer, so a value that isn't
                ' numeric makes the conversion fail.
                idFactorCostoControl = Request("IdfactorCostoControl")
                CargarCosto(idFactorCostoControl)
                lblIdFactorCostoControl.Text = idFactorCostoControl
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
        End If
        ' Label text survives postbacks through view state, which makes the labels the lasting
        ' store for the two ids.
        If lblIdFactorCostoControl.Text <> "" Then
            idFactorCostoControl = lblIdFactorCostoControl.Text

        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
    End Sub


    Protected Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa
        datosEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of the returned company table is read. At least one row must come
        ' back, or indexing fails.
        lblNomEmpresa.Text = datosEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub CargarCosto(ByVal idFactorCostoControl As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        configuracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim datosCostoControl As DsCostoControl
        datosCostoControl = configuracionElementoSGR.CargarDatosCostoControl(idFactorCostoControl)
        ' The meaning text is shown with a ": " prefix. The two bounds are copied into the
        ' editable text boxes.
        lblSignificadoCosto.Text = ":  " + datosCostoControl.TblCostoControl.Item(0).significadoCosto
        txtValorInicial.Text = datosCostoControl.TblCostoControl.Item(0).valorInicial
        txtValorFinal.Text = datosCostoControl.TblCostoControl.Item(0).valorFinal

    End Sub
    Protected Sub cvValorInicial_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorInicial.ServerValidate
        ' The server-side check delegates entirely to WebCambios.DecimalEsValido. On failure, the
        ' message comes from the global "Idioma" resources.
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        If Not args.IsValid Then
            cvValorInicial.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValorInicialNoValido"), String))
        End If
    End Sub

    Protected Sub cvValorFinal_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorFinal.ServerValidate
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        If Not args.IsValid Then
            cvValorFinal.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValorInicialNoValido"), String))
        End If
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' IsValid reflects the server validators above, so the save runs only when both text boxes
        ' pass the decimal check.
        If Page.IsValid Then
            ActualizarCostoControl()
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh single-row DsCostoControl from the label ids and the text box values and
    ''' sends it to GuardarCostoControl. It does not reuse the dataset that was loaded.
    ''' </summary>
    Private Sub ActualizarCostoControl()
        Dim datosCostoMedArea As DsCostoControl = New DsCostoControl()
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        ' The new row has to be added to the table before Item(0) can be set on the lines that
        ' follow.
        datosCostoMedArea.TblCostoControl.AddTblCostoControlRow(datosCostoMedArea.TblCostoControl.NewTblCostoControlRow)
        datosCostoMedArea.TblCostoControl.Item(0).idFactorCostoControl = CInt(lblIdFactorCostoControl.Text)
        datosCostoMedArea.TblCostoControl.Item(0).idEmpresa = CInt(lblIdEmpresa.Text)
        ' CDec parses the text using the current culture.
        datosCostoMedArea.TblCostoControl.Item(0).valorInicial = CDec(txtValorInicial.Text)
        datosCostoMedArea.TblCostoControl.Item(0).valorFinal = CDec(txtValorFinal.Text)


        configuracionElementoSGR = (LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR))
        Try
            configuracionElementoSGR.GuardarCostoControl(datosCostoMedArea)
            ' On success, the save and cancel buttons are hidden and only the back button is left.
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub
    ''' <summary>
    '''Boton que hace la redireccion cuando el usuario de clic en volver
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa has a value here only because Page_Load restored it from lblIdEmpresa during
        ' this postback.
        Response.Redirect("ListarCostoControles.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Redirects to whatever URL is stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub
End Class
