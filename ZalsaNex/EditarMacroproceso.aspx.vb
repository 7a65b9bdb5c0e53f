Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Public Class EditarMacroproceso
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idMacroproceso As Integer
    ''' <summary>
    ''' Evento en el que ingresa cuando realiza un clic, dependiendo de las propiedades de la página.
    ''' </summary>
    ''' <param name="sender">Envío propiedades de la página</param>
    ''' <param name="e">Envío argumentos de la página</param>
    ''' <remarks>Al hacer clic en algún control de la página, ingresa al método Page_Load</remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdMacroproceso")) Then
                CargarMacroproceso(Request.Params("IdMacroproceso"))
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdMacroproceso")) Then
                idMacroproceso = Request("IdMacroproceso")
                CargarMacroproceso(idMacroproceso)
            End If
            Permisos()
        End If
    End Sub

    ''' <summary>
    ''' Valida que el usuario tenga los permisos necesarios para realizar la acción
    ''' </summary>
    Private Sub Permisos()
        Dim datosSesion As Sesion
        datosSesion = Session.Item(WebCambios.DATOS_SESION)
        Select Case datosSesion.IdPerfil
            Case TipoPerfil.Visitante, TipoPerfil.AdminSOLSARA, TipoPerfil.Supervisor
                btnAdicionarOtroMacro.Enabled = False
                btnAgregarMacroproceso.Enabled = False
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa 
    ''' </summary>
    ''' <param name="IdEmpresa">Se obtiene el identificador de la empresa</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servConfig As IConfiguracionEmpresa
        servConfig = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsData As DsEmpresa = servConfig.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsData.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Carga el nombre del tipo de macroproceso
    ''' </summary>
    ''' <param name="IdTipoMacroproceso">Se obtiene el identificador del tipo de macroproceso</param>
    Private Function CargarNombreTipoMacroproceso(ByVal IdTipoMacroproceso As Integer) As String
        Dim servConfig As IConfiguracionEmpresa
        servConfig = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsData As DsTipoMacroproceso = servConfig.CargarTipoMacroproceso(IdTipoMacroproceso)
        Return dsData.TblTipoMacroproceso(0).NOMBRETIPO
    End Function

    ''' <summary>
    ''' Carga el macroproceso desde la base de datos
    ''' </summary>
    ''' <param name="IdMacroproceso">Se obtiene el identificador del macroproceso</param>
    Private Sub CargarMacroproceso(ByVal IdMacroproceso As Integer)
        Dim servConfig As IConfiguracionEmpresa
        servConfig = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsMacro As DsMacroproceso = servConfig.CargarMacroproceso(IdMacroproceso)
        txtDescripcionMacroproceso.Text = dsMacro.TblMacroproceso(0).DESCRIPCIONMACROPROCESO
        txtDetalleMacroproceso.Text = dsMacro.TblMacroproceso(0).DETALLEMACROPROCESO
        txtObjetivo.Text = dsMacro.TblMacroproceso(0).OBJETIVO
        txtResponsable.Text = dsMacro.TblMacroproceso(0).RESPONSABLE
        lblIdTipoMacroproceso.Text = dsMacro.TblMacroproceso(0).IDTIPOMACRO
    End Sub

    ''' <summary>
    ''' Evento de clic de guardar un macroproceso nuevo o editado, dependiendo de los controles 
    ''' llenos en la página.
    ''' </summary>
    ''' <param name="sender">Envío propiedades de la página</param>
    ''' <param name="e">Envío argumentos de la página</param>
    ''' <remarks>Al hacer clic en el botón agregarMacro, ingresa al método btnAgregar_Click</remarks>
    Protected Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarMacroproceso.Click
        Dim dsMacroproceso As New DsMacroproceso
        Dim servConfig As IConfiguracionEmpresa
        dsMacroproceso.TblMacroproceso.AddTblMacroprocesoRow(dsMacroproceso.TblMacroproceso.NewTblMacroprocesoRow)
        lblIdMacroproceso.Text = Request.Params("IdMacroproceso")
        If lblIdMacroproceso.Text <> "" Then
            dsMacroproceso.TblMacroproceso(0).IDMACROPROCESO = lblIdMacroproceso.Text
            dsMacroproceso.TblMacroproceso(0).IDTIPOMACRO = lblIdTipoMacroproceso.Text
        Else
            dsMacroproceso.TblMacroproceso(0).IDMACROPROCESO = 0
            dsMacroproceso.TblMacroproceso(0).IDTIPOMACRO = 0
        End If

        lblIdEmpresa.Text = Request("IdEmpresa")
        dsMacroproceso.TblMacroproceso(0).IDEMPRESA = lblIdEmpresa.Text
        dsMacroproceso.TblMacroproceso(0).DESCRIPCIONMACROPROCESO = txtDescripcionMacroproceso.Text
        dsMacroproceso.TblMacroproceso(0).DETALLEMACROPROCESO = txtDetalleMacroproceso.Text
        dsMacroproceso.TblMacroproceso(0).OBJETIVO = txtObjetivo.Text
        dsMacroproceso.TblMacroproceso(0).RESPONSABLE = txtResponsable.Text
        servConfig = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        If Not Page.IsValid Then
            Exit Sub
        End If
        Try
            servConfig.GuardarMacroproceso(dsMacroproceso)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarMacroproceso.Visible = False
            btnAdicionarOtroMacro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch e1 As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(e1)
            btnAgregarMacroproceso.Visible = True
            btnAdicionarOtroMacro.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Evento al hacer clic en el botón cancelar, envía a la página anterior 
    ''' </summary>
    ''' <param name="sender">Envío propiedades de la página</param>
    ''' <param name="e">Envío argumentos de la página</param>
    ''' <remarks>Al hacer clic en el botón cancelar, ingresa al método btnCancelar_Click</remarks>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Evento de guardar más de un macroproceso al mismo tiempo, o ir a la 
    ''' página a listar los macroprocesos nuevos o editados
    ''' </summary>
    ''' <param name="sender">Envío propiedades de la página</param>
    ''' <param name="e">Envío argumentos de la página</param>
    ''' <remarks>Al hacer clic en el botón adicionarOtro, ingresa al método 
    ''' btnAdicionarOtroMacro_Click</remarks>
    Protected Sub btnAdicionarOtroMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroMacro.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("EditarMacroproceso.aspx?IdEmpresa=" & IdEmpresa)
    End Sub

    ''' <summary>
    ''' Evento al hacer clic en el botón volver, envía a la página ListarMacroprocesos
    ''' </summary>
    ''' <param name="sender">Envío propiedades de la página</param>
    ''' <param name="e">Envío argumentos de la página</param>
    ''' <remarks>Al hacer clic en el botón volver, ingresa al método btnVolver_Click</remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("ListarMacroprocesos.aspx?IdEmpresa=" & IdEmpresa)
    End Sub

    ''' <summary>
    ''' Verifica que el campo cumpla con el límite de caracteres permitidos. El límite se da a través 
    ''' de una variable que está en el archivo de recursos Idioma 
    ''' </summary>
    Protected Sub cvDetalleMacroproceso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleMacroproceso.ServerValidate
        Dim str As String
        Dim length As Integer
        str = args.Value
        Dim largoTexto As Integer = txtDetalleMacroproceso.MaxLength
        length = str.Length
        If length > largoTexto Then
            args.IsValid = False
            cvDetalleMacroproceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleMacroproceso.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

End Class
