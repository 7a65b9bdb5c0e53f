Imports ZalsaNex.WebCambios
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class EditarOficina
    Inherits BasePage

    Protected WithEvents lblIdArea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanMejoramientoAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdAcciontratamiento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblConfiguracionFuncionarios As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblMantenimientoOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblArea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreArea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblnombreOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtNombreOficina As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvNombreOficina As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblNombreObligatorio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDescripcionOficina As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtDescripcionOficina As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents rfvDescripcionOficina As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblDescripcionObligatorio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents cvDescripcionOficina As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblZona As Global.System.Web.UI.WebControls.Label
    Protected WithEvents drpZona As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents rfvZona As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblCodigo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtCodigo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnAgregarOficina As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAdicionarOtraOficina As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Private idEmpresa As Integer
    Private idArea As Integer
    Private idOficina As Integer
    Private idEstudio As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private idAcciontratamiento As Integer
    Private configuracionFuncionarios As Integer

    ''' <param name="sender">Objeto que invoca</param>
    ''' <param name="e">argumentos de evento</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of every request, so business-logic errors show
        ' only on the postback that raised them.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Request searches the query string, form, cookies and server variables; when
            ' IdEstudio is absent the label reads back as empty, and every later `<> ""` test
            ' treats that as "no study".
            lblIdEstudio.Text = Request("IdEstudio")

            If Not IsNothing(Request.Params("IdArea")) Then
                ' The parameter is converted to Integer implicitly, so a non-numeric IdArea throws
                ' here.
                idArea = Request.Params("IdArea")

                ' Order matters: CargarArea sets idEmpresa, and CargarComboZona reads it to list
                ' that company's zones.
                CargarArea(idArea)
                CargarComboZona()
            End If

            If Not IsNothing(Request.Params("IdOficina")) Then
                idOficina = Request.Params("IdOficina")

                ' This runs after the zone combo is bound, so the office's saved zone can be
                ' selected. It also overwrites lblIdArea with the office's own area.
                CargarOficina(idOficina)
            End If

            ' When a study is present, its type is stored for the redirect logic in the button
            ' handlers, and the office code field is hidden.
            If lblIdEstudio.Text <> "" Then
                idEstudio = Request("IdEstudio")
                ObtenerTipoEstudioPorIdEstudio(lblIdEstudio.Text)
                Me.lblCodigo.Visible = False
                Me.txtCodigo.Visible = False
            End If

            ' These labels hold the request values in view state, so the ids survive postbacks,
            ' where the query string may not be re-read.
            lblIdArea.Text = idArea
            lblIdOficina.Text = idOficina

            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = Request("IdPlanMejoramientoAmenaza")
            End If
            ' This is assigned even when the parameter is missing, which leaves the label empty
            ' and marks "no improvement plan" for later checks.
            lblIdPlanMejoramientoAmenaza.Text = Request("IdPlanMejoramientoAmenaza")

            If Not IsNothing(Request("IdAcciontratamiento")) Then
                idAcciontratamiento = Request("IdAcciontratamiento")
                Me.lblCodigo.Visible = False
                Me.txtCodigo.Visible = False
            End If
            ' An empty label here means no treatment action. When the action is present, the code
            ' field was hidden just above.
            lblIdAcciontratamiento.Text = Request("IdAcciontratamiento")

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
            End If
            lblConfiguracionFuncionarios.Text = Request("ConfiguracionFuncionarios")

            ' Button permissions are set only on the first load; the Enabled state then persists
            ' through view state on postbacks.
            Permisos()
        End If
        ' On every request, including postbacks, the private fields are rebuilt from the hidden
        ' labels, because page fields do not survive between requests and the click handlers read
        ' idArea and idEstudio.
        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdOficina.Text <> "" Then
            idOficina = lblIdOficina.Text
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        End If

        If lblIdAcciontratamiento.Text <> "" Then
            idAcciontratamiento = lblIdAcciontratamiento.Text
        End If

        If lblConfiguracionFuncionarios.Text <> "" Then
            configuracionFuncionarios = lblConfiguracionFuncionarios.Text
        End If

    End Sub

    Protected Sub Permisos()
        ' This expects the login to have stored a Sesion object under this key; the profile id
        ' alone decides which save buttons are usable.
        Dim Perfil As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case Perfil.IdPerfil
            ' Profile 6 can never save an office from this page.
            Case 6
                btnAgregarOficina.Enabled = False
                btnAdicionarOtraOficina.Enabled = False
            Case 3
                ' Profile 3 can save only when the page was opened with a study id. For any other
                ' profile the buttons keep their markup state.
                btnAgregarOficina.Enabled = Not lblIdEstudio.Text = ""
                btnAdicionarOtraOficina.Enabled = Not lblIdEstudio.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Carga los datos del area a la cual pertenece la oficina.
    ''' </summary>
    ''' <param name="IdArea">Identificador del area</param>
    Private Sub CargarArea(ByVal IdArea As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsArea As DsAreaOrganizacional

        ' Only the first row is read, so the area id must exist. The area's company id is taken
        ' from it because the page receives no company id directly.
        DsArea = ConfiguracionEmpresa.CargarAreaOrganizacional(IdArea)

        lblNombreArea.Text = ":  " & DsArea.TblAreaOrganizacional(0).nombreArea
        lblIdEmpresa.Text = DsArea.TblAreaOrganizacional(0).idEmpresa
        ' This sets the field that CargarComboZona uses next. The same value is kept in
        ' lblIdEmpresa for restoring on postbacks.
        idEmpresa = lblIdEmpresa.Text
        CargarNombreEmpresa(idEmpresa)
    End Sub

    ''' <summary>
    ''' Carga los datos de la empresa al cual pertenece.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa.</param>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        dsEmpresa = configuracionEmpresa.CargarEmpresa(idEmpresa)

        ' The company name is display-only; nothing else on the page reads it.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Carga los datos a editar de la oficina.
    ''' </summary>
    ''' <param name="IdOficina">Identificador de la oficina</param>
    Private Sub CargarOficina(ByVal IdOficina As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsOficina As DsOficina

        ' The form fields are filled from the first row returned for the office id.
        DsOficina = ConfiguracionEmpresa.CargarOficina(IdOficina)

        txtNombreOficina.Text = DsOficina.TblOficina(0).nombreOficina
        txtDescripcionOficina.Text = DsOficina.TblOficina(0).descripcionOficina
        lblIdArea.Text = DsOficina.TblOficina(0).idArea
        ' codigo is a nullable column; the typed row property would throw on a null value, so the
        ' Is…Null check comes first.
        If Not DsOficina.TblOficina(0).IscodigoNull Then txtCodigo.Text = DsOficina.TblOficina(0).codigo
        ' A zone id of 0 means the office has no zone, so nothing is selected.
        If DsOficina.TblOficina(0).idZona <> 0 Then
            Try
                ' If the stored zone is not among the company's bound zones, setting SelectedValue
                ' throws. The empty catch then leaves the combo at its default selection.
                drpZona.SelectedValue = DsOficina.TblOficina(0).idZona
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Carga el combo con las zonas de la empresa.
    ''' </summary>
    Private Sub CargarComboZona()
        Dim configuracionEmpresa As IConfiguracionEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsZonas As DsZonaGeografica

        ' The zones come from idEmpresa, which must already be set by CargarArea. Otherwise the
        ' zones for company id 0 are requested.
        dsZonas = configuracionEmpresa.ConsultarZonas(idEmpresa)

        ' The display text is nombreZona and the value is idZona, taken from the typed table's
        ' column names so they match the dataset schema.
        drpZona.DataSource = dsZonas

        drpZona.DataTextField = dsZonas.TblZonaGeografica.nombreZonaColumn.ColumnName
        drpZona.DataValueField = dsZonas.TblZonaGeografica.idZonaColumn.ColumnName

        drpZona.DataBind()

        ' This is called after DataBind, on the already-bound list.
        adicionaVacioADropDown(drpZona)
    End Sub

    ''' <param name="sender">Objeto que invoca</param>
    ''' <param name="e">argumentos de evento</param>
    Protected Sub btnAgregarOficina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarOficina.Click
        ' IsValid covers the required-field validators and the server-side length check in
        ' cvDescripcionOficina_ServerValidate. The save only runs when all of them pass.
        If Page.IsValid Then
            AgregarOficina()
        End If
    End Sub

    ''' <summary>
    ''' Guarda la oficina en la base de datos.
    ''' </summary>
    Private Sub AgregarOficina()
        ' A new one-row dataset is built from the form instead of reusing the loaded one. Every
        ' value is written to row 0.
        Dim dsOficina As New DsOficina
        dsOficina.TblOficina.AddTblOficinaRow(dsOficina.TblOficina.NewTblOficinaRow)

        If lblIdOficina.Text <> "" Then
            dsOficina.TblOficina(0).idOficina = lblIdOficina.Text
        Else
            ' An empty office label means the page was opened without IdOficina, and the row is
            ' sent with id 0.
            dsOficina.TblOficina(0).idOficina = 0
        End If

        dsOficina.TblOficina(0).idArea = lblIdArea.Text
        dsOficina.TblOficina(0).nombreOficina = txtNombreOficina.Text
        dsOficina.TblOficina(0).descripcionOficina = txtDescripcionOficina.Text
        ' SelectedIndex is -1 only when the combo has no items. In that case idZona is left
        ' unassigned on the new row.
        If drpZona.SelectedIndex > -1 Then
            ' A blank selected value is saved as zone 0, the same value CargarOficina treats as
            ' "no zone".
            If Not drpZona.SelectedValue.Trim = "" Then
                dsOficina.TblOficina(0).idZona = drpZona.SelectedValue
            Else
                dsOficina.TblOficina(0).idZona = 0
            End If
        End If
        dsOficina.TblOficina(0).codigo = txtCodigo.Text
        ' Offices saved from this page are always flagged as created by a user.
        dsOficina.TblOficina(0).creadaPorUsuario = True
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Try
            configuracionEmpresa.GuardarOficina(dsOficina)
            ' String.Format with no arguments just returns the localized success text.
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, the save and cancel buttons are swapped for "add another"
            ' and "back", so the same form is not submitted twice.
            btnAgregarOficina.Visible = False
            btnAdicionarOtraOficina.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarOficina.Visible = True
            btnAdicionarOtraOficina.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Redirecciona a la página inicial para cargar register oficinas.
    ''' </summary>
    Protected Sub btnAdicionarOtraOficina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraOficina.Click
        ' Response.Redirect ends the response, so the first matching branch wins. Example: with a
        ' study of type 1 and a plan id, the first redirect runs and the plan parameters are
        ' dropped.
        If lblIdEstudio.Text <> "" Then
            ' The label text is compared with the integer 1 through implicit conversion; the label
            ' was filled by ObtenerTipoEstudioPorIdEstudio on the first load.
            If lblIdTipoEstudio.Text = 1 Then
                Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
            End If
        End If

        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            ' These are the plan and treatment-action context ids; they are carried along so the
            ' new form keeps the same context.
            Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        If lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        ' This is the fallback when no other context matched: only the area and the (possibly
        ' empty) study id are passed.
        Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <param name="sender">Objeto que invoca</param>
    ''' <param name="e">argumentos de evento</param>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The return page is read from session, so a page that opens this one must have stored
        ' "paginaVolver" first.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Vuelve a la página de la lista de oficinas.
    ''' </summary>
    ''' <param name="sender">Objeto que invoca</param>
    ''' <param name="e">argumentos de evento</param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' Here the improvement plan is checked before the study, which is the reverse of the "add
        ' another" handler. The study id comes from the restored idEstudio field, which is 0 when
        ' no study was given.
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & idEstudio)
        End If

        If lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & idEstudio)
        End If

        If lblIdEstudio.Text <> "" Then
            If lblIdTipoEstudio.Text = 1 Then
                Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdEstudio=" & idEstudio)
            End If
            ' Both branches of the type check redirect to the same URL, so any study type ends up
            ' here.
            Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdEstudio=" & idEstudio)
        End If
        ' This is reached only without a plan, configuration or study; lblIdEstudio is empty at
        ' this point, so IdEstudio is passed blank.
        Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <param name="source">origen del evento.</param>
    ''' <param name="args">argumentos del evento.</param>
    Protected Sub cvDescripcionOficina_ServerValidate(ByVal source As Object,
                                                      ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionOficina.ServerValidate
        ' The entered description's length is checked against the TextBox MaxLength, so changing
        ' MaxLength in markup also changes this limit.
        args.IsValid = NumeroCaracteresEsValido(args.Value.Length, txtDescripcionOficina.MaxLength)
        ' The error text is rebuilt on each validation with the current maximum inserted into the
        ' localized "lblMaximoCaracter" format.
        cvDescripcionOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"),
                                                  txtDescripcionOficina.MaxLength)

    End Sub

    ''' <summary>
    ''' This loads the study and keeps only its type id in lblIdTipoEstudio, where the redirect
    ''' handlers read it on later postbacks.
    ''' </summary>
    Private Sub ObtenerTipoEstudioPorIdEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim gestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        gestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = gestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblIdTipoEstudio.Text = dsEstudio.TblEstudio(0).idTipoEstudio
    End Sub

End Class
