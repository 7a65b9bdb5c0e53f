Imports Com.Alvozo.LogicaNegocio
Imports com.alvozo.LogicaNegocio.Configuracion
Imports com.alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Class EditarEscenario
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEscenario As Integer
    Dim idTipoEscenario As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ucErroresLN.Visible = False

        If Not IsPostBack Then

            cargarModelos()
            'Se trae el identificador de la empresa
            lblIdEscenario.Text = CStr(Request.Params("IdEscenario"))
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")


            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                If Not IsNothing(Request("IdTipoEscenario")) Then
                    idTipoEscenario = CInt(Request("IdTipoEscenario"))
                End If

                lblIdTipoEscenario.Text = CStr(idTipoEscenario)
            End If


            If Not IsNothing(Request.Params("IdEscenario")) Then
                idEscenario = CInt(Request.Params("IdEscenario"))
                CargarEscenario(idEscenario)
            End If


            If Not lblIdEstudio.Text = "" Then
                ObtenerTipoEscenarioPorIdEstudio(CInt(lblIdEstudio.Text))
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            Permisos()
        End If

        'Se carga el escenario
        If lblIdEscenario.Text <> "" Then
            idEscenario = CInt(lblIdEscenario.Text)
        End If
        'Se carga la empresa
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        'Se carga tipo de escenario
        If lblIdTipoEscenario.Text <> "" Then
            idTipoEscenario = CInt(lblIdTipoEscenario.Text)
        End If
        'Se carga el estudio
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        'Se carga el tipo de estudio
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = CInt(lblIdTipoEstudio.Text)
        End If

        'Se carga el paso dependiendo del Tipo de Escenario
        Select Case idTipoEscenario

            Case TipoEscenarioPredefinido.APLICACIONES
                lblMantenimientoEscenariosAplicacion.Visible = True
                lblRuta1.Visible = True


            Case TipoEscenarioPredefinido.TI
                lblMantenimientoEscenariosTI.Visible = True
                lblRuta2.Visible = True


            Case TipoEscenarioPredefinido.IT
                lblMantenimientoEscenariosIT.Visible = True
                lblRuta3.Visible = True

            Case 4
                lblModelo.Visible = False
                drpModelo.Visible = False
                lblMantenimientoEscenarios.Visible = True
        End Select

    End Sub

    Protected Sub Permisos()
        Dim _sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        Select Case _sesion.IdPerfil
            Case Perfil.Seguridad
                btnAgregarEscenario.Enabled = False
                btnAdicionarOtroEscenario.Enabled = False
                btnCancelar.Enabled = False
            Case Perfil.Cliente
                btnAgregarEscenario.Enabled = Not lblIdEstudio.Text = ""
                btnAdicionarOtroEscenario.Enabled = Not lblIdEstudio.Text = ""
                btnCancelar.Enabled = Not lblIdEstudio.Text = ""
            Case Perfil.Administrador
            Case Perfil.Consultor
        End Select
    End Sub

    ''' <summary>
    ''' Carga los datos del escenario a editar
    ''' </summary>
    ''' <param name="IdEscenario">identificador del escenario</param>
    Private Sub CargarEscenario(ByVal IdEscenario As Integer)

        Dim MyConfiguracionElementosSGR As IConfiguracionElementoSGR
        MyConfiguracionElementosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsEscenario = MyConfiguracionElementosSGR.CargarEscenario(IdEscenario)
        Me.txtDescripcionEscenario.Text = ds.TblEscenario(0).descripcionEscenario
        Me.txtDetalleEscenario.Text = ds.TblEscenario(0).detalleEscenario
        Try
            If Not ds.TblEscenario(0).IscodigoNull Then Me.txtCodigo.Text = ds.TblEscenario(0).codigo
            If Not ds.TblEscenario(0).IsidModeloNull Then Me.drpModelo.SelectedValue = CStr(ds.TblEscenario(0).idModelo)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cargar combo de modelos
    ''' </summary>
    Protected Sub cargarModelos()
        Dim MyConfiguracionElementosSGR As IConfiguracionElementoSGR
        MyConfiguracionElementosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsModelo = MyConfiguracionElementosSGR.ConsultarModelos()
        drpModelo.DataSource = ds
        drpModelo.DataTextField = ds.TblModelo.descripcionModeloColumn.ColumnName
        drpModelo.DataValueField = ds.TblModelo.idModeloColumn.ColumnName
        drpModelo.DataBind()
        'agregar vacio
        WebCambios.adicionaVacioADropDown(drpModelo)
    End Sub

    ''' <summary>
    ''' Creaciòn del dataset para poder definir el escenario y almacenar
    ''' en la Base de Datos, mostrando las respectivas validaciones
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnAgregarEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarEscenario.Click
        If Page.IsValid Then
            AgregarEscenario()
        End If
    End Sub

    ''' <summary>
    ''' Crear escenario
    ''' </summary>
    Private Sub AgregarEscenario()
        Dim MyConfiguracionElementosSGR As IConfiguracionElementoSGR
        Dim ds As New DsEscenario
        ds.TblEscenario.AddTblEscenarioRow(ds.TblEscenario.NewTblEscenarioRow)
        If lblIdEscenario.Text <> "" Then
            ds.TblEscenario(0).idEscenario = CInt(lblIdEscenario.Text)
        Else
            ds.TblEscenario(0).idEscenario = 0
        End If
        ds.TblEscenario(0).idEmpresa = CInt(lblIdEmpresa.Text)
        ds.TblEscenario(0).descripcionEscenario = txtDescripcionEscenario.Text
        ds.TblEscenario(0).detalleEscenario = txtDetalleEscenario.Text
        ds.TblEscenario(0).codigo = txtCodigo.Text
        If drpModelo.SelectedValue <> "" Then
            ds.TblEscenario(0).idModelo = CInt(drpModelo.SelectedValue)
        Else
            ds.TblEscenario(0).idModelo = 0
        End If
        'Evalua si el tipo de estudio es diferente de vacio y si el tipo de estudio es diferente de aplicaciones
        If Not lblIdEstudio.Text = "" And lblIdTipoEstudio.Text = "4" Then
            ds.TblEscenario(0).idEstudio = CInt(lblIdEstudio.Text)
        Else
            ds.TblEscenario(0).idEstudio = 0
        End If
        ds.TblEscenario(0).idTipoEscenario = CInt(lblIdTipoEscenario.Text)
        'Guardar escenario
        MyConfiguracionElementosSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            MyConfiguracionElementosSGR.GuardarEscenario(ds)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnAgregarEscenario.Visible = False
            btnAdicionarOtroEscenario.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarEscenario.Visible = True
            btnAdicionarOtroEscenario.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Cargar el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim MyConfiguracionEmpresa As IConfiguracionEmpresa
        MyConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = MyConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Adicionar otro escenario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnAdicionarOtroEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroEscenario.Click
        'Evalua si el tipo de estudio es diferente de nullo, vacio y cero
        If (lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0") Then
            Response.Redirect("EditarEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("EditarEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario)
    End Sub

    ''' <summary>
    ''' Cancela la edición del modelo y vuelve a la lista de escenarios
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    ''' <summary>
    ''' Devuelve a la lista de Escenarios
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If (lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0") Then
            Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdTipoEscenario=" & idTipoEscenario)
    End Sub

    ''' <summary>
    ''' Validación de longitud de caracteres para el detalle del escenario
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="args">parámetros del evento</param>
    Protected Sub cvDetalleEscenario_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleEscenario.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleEscenario.MaxLength)
        cvDetalleEscenario.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleEscenario.MaxLength)
    End Sub

    ''' <summary>
    ''' Obtener tipo de Escenario por Id Estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    Private Sub ObtenerTipoEscenarioPorIdEstudio(ByVal idEstudio As Integer)
        Dim LNStge1 As ISistemaGestionRiesgosEtapaUno
        LNStge1 = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = LNStge1.CargarEstudio(idEstudio)
        lblIdTipoEscenario.Text = CStr(ds.TblEstudio(0).idTipoEstudio)
        lblIdTipoEstudio.Text = CStr(ds.TblEstudio(0).idTipoEstudio)

    End Sub


End Class
