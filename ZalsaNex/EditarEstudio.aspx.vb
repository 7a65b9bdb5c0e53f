Imports System.Web.UI.WebControls
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa


''' <summary>
''' Creates or edits a study for a company and chooses which of the company's users are linked to
''' it. On first load it copies IdEmpresa and IdEstudio from the request into labels, then fills the
''' company name, the process list, the user grid with current links pre-checked, and the study
''' fields, and it locks the type and process controls for a study already in use. On every request
''' Page_Load copies the labels back into the idEmpresa and idEstudio fields, which the redirect
''' buttons read. Saving checks that a user is selected, stores a one-row DsEstudio through the
''' risk-management service, and then rewrites each grid user's link to the study.
''' </summary>
Public Class EditarEstudio
    Inherits BasePage

#Region "Cargar Datos"
    ''' <summary>
    ''' Page fields start at zero on each request, so Page_Load refills them from the labels before
    ''' any click handler runs.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer

    ''' <summary>
    ''' Trae los datos al momento de cargar la pagina.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"> </param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Both are hidden on every request: the add-another button returns only after a successful
        ' save, and the error control only after a business exception.
        btnAdicionarOtro.Visible = False
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' The labels hold the ids across postbacks. lblIdEstudio must be set before
            ' CargarUsuario binds the grid, because gvUsuario_RowDataBound reads it to pre-check
            ' users already linked to the study.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

            ' Without IdEmpresa, idEmpresa stays 0 and CargarUsuario below still queries with 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                ' CInt throws if the request value is not numeric.
                CargarNombreEmpresa(idEmpresa)
                'Carga El Combo Proceso - DropDownList
                CargarComboProceso(idEmpresa)
            End If

            'carga usuarios del estudio
            CargarUsuario(idEmpresa)

            ' This runs after the labels are filled because it decides from lblIdEstudio whether
            ' the study can still change.
            PuedeModificarEstudio()


            ' The process list is already bound at this point, so the saved idProcesoEmpresa can
            ' be matched to an item.
            If Not IsNothing(Request.Params("IdEstudio")) Then
                CargarEstudio(CInt(Request("IdEstudio")))
            End If
        End If

        ' This restore also runs on postbacks, where Page_Load skips the block above.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If


    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa con el id de la empresa.
    ''' </summary>
    ''' <param name="pIdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal pIdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim tblEmpresa As LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(pIdEmpresa)
        ' Row 0 is read without a count check, so an empty result throws here.
        lblNombreEmpresa.Text = tblEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub

    ''' <summary>
    ''' Carga los usuarios de la empresa que se selecciono.
    ''' </summary>
    ''' <param name="pIdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarUsuario(ByVal pIdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsUsuarios As LogicaNegocio.DsUsuario = configuracionEmpresa.ConsultarUsuarioPoridEmpresa(pIdEmpresa)
        ' With no users the grid is hidden and has no rows, so ValidaPagina returns False and
        ' saving is blocked.
        gvUsuario.Visible = dsUsuarios.TblUsuario.Rows.Count <> 0
        If dsUsuarios.TblUsuario.Rows.Count > 0 Then
            gvUsuario.DataSource = dsUsuarios
            gvUsuario.DataBind()
        End If

    End Sub

    ''' <summary>
    ''' Carga la lista de procesos de la empresa.
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarComboProceso(ByVal idEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsProceso As LogicaNegocio.DsProcesoEmpresa = configuracionEmpresa.ConsultarProcesosPorEmpresa(idEmpresa)

        drpTipoProceso.DataSource = dsProceso
        ' The text and value fields come from the typed table's column names, so a column rename
        ' follows through.
        drpTipoProceso.DataTextField = dsProceso.TblProcesoEmpresa.descripcionProcesoColumn.ColumnName
        drpTipoProceso.DataValueField = dsProceso.TblProcesoEmpresa.idProcesoEmpresaColumn.ColumnName
        drpTipoProceso.DataBind()

        ' This runs after DataBind, which would otherwise replace any items it adds.
        WebCambios.adicionaVacioADropDown(drpTipoProceso)
    End Sub

    ''' <summary>
    ''' Carga el Estudio para editar.
    ''' </summary>
    ''' <param name="pIdEstudio"></param>
    ''' <remarks></remarks>
    Private Sub CargarEstudio(ByVal pIdEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = _
                CType(LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As LogicaNegocio.DsEstudio
        dsEstudio = sistemaGestionRiesgosEtapaUno.ConsultarEstudioParaCreacion(pIdEstudio)

        ' If no row comes back, the fields keep their empty first-load state.
        If dsEstudio.TblEstudio.Rows.Count > 0 Then
            txtEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
            rbtnTipoEstudio.SelectedValue = CStr(dsEstudio.TblEstudio(0).idTipoEstudio)
            ' A null process leaves the list with nothing selected.
            If dsEstudio.TblEstudio(0).IsidProcesoEmpresaNull Then
                drpTipoProceso.ClearSelection()
            Else
                drpTipoProceso.SelectedValue = CStr(dsEstudio.TblEstudio(0).idProcesoEmpresa)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Valida que se debe escoger al menos un usuario para guardar los datos.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidaPagina() As Boolean

        ' Returns True at the first checked box. For example, with three rows and only the second
        ' checked, the loop stops at row two, the missing-user label is hidden and True is
        ' returned. With no rows it returns False.
        Dim hayUsuarioSeleccionado As Boolean = False

        For Each row As GridViewRow In gvUsuario.Rows
            ' Each grid row is expected to hold a CheckBox with this ID in its template.
            Dim chkUsuario As CheckBox = row.FindControl("chkUsuario")
            If chkUsuario.Checked Then
                hayUsuarioSeleccionado = True
                Exit For
            End If
        Next
        lblFaltaUsuario.Style("display") = IIf(hayUsuarioSeleccionado, "none", "inline")

        Return hayUsuarioSeleccionado

    End Function

    ''' <summary>
    ''' Guarda la informacion del estudio y sus usuarios.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Nothing is written when no user is checked.
        If Not ValidaPagina() Then
            Exit Sub
        End If

        'crear DS y llenarlo con información de la página
        Dim Estudio As New LogicaNegocio.DsEstudio

        ' The DataSet carries exactly one row, and everything below addresses it as TblEstudio(0).
        Estudio.TblEstudio.AddTblEstudioRow(Estudio.TblEstudio.NewTblEstudioRow)

        ' An empty label means the page was opened without IdEstudio, and 0 is sent as the study
        ' id.
        If lblIdEstudio.Text <> "" Then
            Estudio.TblEstudio(0).idEstudio = CInt(lblIdEstudio.Text)
        Else
            Estudio.TblEstudio(0).idEstudio = 0
        End If

        Estudio.TblEstudio(0).idEmpresa = CInt(lblIdEmpresa.Text)

        Estudio.TblEstudio(0).nombreEstudio = txtEstudio.Text

        If rbtnTipoEstudio.SelectedValue <> "" Then
            Estudio.TblEstudio(0).idTipoEstudio = CInt(rbtnTipoEstudio.SelectedValue)
        Else
            Estudio.TblEstudio(0).idTipoEstudio = 0
        End If

        ' The selected value is empty when no process item with a value is chosen, and 0 is sent
        ' in that case.
        If drpTipoProceso.SelectedValue <> "" Then
            Estudio.TblEstudio(0).idProcesoEmpresa = Convert.ToInt32(drpTipoProceso.SelectedValue)
        Else
            Estudio.TblEstudio(0).idProcesoEmpresa = 0
        End If

        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = _
        CType(LocalizadorServicios.ObtenerServicio( _
        LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Try

            sistemaGestionRiesgosEtapaUno.GuardarEstudio(Estudio)

            ' User links are rewritten with whatever idEstudio the row holds after the service
            ' call.
            GuardarEstudio(Estudio.TblEstudio(0).idEstudio)

            ' On success, save and cancel are swapped for add-another and back.
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnAdicionarOtro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio

            ' Only ExceptionLogicaNegocio is caught here, and other exception types propagate. The
            ' user links are not touched when the study save fails.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnAdicionarOtro.Visible = False

        End Try

    End Sub

    ''' <summary>
    ''' Each grid user's link is first deleted and then re-added only if checked. Unchecking a user
    ''' therefore removes the link, and saving twice does not duplicate it. The user id comes from
    ''' the row's second cell: if it reads 7, link 7 is removed and, when checked, added back.
    ''' </summary>
    Private Sub GuardarEstudio(ByVal idEstudio As Integer)
        Dim su As New DaoUsuario
        For Each row As GridViewRow In gvUsuario.Rows
            Dim chkUsuario As CheckBox = row.FindControl("chkUsuario")
            su.EliminarUsuarioEstudio(CInt(row.Cells(1).Text), idEstudio)
            If chkUsuario.Checked Then
                su.AdicionarUsuarioEstudio(CInt(row.Cells(1).Text), idEstudio)
            End If
        Next
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the page stored in Session("paginaVolver").
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnAdicionarOtro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' idEmpresa was restored from lblIdEmpresa in Page_Load, so it survives the postback.
        Response.Redirect("EditarEstudio.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarEstudios.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnMantenimientoProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoProceso.Click

        ' A study id of "0" is passed when no study has been saved yet.
        Response.Redirect("EditarProceso.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(IIf(lblIdEstudio.Text = "", "0", lblIdEstudio.Text)))

    End Sub

    ''' <summary>
    ''' Builds the same row as btnGuardar_Click but forces process and macroprocess to 0. It stores
    ''' the service's return value in lblIdEstudio and returns that text. On a business exception
    ''' the label is left unchanged and the errors are shown.
    ''' </summary>
    Protected Function GuardarEstudioSinProceso()
        'crear DS y llenarlo con información de la página
        Dim Estudio As New LogicaNegocio.DsEstudio

        Estudio.TblEstudio.AddTblEstudioRow(Estudio.TblEstudio.NewTblEstudioRow)

        If lblIdEstudio.Text <> "" Then
            Estudio.TblEstudio(0).idEstudio = CInt(lblIdEstudio.Text)
        Else
            Estudio.TblEstudio(0).idEstudio = 0
        End If

        Estudio.TblEstudio(0).idEmpresa = CInt(lblIdEmpresa.Text)

        Estudio.TblEstudio(0).nombreEstudio = txtEstudio.Text

        If rbtnTipoEstudio.SelectedValue <> "" Then
            Estudio.TblEstudio(0).idTipoEstudio = CInt(rbtnTipoEstudio.SelectedValue)
        Else
            Estudio.TblEstudio(0).idTipoEstudio = 0
        End If

        Estudio.TblEstudio(0).idProcesoEmpresa = 0
        Estudio.TblEstudio(0).idTipoMacroproceso = 0


        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = _
        CType(LocalizadorServicios.ObtenerServicio( _
        LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Try
            lblIdEstudio.Text = sistemaGestionRiesgosEtapaUno.GuardarEstudio(Estudio)

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

        Return lblIdEstudio.Text


    End Function

    Private Sub gvUsuario_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvUsuario.RowDataBound
        ' This runs only for data rows while a study is being edited. For each user it loads that
        ' user's studies and checks the box when one matches the current label.
        If lblIdEstudio.Text <> "" And e.Row.RowType = DataControlRowType.DataRow Then
            Dim db = New DaoUsuario
            Dim ds = db.ConsultarUsuarioEstudio(CInt(e.Row.DataItem("idUsuario")))

            For Each r As DataRow In ds.Tables(0).Rows
                ' The row's idEstudio is compared with the label text, so an id of 12 matches the
                ' text "12".
                If r("idEstudio") = lblIdEstudio.Text Then
                    Dim chk As CheckBox = e.Row.FindControl("chkUsuario")
                    chk.Checked = True
                    Exit For
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Disables study type and process once the study is counted in an evaluation application or in
    ''' a process. A new study, with an empty label, keeps both editable.
    ''' </summary>
    Private Sub PuedeModificarEstudio()

        Dim daoEstudio As IDaoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio( _
           LocalizadorAccesoDatos.DaoEstudio), IDaoEstudio)

        ' The notice starts hidden on every call.
        NoModifica.Style("display") = "none"

        If lblIdEstudio.Text = "" Then
            Exit Sub
        End If

        ' valida que no se pueda modificar un estudio si ya esta siendo usado en una aplicacion de evaluacion
        Dim ContarEstudio As Integer = daoEstudio.ContarEstudioEnAplicacion(CInt(lblIdEstudio.Text))
        ' Once usage in an application locks the controls, the process count is not queried.
        If ContarEstudio > 0 Then
            rbtnTipoEstudio.Enabled = False
            drpTipoProceso.Enabled = False
            Exit Sub
        End If

        ' valida que no se pueda modificar un estudio si ya esta siendo usado en en un proceso
        ContarEstudio = daoEstudio.ContarEstudioEnProceso(CInt(lblIdEstudio.Text))
        If ContarEstudio > 0 Then
            rbtnTipoEstudio.Enabled = False
            drpTipoProceso.Enabled = False
        End If

    End Sub
End Class
