Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio


''' <summary>
''' Page that both creates and edits a user. It binds companies and profiles into dropdowns, shows
''' or hides rows of tblDatosUsuario according to the chosen profile, and saves through the
''' IConfiguracionEmpresa service.
''' </summary>
Public Class EditarUsuario
    Inherits BasePage

    ''' <summary>
    ''' A new page instance is built for each request, so these fields start at 0 every time.
    ''' Page_Load refills them from the hidden labels lblIdEmpresa, lblIdUsuario and lblIdArea,
    ''' which keep their text across postbacks.
    ''' </summary>
    Public idEmpresa As Integer
    Private idUsuario As Integer
    Private idArea As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of every request and is shown again only by a
        ' handler that has filled it with errors.
        ucErroresLN.Visible = False

        If IsPostBack = False Then

            ' The IdEmpresa query parameter is optional. A non-numeric value makes CInt throw.
            If Not IsNothing(Request.Item("IdEmpresa")) Then

                idEmpresa = CInt(Request.Item("IdEmpresa"))

                If idEmpresa > 0 Then
                    CargarNombreEmpresa(CInt(Request.Item("IdEmpresa")))
                End If
            End If

            ' CargarCombos must run before CargarUsuario, because CargarUsuario sets SelectedValue
            ' on drpPerfil and drpEmpresa, and those values must already be present among the
            ' bound items.
            CargarCombos()

            If Not IsNothing(Request.Params("IdUsuario")) Then
                idUsuario = CInt(Request.Item("IdUsuario"))
                'Si es actualizacion de datos
                Dim dtwUsuario As DsUsuario = CargarUsuario(idUsuario)
                ' By now drpPerfil holds the loaded user's profile, so the rows match that user.
                ' For profile 4 the idArea field has already been set by CargarUsuario, and
                ' CargarArea uses it.
                MostrarElementosPerfil(CType(drpPerfil.SelectedValue, Integer))
                SeleccionarAreaUsuario(dtwUsuario)
            End If

            ' Storing the ids in labels is what carries them to later postbacks. Without an
            ' IdUsuario parameter the label becomes "0", so OcultarMostrarPassword shows the
            ' password fields of a new user.
            lblIdEmpresa.Text = idEmpresa
            lblIdUsuario.Text = idUsuario
            OcultarMostrarPassword(idUsuario)

        End If

        ' This block runs on every request, including postbacks. Load fires before control event
        ' handlers, so the handlers see the restored fields. After the first load the labels
        ' always hold an integer, so these checks pass.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdUsuario.Text <> "" Then
            idUsuario = CInt(lblIdUsuario.Text)
        End If

        ' Whenever a password was posted, a copy of it is kept in the hidden field txtHPassword.
        If txtPassword.Text <> "" Then
            txtHPassword.Value = txtPassword.Text
        End If

        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If

        ' The change-password button is registered in BasePage's ControlesExcluidosReadOnly
        ' collection on every load.
        ControlesExcluidosReadOnly.Add(btnCambiarPassword)

    End Sub

    ''' <summary>
    ''' An id above 0 means an existing user: only the change-password row is shown, and the
    ''' password rows stay hidden until btnCambiarPassword is clicked. For id 0 (a new user) the
    ''' password rows are shown at once. If any named row is missing from tblDatosUsuario,
    ''' FindControl returns Nothing and setting Visible throws.
    ''' </summary>
    Private Sub OcultarMostrarPassword(ByVal idUsuario As Integer)

        If idUsuario > 0 Then
            tblDatosUsuario.FindControl("trCambiarPassword").Visible = True
            tblDatosUsuario.FindControl("trPassword").Visible = False
            tblDatosUsuario.FindControl("trRepitaPassword").Visible = False
        Else
            tblDatosUsuario.FindControl("trCambiarPassword").Visible = False
            tblDatosUsuario.FindControl("trPassword").Visible = True
            tblDatosUsuario.FindControl("trRepitaPassword").Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Reselects the user's area and office from the first row. Any exception, such as a value not
    ''' found in a list, is swallowed, and the selections stay as they were.
    ''' </summary>
    Private Sub SeleccionarAreaUsuario(ByVal dtwUsuario As DsUsuario)

        Try
            If dtwUsuario.TblUsuario(0).idArea > 0 Then
                drpDepenedencia.SelectedValue = dtwUsuario.TblUsuario(0).idArea
                CargarOficina(dtwUsuario.TblUsuario(0).idArea)
                drpOficina.SelectedValue = dtwUsuario.TblUsuario(0).idOficina
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads the name from the first returned row, so the company id must exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        lblNombreE.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Binds every company and profile. It expects the session entry WebCambios.DATOS_SESION to
    ''' hold a Sesion.
    ''' </summary>
    Private Sub CargarCombos()

        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtw As DsEmpresa.tblEmpresaDataTable = servicio.ConsultarEmpresa()

        drpEmpresa.DataSource = dtw
        drpEmpresa.DataValueField = dtw.idEmpresaColumn.ColumnName
        drpEmpresa.DataTextField = dtw.nombreEmpresaColumn.ColumnName
        drpEmpresa.DataBind()

        Dim dtwPerfiles As DsPerfil
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        dtwPerfiles = servicio.ConsultarPerfiles()


        drpPerfil.DataSource = dtwPerfiles
        drpPerfil.DataValueField = dtwPerfiles.TblPerfil.idPerfilColumn.ColumnName
        drpPerfil.DataTextField = dtwPerfiles.TblPerfil.nombrePerfilColumn.ColumnName
        drpPerfil.DataBind()

        ' For a session with profile 11, the session's own company is preselected; if that id is
        ' not in the list, the error is swallowed. The profile-11 layout is then applied, and
        ' drpEmpresa ends up enabled. Every other session starts with the profile-1 layout.
        If sesion.IdPerfil = 11 Then
            drpEmpresa.Enabled = False
            Try
                drpEmpresa.SelectedValue = sesion.IdEmpresa
            Catch ex As Exception
            End Try

            MostrarElementosPerfil(11)
            drpEmpresa.Enabled = True
        Else
            MostrarElementosPerfil(1)
        End If

    End Sub

