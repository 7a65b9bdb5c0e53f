Imports System.Web.UI
Imports System.Web.UI.WebControls


Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class EditarProceso
    Inherits BasePage
    ''' <summary>
    ''' These IDs live only for one request; Page_Load refills them on every request, from the query
    ''' string on first load and from the hidden labels after that.
    ''' </summary>
    Private idEmpresa As Integer
    Private idProcesoEmpresa As Integer
    Private idEstudio As Integer
    Private idEventoOperativo As Integer

    ''' <summary>
    ''' On first load, the dropdowns are filled before CargarProceso runs, so that the saved
    ''' macroprocess and type can be selected among the bound items.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of every request. AgregarProceso shows it again only after a
        ' successful save, so it appears only in the response to that postback.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False

        If (Not (IsPostBack)) Then
            If (Not IsNothing(Request.Params("IdEmpresa"))) Then

                idEmpresa = Request.Params("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                CargarMacroprocesos(idEmpresa)
                CargarTipoProcesos(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If

            If (Not IsNothing(Request.Params("IdProcesoEmpresa"))) Then

                ' The label keeps the process ID across postbacks, and AgregarProceso reads it to
                ' send the existing ID instead of 0.
                lblIdProcesoEmpresa.Text = Request("IdProcesoEmpresa")
                idProcesoEmpresa = lblIdProcesoEmpresa.Text
                CargarProceso(idProcesoEmpresa)
            End If

            If (Not IsNothing(Request.Params("IdEstudio"))) Then
                idEstudio = Request("IdEstudio")
                lblIdEstudio.Text = idEstudio
            End If

            If (Not IsNothing(Request.Params("IdEventoOperativo"))) Then
                idEventoOperativo = Request("IdEventoOperativo")
                lblIdEventoOperativo.Text = idEventoOperativo
            End If
            ' Runs only on first load; the disabled state of the buttons is kept across postbacks
            ' by view state.
            Permisos()
        End If

        ' This runs on every request, postbacks included, so event handlers such as
        ' btnAdicionarOtro_Click see the IDs kept in the labels.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdProcesoEmpresa.Text <> "" Then
            idProcesoEmpresa = lblIdProcesoEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = lblIdEventoOperativo.Text
            Me.btnAdicionarOtro.Visible = False
        End If
    End Sub

    Private Sub Permisos()
        ' Reads the user's session data; profiles 3, 6 and 13 get a read-only form with both save
        ' buttons disabled.
        Dim s As Sesion = Session(WebCambios.DATOS_SESION)

        Select Case (s.IdPerfil)
            Case 3, 6, 13 ' Consulta panelista
                btnAdicionarOtro.Enabled = False
                btnAceptar.Enabled = False
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim temp As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first row of the result, so the company ID is expected to return at least one
        ' row.
        lblNombreE.Text = temp.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub CargarMacroprocesos(ByVal idEmpresa As Integer)

        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim macroprocesos As DsMacroproceso = servicio.ConsultarMacroprocesos(idEmpresa)

        drpMacroproceso.DataSource = macroprocesos
        drpMacroproceso.DataTextField = macroprocesos.TblMacroproceso.DESCRIPCIONMACROPROCESOColumn.ColumnName
        drpMacroproceso.DataValueField = macroprocesos.TblMacroproceso.IDMACROPROCESOColumn.ColumnName

        drpMacroproceso.DataBind()
        ' Called after DataBind, so the empty item is added after the bound items are loaded.
        WebCambios.adicionaVacioADropDown(drpMacroproceso)

    End Sub

    Protected Sub CargarTipoProcesos(ByVal idEmpresa As Integer)

        Dim tipoMacroproceso As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Only the typed table is returned here, so its own column objects supply the text and
        ' value field names.
        Dim Tipos As DsTipoMacroproceso.TblTipoMacroprocesoDataTable = tipoMacroproceso.ObtenerTipoMacroproceso(idEmpresa)

        drpTipoProceso.DataSource = Tipos
        drpTipoProceso.DataTextField = Tipos.NOMBRETIPOColumn.ColumnName
        drpTipoProceso.DataValueField = Tipos.IDTIPOMACROColumn.ColumnName

        drpTipoProceso.DataBind()
        WebCambios.adicionaVacioADropDown(drpTipoProceso)

    End Sub

    Protected Sub CargarProceso(ByVal idProcesoEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Procesos As DsProcesoEmpresa = servicio.ConsultarProcesoPorIdProcesoEmpresa(idProcesoEmpresa)

        ' Fills the form from the first row returned for the process ID.
        txtProceso.Text = Procesos.TblProcesoEmpresa(0).descripcionProceso

        ' The typed row's getter cannot be read while the column is null, so the null check comes
        ' first; a null detail shows as an empty text box.
        If (Procesos.TblProcesoEmpresa(0).IsdetalleProcesoNull() = True) Then
            txtDetalleProceso.Text = ""
        End If
        If (Procesos.TblProcesoEmpresa(0).IsdetalleProcesoNull() = False) Then
            txtDetalleProceso.Text = Procesos.TblProcesoEmpresa(0).detalleProceso
        End If

        ' A null macroprocess or type leaves the dropdown with no item selected.
        If (Procesos.TblProcesoEmpresa(0).IsidMacroprocesoNull() = True) Then
            drpMacroproceso.ClearSelection()
        Else
            drpMacroproceso.SelectedValue = Procesos.TblProcesoEmpresa(0).idMacroproceso
        End If
        If (Procesos.TblProcesoEmpresa(0).IsidTipoMacroprocesoNull() = True) Then
            drpTipoProceso.ClearSelection()
        Else
            drpTipoProceso.SelectedValue = Procesos.TblProcesoEmpresa(0).idTipoMacroproceso
        End If
    End Sub

    ''' <summary>
    ''' Compares the submitted text length with the text box MaxLength; for example, with MaxLength
    ''' 500, 501 characters fail, and the message is built from the "lblMaximoCaracter" resource
    ''' with 500 filled in.
    ''' </summary>
    Protected Sub cvDetalleProceso_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleProceso.ServerValidate
        Dim longitudCadena As Integer = args.Value.Length

        If longitudCadena > txtDetalleProceso.MaxLength Then
            args.IsValid = False
            cvDetalleProceso.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleProceso.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' Saves only when every validator on the page has passed, including cvDetalleProceso.
        If Me.Page.IsValid Then
            AgregarProceso()
        End If

    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form and sends it to the service; when the page was opened
    ''' without IdProcesoEmpresa, the row carries ID 0.
    ''' </summary>
    Protected Sub AgregarProceso()


        Dim Procesos As New DsProcesoEmpresa

        Procesos.TblProcesoEmpresa.AddTblProcesoEmpresaRow(Procesos.TblProcesoEmpresa.NewTblProcesoEmpresaRow())

        If lblIdProcesoEmpresa.Text <> "" Then
            Procesos.TblProcesoEmpresa(0).idProcesoEmpresa = lblIdProcesoEmpresa.Text
        Else
            Procesos.TblProcesoEmpresa(0).idProcesoEmpresa = 0
        End If

        Procesos.TblProcesoEmpresa(0).idEmpresa = lblIdEmpresa.Text

        If drpMacroproceso.SelectedValue <> "" Then
            ' An empty macroprocess selection is stored as 0, not as null.
            Procesos.TblProcesoEmpresa(0).idMacroproceso = Convert.ToInt32(drpMacroproceso.SelectedValue)
        Else
            Procesos.TblProcesoEmpresa(0).idMacroproceso = 0
        End If

        Procesos.TblProcesoEmpresa(0).descripcionProceso = txtProceso.Text

        Procesos.TblProcesoEmpresa(0).detalleProceso = txtDetalleProceso.Text
        ' The type's selected value is assigned as a string and relies on Visual Basic's implicit
        ' conversion to the row's column type.
        Procesos.TblProcesoEmpresa(0).idTipoMacroproceso = drpTipoProceso.SelectedValue

        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' After a successful save, Aceptar and Cancelar are hidden and Volver and Adicionar otro
        ' are shown, so the same data is not submitted twice. A business-logic exception shows its
        ' errors in ucErroresLN instead, and any other exception is not caught here.
        Try
            servicio.GuardarProceso(Procesos)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtro.Visible = True
            btnAceptar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        If (lblIdEstudio.Text <> "") Then
            ' The redirect leaves out IdProcesoEmpresa, so the page opens as an empty form for a
            ' new process in the same company, keeping the study when there is one.
            Response.Redirect("EditarProceso.aspx" & "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("EditarProceso.aspx" & "?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Reads the company ID from the label again before building the return URL.
        idEmpresa = lblIdEmpresa.Text
        ' Return target by priority: the study if present, then the operational event, otherwise
        ' the company's process list.
        If (lblIdEstudio.Text <> "") Then
            Response.Redirect("EditarEstudio.aspx" & "?IdEstudio=" & lblIdEstudio.Text & "&IdEmpresa=" & idEmpresa)
        ElseIf (lblIdEventoOperativo.Text <> "") Then
            Response.Redirect("..\RERO\AnalisisEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & lblIdEventoOperativo.Text)
        Else
            Response.Redirect("ListarProcesos.aspx" & "?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to whatever URL is stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub


End Class
