Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports Com.Alvozo
''' <summary>
''' Edits or creates one job position (cargo) for a company. On the first load it reads ids from the
''' query string, fills the company name, the area list and any existing cargo, and copies the ids
''' into labels so every later postback can rebuild the integer fields. Saving builds a one-row
''' DsCargo from the form and passes it to the company configuration service. The session profile
''' decides which buttons are enabled. Navigation buttons rebuild URLs from the labels, and the
''' study, improvement plan and staff configuration contexts are checked in that order.
''' </summary>
Public Class EditarCargo
    Inherits ZalsaNex.BasePage

    ''' <summary>
    ''' These integers are lost between requests, so Page_Load refills them on every request from
    ''' the hidden labels below.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idCargo As Integer
    Dim idEstudioAreaControl As Integer
    Dim idPlanMejoramientoAmenaza As Integer
    Dim idAccionTratamiento As Integer
    Dim configuracionFuncionarios As Integer


    'Page_Load de la página
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on every request, so errors show only when a save fails in
        ' the current postback.
        ucErroresLN.Visible = False

        'preguntamos si la pagina se esta visualizando por primera vez
        If Not IsPostBack Then

            ' An empty IdEstudio means no study context, and in that case the code label and
            ' textbox are shown.
            lblIdEstudio.Text = HttpUtility.HtmlEncode(Request("IdEstudio"))

            lblCodigo.Visible = Me.lblIdEstudio.Text = ""
            txtCodigo.Visible = Me.lblIdEstudio.Text = ""


            ' The area list must be bound before CargarCargo selects an area in it, and idEmpresa
            ' must be set first because CargarComboArea reads that field.
            If Not IsNothing(Request("IdEmpresa")) Then

                ' The request string is converted implicitly to Integer, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Request("IdEmpresa"))
                CargarComboArea()

            End If

            If Not IsNothing(Request.Params("IdCargo")) Then

                idCargo = Request.Params("IdCargo")
                CargarCargo(idCargo)

            End If


            If Not IsNothing(Request("IdEstudioAreaControl")) Then

                idEstudioAreaControl = Request("IdEstudioAreaControl")

            End If

            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then

                idPlanMejoramientoAmenaza = Request("IdPlanMejoramientoAmenaza")

            End If

            If Not IsNothing(Request("IdAccionTratamiento")) Then

                idAccionTratamiento = Request("IdAccionTratamiento")

            End If

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then

                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                ' The label gets the converted integer back as text, so a value such as "01" is
                ' stored as "1".
                lblConfiguracionFuncionarios.Text = configuracionFuncionarios

            End If


            ' The labels hold the raw request values across postbacks, and the restore block below
            ' depends on them.
            lblIdCargo.Text = Request.Params("IdCargo")
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudioAreaControl.Text = Request("IdEstudioAreaControl")
            lblIdPlanMejoramientoAmenaza.Text = Request("IdPlanMejoramientoAmenaza")
            lblIdAccionTratamiento.Text = Request("IdAccionTratamiento")


            ' Permissions are applied only on the first load; later postbacks keep the enabled
            ' states through view state.
            Permisos()


        End If
        

        ' This block runs on every request, postbacks included. An empty label leaves its field at
        ' 0.
        If Not lblIdCargo.Text = "" Then

            idCargo = lblIdCargo.Text

        End If

        If Not lblIdEmpresa.Text = "" Then

            idEmpresa = lblIdEmpresa.Text
        End If

        If Not lblIdEstudioAreaControl.Text = "" Then

            idEstudioAreaControl = lblIdEstudioAreaControl.Text


        End If

        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then

            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text

        End If

        If Not lblIdAccionTratamiento.Text = "" Then

            idAccionTratamiento = lblIdAccionTratamiento.Text

        End If

        If Not lblConfiguracionFuncionarios.Text = "" Then

            configuracionFuncionarios = lblConfiguracionFuncionarios.Text

        End If

    End Sub

    Protected Sub Permisos()

        Dim _Sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
      
        ' Profiles other than these two fall through and keep the button states declared in the
        ' markup.
        Select Case _Sesion.IdPerfil

            Case Perfiles.Consultor

                Me.btnAgregarCargo.Enabled = False
                btnAdicionarOtroCargo.Enabled = False
                btnCancelar.Enabled = False

            Case Perfiles.Autocontrol

                ' For Autocontrol the buttons are enabled only with a study id: IdEstudio=5
                ' enables them and no IdEstudio disables them.
                btnAgregarCargo.Enabled = Not (lblIdEstudio.Text = "")
                btnAdicionarOtroCargo.Enabled = Not (lblIdEstudio.Text = "")
                btnCancelar.Enabled = Not (lblIdEstudio.Text = "")

        End Select
    End Sub

    'CargarCargo: carga el cargo dependiendo del id del cargo
    Private Sub CargarCargo(ByVal IdDelCargo As Int32)
        Dim dsCargo As LogicaNegocio.DsCargo

        Dim Cargo As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        dsCargo = Cargo.CargarCargo(IdDelCargo)

        ' Reads the first row only, so the service must return at least one row for the id.
        Me.txtNombreCargo.Text = dsCargo.TblCargo.Item(0).nombreCargo
        Me.txtDescripcionCargo.Text = dsCargo.TblCargo.Item(0).descripcionCargo

        'Cargar combo areas
        If Not dsCargo.TblCargo.Item(0).idCargo = 0 Then
            Try
                Me.drpArea.SelectedValue = dsCargo.TblCargo.Item(0).idArea
            Catch ex As Exception 'Se cae porque no hay datos para el combo
            End Try
        End If

        ' Codigo is copied only when it is not null, because the typed row's property throws when
        ' read on a null column.
        If Not dsCargo.TblCargo.Item(0).IscodigoNull Then
            Me.txtCodigo.Text = dsCargo.TblCargo.Item(0).codigo
        End If


    End Sub

    'Cargar Combo de Area
    'obtiene todas las areas de la empresa

    Private Sub CargarComboArea()

        Dim DsAreaOrganizacional As LogicaNegocio.DsAreaOrganizacional


        Dim Area As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)


        ' Filters the areas by the idEmpresa field, which must be set before this call.
        DsAreaOrganizacional = Area.ConsultarAreas(idEmpresa)
        Me.drpArea.DataSource = DsAreaOrganizacional
        Me.drpArea.DataTextField = DsAreaOrganizacional.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        Me.drpArea.DataValueField = DsAreaOrganizacional.TblAreaOrganizacional.idAreaColumn.ColumnName
        Me.drpArea.DataBind()

        ' Gives the list an empty choice, so an area does not have to be picked.
        WebCambios.adicionaVacioADropDown(Me.drpArea) 'Adiciona dato vacio en el combo

    End Sub

    'Botón que llama al método AgregarCargo

    Protected Sub btnAgregarCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarCargo.Click
        ' IsValid includes the server-side length check in cvDescripcionCargo_ServerValidate.
        If Page.IsValid Then
            AgregarCargo()
        End If
    End Sub

    'Declara una variable tipo datset, variable tipo Cargo, llama a la base de datos, si hay cargo entonces lo carga si no lo creo y lo agrego.
    Private Sub AgregarCargo()

        Dim dsCargo As New LogicaNegocio.DsCargo


        ' Exactly one new row is added, so every field below is written at index 0.
        dsCargo.TblCargo.AddTblCargoRow(dsCargo.TblCargo.NewTblCargoRow)


        ' A non-empty label carries the id of the cargo being edited; otherwise idCargo is set to
        ' 0, meaning no existing cargo was given.
        If Not Me.lblIdCargo.Text = "" Then
            dsCargo.TblCargo(0).idCargo = Me.lblIdCargo.Text
        Else
            dsCargo.TblCargo(0).idCargo = 0

        End If

        dsCargo.TblCargo(0).idEmpresa = idEmpresa
        dsCargo.TblCargo(0).nombreCargo = txtNombreCargo.Text
        dsCargo.TblCargo(0).descripcionCargo = txtDescripcionCargo.Text
        dsCargo.TblCargo(0).idArea = drpArea.SelectedValue
        dsCargo.TblCargo(0).codigo = Me.txtCodigo.Text

        Dim Cargo As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Try
            ' On success the page switches to the saved state: save and cancel are hidden, and
            ' add-another and back are shown.
            Cargo.Guardarcargo(dsCargo)

            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))

            lblExito.Visible = True
            btnAgregarCargo.Visible = False
            btnAdicionarOtroCargo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch e As LogicaNegocio.ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(e)

            ' Only ExceptionLogicaNegocio is caught here; any other exception propagates out of
            ' the click handler.
            btnAgregarCargo.Visible = True
            btnAdicionarOtroCargo.Visible = False
            
        End Try

    End Sub

    'Carga el nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal IdDeEmpresa As Int32)


        Dim EditarEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim DsEmpresa As LogicaNegocio.DsEmpresa

        DsEmpresa = EditarEmpresa.CargarEmpresa(IdDeEmpresa)
        ' Assumes the service returns at least one company row for the id.
        Me.lblNombreEmpresa.Text = DsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub


    'Procedimiento click del boton para adicionar otro cargo
    'Regresa a la página actual, borrando los datos.

    Protected Sub btnAdicionarOtroCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroCargo.Click
        If Not Me.lblIdEstudioAreaControl.Text = "" Then
            Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAreaControl=" & lblIdEstudioAreaControl.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)

        ElseIf Not Me.lblIdPlanMejoramientoAmenaza.Text = "" Then

            Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)

        ElseIf Not Me.lblConfiguracionFuncionarios.Text = "" Then

            Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)
        End If

        ' This fallback carries only IdEmpresa and drops IdEstudio.
        Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    'Procedimiento click del boton para redirigir hacia la pagina
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click

        ' The target comes from the session key paginaVolver, which nothing in this class sets.
        Response.Redirect(Session("paginaVolver"))

    End Sub


    'Procedimiento click del boton para redirigir hacia la pagina
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the same precedence as add-another. The area control context returns to the risk
        ' management guide page, and the other contexts go to ListarCargos.
        If Not Me.lblIdEstudioAreaControl.Text = "" Then
            Response.Redirect("..\SistemaGestionRiesgos\GenerarGuiasAutocontrol.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAreaControl=" & lblIdEstudioAreaControl.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)

        ElseIf Not Me.lblIdPlanMejoramientoAmenaza.Text = "" Then

            Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)

        ElseIf Not Me.lblConfiguracionFuncionarios.Text = "" Then

            Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & Me.lblIdEstudio.Text)

        End If

        ' Unlike the add-another fallback, this one keeps IdEstudio in the URL.
        Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
        
    End Sub

    ''' <summary>
    ''' Compares the posted length with the textbox MaxLength: with a MaxLength of 200, a
    ''' 201-character description fails. On failure the validator text is the resource message
    ''' formatted with that maximum.
    ''' </summary>
    Protected Sub cvDescripcionCargo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionCargo.ServerValidate
        Dim l As Integer = args.Value.Length()
        If l > Me.txtDescripcionCargo.MaxLength Then
            args.IsValid = False
            Me.cvDescripcionCargo.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDescripcionCargo.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

End Class