#Region "Mostrar elementos por perfil seleccionado"

    Protected Sub drpPerfil_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpPerfil.SelectedIndexChanged
        MostrarElementosPerfil(CType(drpPerfil.SelectedValue, Integer))
    End Sub

    ''' <summary>
    ''' All three rows are first made visible, and then each case narrows them. Profiles 1, 3, 5, 6,
    ''' 9, 11, 12 and 13 show only the company row. Profiles 4 and 10 add the area row, and 7 and 8
    ''' add both area and office. An id not listed leaves all three rows visible.
    ''' </summary>
    Private Sub MostrarElementosPerfil(ByVal idPerfil As Integer)

        tblDatosUsuario.FindControl("trEmpresa").Visible = True
        tblDatosUsuario.FindControl("trArea").Visible = True
        tblDatosUsuario.FindControl("trOficina").Visible = True


        Select Case idPerfil
            Case 1
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

            Case 5, 6, 9, 11, 12
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

            Case 3
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

            Case 4
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = False
                ' CargarArea can call CargarOficina here, which sets the office row to Visible
                ' again when the first area (or the user's area) has offices. So for profiles 4
                ' and 10 the office row can end up shown after all.
                CargarArea(drpEmpresa.SelectedValue, idArea, idPerfil)

            Case 10
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = False
                CargarArea(drpEmpresa.SelectedValue, idArea, idPerfil)

            Case 7, 8
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = True
                ' Here CargarArea receives 7 or 8, so it loads only areas. The office list stays
                ' unbound until the area dropdown changes, even though its row is visible.
                CargarArea(drpEmpresa.SelectedValue, idArea, drpPerfil.SelectedValue)

            Case 13
                tblDatosUsuario.FindControl("trEmpresa").Visible = True
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' When the company changes, area and office visibility are reapplied and the areas are
    ''' reloaded for the new company. Profiles 1 and 13 have no case here and keep their current
    ''' rows. For 7 and 8 the office row is hidden here, unlike MostrarElementosPerfil, until an
    ''' area is chosen.
    ''' </summary>
    Protected Sub drpEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpEmpresa.SelectedIndexChanged

        Select Case drpPerfil.SelectedValue
            Case 5, 6, 12, 11, 9
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

            Case 3
                tblDatosUsuario.FindControl("trArea").Visible = False
                tblDatosUsuario.FindControl("trOficina").Visible = False

            Case 4
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = False
                CargarArea(drpEmpresa.SelectedValue, idArea, drpPerfil.SelectedValue)

            Case 10
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = False
                CargarArea(drpEmpresa.SelectedValue, idArea, drpPerfil.SelectedValue)

            Case 7, 8
                tblDatosUsuario.FindControl("trArea").Visible = True
                tblDatosUsuario.FindControl("trOficina").Visible = False
                CargarArea(drpEmpresa.SelectedValue, idArea, drpPerfil.SelectedValue)

        End Select

    End Sub

    ''' <summary>
    ''' Binds the areas of the given company. Offices are loaded straight away only for profiles 4
    ''' and 10. For example, with idAreaUsuario 0 and a first area whose id is 7, CargarOficina(7)
    ''' runs. An empty area list binds an empty dropdown and loads no offices.
    ''' </summary>
    Private Sub CargarArea(ByVal idEmpresa As Integer, ByVal idAreaUsuario As Integer, ByVal idPerfil As Integer)

        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsAreaOrganizacional = servicio.ConsultarAreas(idEmpresa)
        drpDepenedencia.DataSource = ds.TblAreaOrganizacional
        drpDepenedencia.DataTextField = ds.TblAreaOrganizacional.nombreAreaColumn.ColumnName
        drpDepenedencia.DataValueField = ds.TblAreaOrganizacional.idAreaColumn.ColumnName
        drpDepenedencia.DataBind()

        If ds.TblAreaOrganizacional.Count > 0 Then
            If idPerfil = 4 Then
                ' A nonzero area from the loaded user wins over the first area of the list.
                If idAreaUsuario <> 0 Then
                    CargarOficina(idAreaUsuario)
                Else
                    CargarOficina(ds.TblAreaOrganizacional(0).idArea)
                End If
            ElseIf idPerfil = 10 Then
                If idAreaUsuario <> 0 Then
                    CargarOficina(idAreaUsuario)
                Else
                    CargarOficina(ds.TblAreaOrganizacional(0).idArea)
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' A change of area reloads the offices of the newly selected area.
    ''' </summary>
    Protected Sub drpDepenedencia_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpDepenedencia.SelectedIndexChanged
        CargarOficina(drpDepenedencia.SelectedValue)
    End Sub

    ''' <summary>
    ''' The area is looked up by its id together with drpEmpresa's current value, and the code
    ''' expects at least one returned row.
    ''' </summary>
    Private Sub CargarOficina(ByVal idArea As Integer)

        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dSetArea As DsAreaOrganizacional

        dSetArea = servicio.BuscarAreaPorIdentificador(idArea, drpEmpresa.SelectedValue)

        ' If the area has no offices, the row is hidden and drpOficina is not rebound, so it keeps
        ' whatever items it had before.
        If Not dSetArea.TblAreaOrganizacional(0).tieneOficinas Then
            tblDatosUsuario.FindControl("trOficina").Visible = False
            Exit Sub
        End If

        tblDatosUsuario.FindControl("trOficina").Visible = True

        Dim ds As DsOficina = servicio.ConsultarOficinas(idArea)
        drpOficina.DataSource = ds.TblOficina
        drpOficina.DataTextField = ds.TblOficina.nombreOficinaColumn.ColumnName
        drpOficina.DataValueField = ds.TblOficina.idOficinaColumn.ColumnName
        drpOficina.DataBind()
    End Sub

#End Region

    ''' <summary>
    ''' Showing the password rows makes txtPassword.Visible true in btnAceptar_Click. A child
    ''' control reports Visible as false while its parent row is hidden. That is how a new password
    ''' gets sent for an existing user.
    ''' </summary>
    Protected Sub btnCambiarPassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCambiarPassword.Click
        tblDatosUsuario.FindControl("trCambiarPassword").Visible = False
        tblDatosUsuario.FindControl("trPassword").Visible = True
        tblDatosUsuario.FindControl("trRepitaPassword").Visible = True
    End Sub

    ''' <summary>
    ''' Fills the form from the user record. Login and profile are locked, and the record is
    ''' returned for SeleccionarAreaUsuario. Only profile 4 with an area preselects and disables its
    ''' area and office.
    ''' </summary>
    Private Function CargarUsuario(ByVal IdUsuario As Integer) As DsUsuario

        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtwUsuario As DsUsuario = servicio.ConsultarUsuarioPoridUsuario(IdUsuario)

        txtLogin.Text = dtwUsuario.TblUsuario(0).login
        txtLogin.ReadOnly = True
        txtNombreUsuario.Text = dtwUsuario.TblUsuario(0).nombreUsuario
        txtApellidoUsuario.Text = dtwUsuario.TblUsuario(0).apellidoUsuario
        txtCedula.Text = dtwUsuario.TblUsuario(0).cedula
        txtEmail.Text = dtwUsuario.TblUsuario(0).email

        drpPerfil.SelectedValue = dtwUsuario.TblUsuario(0).idPerfil
        ' A null expiry falls back to 30, which must match an item of drpDiasVencimiento.
        If dtwUsuario.TblUsuario(0).IsvencimientoPasswordNull Then
            drpDiasVencimiento.SelectedValue = 30
        Else
            drpDiasVencimiento.SelectedValue = dtwUsuario.TblUsuario(0).vencimientoPassword
        End If

        drpPerfil.Enabled = False

        If dtwUsuario.TblUsuario(0).idEmpresa > 0 Then
            ' If the company is not in the list, the exception skips the whole area and office
            ' block.
            Try
                drpEmpresa.SelectedValue = dtwUsuario.TblUsuario(0).idEmpresa

                If dtwUsuario.TblUsuario(0).idArea > 0 And dtwUsuario.TblUsuario(0).idPerfil = 4 Then
                    idArea = dtwUsuario.TblUsuario(0).idArea
                    lblIdArea.Text = idArea
                    CargarArea(drpEmpresa.SelectedValue, idArea, dtwUsuario.TblUsuario(0).idPerfil)
                    drpDepenedencia.SelectedValue = dtwUsuario.TblUsuario(0).idArea
                    CargarOficina(idArea)

                    drpDepenedencia.Enabled = False
                    Try
                        drpOficina.SelectedValue = dtwUsuario.TblUsuario(0).idOficina
                        drpOficina.Enabled = False
                    Catch ex As Exception
                    End Try


                End If

            Catch sysEx As Exception

            End Try
        End If

        ' Profiles 12 and 11 hide the company and area rows for the loaded user.
        If dtwUsuario.TblUsuario(0).idPerfil = 12 Or dtwUsuario.TblUsuario(0).idPerfil = 11 Then
            trEmpresa.Visible = False
            trArea.Visible = False
        End If

        If dtwUsuario.TblUsuario(0).activo = True Then
            rdoSi.Checked = True
            rdoNo.Checked = False
        Else
            rdoSi.Checked = False
            rdoNo.Checked = True
        End If

        Return dtwUsuario
    End Function

    ''' <summary>
    ''' Builds a one-row DsUsuario from the form, checks the password and the duplicate cedula, and
    ''' then saves. An id of 0 marks a new user.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click

        Dim dtwUsuario As New DsUsuario

        ' Adding the row first is what makes TblUsuario(0) valid for every assignment below.
        dtwUsuario.TblUsuario.AddTblUsuarioRow(dtwUsuario.TblUsuario.NewTblUsuarioRow)

        If lblIdUsuario.Text <> "" Then
            dtwUsuario.TblUsuario(0).idUsuario = CInt(lblIdUsuario.Text)
        Else
            dtwUsuario.TblUsuario(0).idUsuario = 0
        End If

        dtwUsuario.TblUsuario(0).login = txtLogin.Text
        dtwUsuario.TblUsuario(0).nombreUsuario = txtNombreUsuario.Text
        dtwUsuario.TblUsuario(0).apellidoUsuario = txtApellidoUsuario.Text
        dtwUsuario.TblUsuario(0).cedula = txtCedula.Text

        ' An empty email is stored as a single space rather than an empty string.
        If txtEmail.Text = "" Then
            dtwUsuario.TblUsuario(0).email = " "
        Else
            dtwUsuario.TblUsuario(0).email = txtEmail.Text
        End If

        dtwUsuario.TblUsuario(0).idPerfil = drpPerfil.SelectedValue
        dtwUsuario.TblUsuario(0).vencimientoPassword = drpDiasVencimiento.SelectedValue

        ' Each profile decides which of company, area and office are taken from the dropdowns and
        ' which are forced to 0. A profile with no case leaves those columns at the new row's
        ' defaults.
        Select Case dtwUsuario.TblUsuario(0).idPerfil

            Case 1
                dtwUsuario.TblUsuario(0).idEmpresa = 0
                dtwUsuario.TblUsuario(0).idArea = 0
                dtwUsuario.TblUsuario(0).idOficina = 0
                dtwUsuario.TblUsuario(0).idPerfil = 1

            Case 5, 6, 9, 11, 12
                dtwUsuario.TblUsuario(0).idEmpresa = drpEmpresa.SelectedValue
                dtwUsuario.TblUsuario(0).idArea = 0
                dtwUsuario.TblUsuario(0).idOficina = 0

            Case 3
                dtwUsuario.TblUsuario(0).idEmpresa = drpEmpresa.SelectedValue
                dtwUsuario.TblUsuario(0).idArea = 0
                dtwUsuario.TblUsuario(0).idOficina = 0

            Case 4, 7, 8, 10
                dtwUsuario.TblUsuario(0).idEmpresa = drpEmpresa.SelectedValue
                dtwUsuario.TblUsuario(0).idArea = drpDepenedencia.SelectedValue
                ' An office list with no selection, as happens when the area has no offices, is
                ' saved as office 0.
                If drpOficina.SelectedValue = "" Then
                    dtwUsuario.TblUsuario(0).idOficina = 0
                Else
                    dtwUsuario.TblUsuario(0).idOficina = drpOficina.SelectedValue
                End If

            Case 13
                dtwUsuario.TblUsuario(0).idEmpresa = drpEmpresa.SelectedValue
                dtwUsuario.TblUsuario(0).idArea = 0
                dtwUsuario.TblUsuario(0).idOficina = 0

        End Select

        dtwUsuario.TblUsuario(0).activo = rdoSi.Checked

        ' False when the password rows are hidden, which is an existing user who did not click
        ' change password. In that case an empty password is sent.
        If txtPassword.Visible Then

            Dim valor As String = txtPassword.Text
            Dim esNumerica As Boolean
            Dim caracter As String
            Dim esNumero As Integer

            ' esNumerica becomes true as soon as any single character is a digit. So "abc" is
            ' rejected and "abc1" is accepted. An empty password runs no iterations and is
            ' rejected.
            For Each caracter In valor
                If (Integer.TryParse(caracter, esNumero)) Then
                    esNumerica = True
                End If
            Next

            ' The exception is thrown and caught at once. Its only effect is to show the
            ' already-filled error control and leave before anything is saved.
            Try
                If Not esNumerica Then
                    Dim excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio = New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio()
                    Dim ErrorAuditoria As Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio = New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio()
                    ErrorAuditoria.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblContrasenaNumero"))
                    excepcion.agregarError(ErrorAuditoria)
                    ucErroresLN.llenarErrores(excepcion)
                    Throw excepcion
                End If

                dtwUsuario.TblUsuario(0).password = txtPassword.Text
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try
        Else
            dtwUsuario.TblUsuario(0).password = ""
        End If

        ' The cedula lookup goes straight to DaoUsuario rather than through the service.
        Dim MiDaoUsuario As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoUsuario
        Dim UsuarioRepetido As DataSet = MiDaoUsuario.ConsultarUsuarioPorCedula(dtwUsuario.TblUsuario(0).cedula)


        Try
            ' The duplicate cedula blocks only a new user (id 0). Edits skip this check even when
            ' other rows share the cedula.
            If UsuarioRepetido.Tables(0).Rows.Count > 0 And dtwUsuario.TblUsuario(0).idUsuario = 0 Then

                Dim excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio = New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio()
                Dim ErrorAuditoria As Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio = New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio()
                ErrorAuditoria.Descripcion = String.Format(GetLocalResourceObject("UsuarioRepetido"))
                excepcion.agregarError(ErrorAuditoria)
                ucErroresLN.llenarErrores(excepcion)
                Throw excepcion

            End If


        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        Dim servicio As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Try
            ' GuardarUsuario returns the user's id, which is stored in the label. The next
            ' postback's Page_Load then restores it, so btnModificar sends the saved id. The form
            ' is then reloaded in edit mode, with the password rows hidden again.
            lblIdUsuario.Text = servicio.GuardarUsuario(dtwUsuario)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnModificar.Visible = True
            btnAceptar.Visible = False

            CargarUsuario(CInt(lblIdUsuario.Text))
            OcultarMostrarPassword(CInt(lblIdUsuario.Text))

        Catch excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcion)
            btnAceptar.Visible = True
            btnCancelar.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' A session with profile 11 returns to the user list filtered by its own company.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If sesion.IdPerfil = 11 Then
            Response.Redirect("ListarUsuarios.aspx?IdEmpresa=" & sesion.IdEmpresa)
        Else
            Response.Redirect("ListarUsuarios.aspx")
        End If
    End Sub

    ''' <summary>
    ''' idUsuario and idEmpresa here come from the labels restored in Page_Load, so after a save
    ''' they hold the saved user's values.
    ''' </summary>
    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If sesion.IdPerfil = 11 Then
            Response.Redirect("EditarUsuario.aspx?IdEmpresa=" & idEmpresa & "&IdUsuario=" & idUsuario)
        Else
            Response.Redirect("EditarUsuario.aspx?IdUsuario=" & idUsuario)
        End If
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to the page stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub
End Class
