Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class EstablecerRelEscenarioObjetivo
    Inherits BasePage

    ''' <summary>
    ''' Each page object lives for one request only, so these three ids are rebuilt in Page_Load on
    ''' every request: from the query string on first load, and from the hidden label texts on
    ''' postbacks.
    ''' </summary>
    Dim idEscenario As Integer
    Dim idEstudioEscenario As Integer
    Dim idEstudio As Integer


    ''' <summary>
    ''' The ids must be restored here because the grid and button handlers run after Load and read
    ''' idEscenario, idEstudio and idEstudioEscenario.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False

        ' The query string is read only on the first request. Copying its ids into the labels at
        ' the end of this block carries them through later postbacks.
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                LlenarDatosObjetivos(CInt(Request.Item("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request.Item("IdEmpresa")))
            End If

            If Not IsNothing(Request.Item("IdEscenario")) Then
                CargarNombreEscenario(CInt(Request.Item("IdEscenario")))
                idEscenario = CInt(Request.Item("IdEscenario"))
            End If

            ' When a study-scenario id is given, the scenario is looked up from it. That lookup
            ' overwrites any idEscenario taken from the IdEscenario parameter just above.
            If Not IsNothing(Request.Item("IdEstudioEscenario")) Then
                idEstudioEscenario = CInt(Request.Item("IdEstudioEscenario"))
                ObtenerIdEscenario(idEstudioEscenario)
            End If

            If Not String.IsNullOrEmpty(Request.Params.Item("IdEstudio")) Then
                idEstudio = CInt(Request.Params.Item("IdEstudio"))
                ObtenerTipoEscenarioPorIdEstudio(CInt(Request.Item("IdEstudio")))
            End If

            Me.lblIdEstudio.Text = Request.Item("IdEstudio")
            Me.lblIdEscenario.Text = Request.Item("IdEscenario")
            Me.lblIdEstudioEscenario.Text = Request.Item("IdEstudioEscenario")
        End If

        ' This runs on every request, first load included. An empty label leaves the field at its
        ' default of 0.
        If Me.lblIdEscenario.Text <> "" Then
            idEscenario = CInt(Me.lblIdEscenario.Text)
        End If

        ' Re-running the lookup on every request keeps the scenario description label and
        ' idEscenario in step with the study-scenario record.
        If Me.lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CInt(Me.lblIdEstudioEscenario.Text)
            ObtenerIdEscenario(idEstudioEscenario)
        End If

        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

        ' The redirects after a saved relation send "Exito", and Request.Item matches keys without
        ' regard to case, so that parameter brings up the success message.
        If Not IsNothing(Request.Item("exito")) Then
            Me.lblRelacionExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            Me.lblRelacionExito.Visible = "true"
        End If
    End Sub


    ''' <summary>
    ''' Binds every control objective of the company to the grid. When the first table has no rows,
    ''' the grid is hidden and the localized "does not exist" message is shown.
    ''' </summary>
    Private Sub LlenarDatosObjetivos(ByVal idEmpresa As Integer)
        Dim ibo As IConfiguracionElementoSGR
        Dim dsDatosObjetivo As DsObjetivoControl

        ibo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsDatosObjetivo = ibo.ConsultarObjetivosControlPorEmpresa(idEmpresa)

        If dsDatosObjetivo.Tables(0).Rows.Count <= 0 Then
            Me.gvListaObjetivo.Visible = False
            Me.lblNoObjetivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoObjetivo.Visible = True
        Else
            Me.gvListaObjetivo.DataSource = dsDatosObjetivo
            Me.gvListaObjetivo.DataBind()
            Me.gvListaObjetivo.Visible = True
            Me.lblNoObjetivo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of the returned scenario table is read, so an id with no scenario makes
    ''' this lookup fail.
    ''' </summary>
    Private Sub CargarNombreEscenario(ByVal idEscenarioCargar As Integer)
        Dim ibo As IConfiguracionElementoSGR
        Dim dsEscenario As DsEscenario

        ibo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsEscenario = ibo.CargarEscenario(idEscenarioCargar)
        Me.lblDescripcionEscenario.Text = ":  " + dsEscenario.TblEscenario(0).descripcionEscenario
    End Sub

    ''' <summary>
    ''' The grid's row command passes the objective id as its argument. A one-row scenario-objective
    ''' dataset is built around it and handed to the business layer.
    ''' </summary>
    Protected Sub gvListaObjetivo_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaObjetivo.RowCommand
        Dim idEmpresa As Integer = CInt(Request.Item("IdEmpresa"))
        Dim iboRelacionEscenarioObjetivo As IConfiguracionElementoSGR
        Dim ExitoInsercion As Integer
        Dim _idObjetivo As Integer
        Dim dsEscenarioObjetivo As New DsEscenarioObjetivo
        ' A blank row is added first so that the fields can be set through index 0 below.
        dsEscenarioObjetivo.TblEscenarioObjetivo.AddTblEscenarioObjetivoRow(dsEscenarioObjetivo.TblEscenarioObjetivo.NewTblEscenarioObjetivoRow)

        Try
            If (e.CommandName = "ESTABLECER RELACION") Then
                _idObjetivo = CInt(e.CommandArgument)

                ' idEscenarioObjetivo is set to 0 for the new relation. The scenario comes from
                ' the field that Page_Load restored on this postback.
                dsEscenarioObjetivo.TblEscenarioObjetivo(0).idEscenarioObjetivo = 0
                dsEscenarioObjetivo.TblEscenarioObjetivo(0).idEscenario = Me.idEscenario
                dsEscenarioObjetivo.TblEscenarioObjetivo(0).idObjetivo = _idObjetivo

                iboRelacionEscenarioObjetivo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
                iboRelacionEscenarioObjetivo.EstablecerRelacionEscenarioObjetivo(dsEscenarioObjetivo)

                ' After the save, the page redirects back to itself with Exito=1. The reload then
                ' shows the success label and rebuilds the page from the query string.
                ExitoInsercion = 1

                ' The query string is converted to Integer. A missing parameter becomes 0, and
                ' comparing an Integer with Nothing means comparing with 0. For example, with no
                ' IdEstudioEscenario the value is 0 and the study or scenario branches are used.
                Dim idEstudioEscenario As Integer = Request.Item("IdEstudioEscenario")

                If idEstudioEscenario <> Nothing Then
                    Response.Redirect("EstablecerRelEscenarioObjetivo.aspx?IdEstudioEscenario=" & idEstudioEscenario & "&IdEmpresa=" & idEmpresa & "&Exito=" & ExitoInsercion & "&IdEstudio=" & Me.lblIdEstudio.Text)
                ElseIf Me.lblIdEstudio.Text <> "" AndAlso Me.lblIdEstudio.Text <> "0" Then
                    Response.Redirect("EstablecerRelEscenarioObjetivo.aspx?IdEmpresa=" & idEmpresa & "&IdEscenario=" & idEscenario & "&IdEstudio=" & idEstudio & "&Exito=" & ExitoInsercion & "&IdEstudio=" & Me.lblIdEstudio.Text)
                Else
                    Response.Redirect("EstablecerRelEscenarioObjetivo.aspx?IdEscenario=" & idEscenario & "&IdEmpresa=" & idEmpresa & "&Exito=" & ExitoInsercion & "&IdEstudio=" & Me.lblIdEstudio.Text)
                End If
            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-layer exceptions are caught here. The error control lists them and the
            ' success label is hidden, so any other exception propagates.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.lblRelacionExito.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' When a search criterion and a search mode are both set, paging re-runs the search so the
    ''' filtered results stay in the grid. Otherwise the full company list is reloaded for the new
    ''' page.
    ''' </summary>
    Protected Sub gvListaObjetivo_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaObjetivo.PageIndexChanging
        Dim idEmpresa As Integer = CInt(Request.Item("IdEmpresa"))
        Dim ibo As IConfiguracionElementoSGR
        Dim dsDatosObjetivos As DsObjetivoControl

        If Me.txtCriterio.Text <> "" AndAlso Me.rblCriterio.SelectedValue <> "" Then
            ' The new page index is set before btnBuscar_Click binds the grid, so the bind uses
            ' this page.
            Me.gvListaObjetivo.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Return
        End If

        ibo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsDatosObjetivos = ibo.ConsultarObjetivosControlPorEmpresa(idEmpresa)

        Me.gvListaObjetivo.PageIndex = e.NewPageIndex
        Me.gvListaObjetivo.DataSource = dsDatosObjetivos
        Me.gvListaObjetivo.DataBind()
    End Sub

    ''' <summary>
    ''' Resolves the scenario behind a study-scenario record from the first returned row, stores it
    ''' in idEscenario, and shows its description.
    ''' </summary>
    Private Sub ObtenerIdEscenario(ByVal idEstudioEscenario As Integer)
        Dim ibo As ISistemaGestionRiesgosEtapaTres
        Dim dsEstudioEscenario As DsEstudioEscenario

        ibo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dsEstudioEscenario = ibo.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)

        idEscenario = dsEstudioEscenario.TblEstudioEscenario(0).idEscenario
        CargarNombreEscenario(idEscenario)
    End Sub

    ''' <summary>
    ''' The field idEstudioEscenario is 0 when no study-scenario id came in, so a nonzero value
    ''' returns to the risk-management relation page. Otherwise the scenario relation list is
    ''' opened.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = CInt(Request.Item("IdEmpresa"))

        If idEstudioEscenario <> Nothing Then
            Response.Redirect("../SistemaGestionRiesgos/EstablecerRelacionObjetivosControlConEscenarios.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudioEscenario=" + CStr(idEstudioEscenario) + "&IdEstudio=" + Me.lblIdEstudio.Text)
        ElseIf Me.lblIdEstudio.Text <> "" Then
            Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEscenario=" + CStr(idEscenario) + "&IdEstudio=" + CStr(idEstudio))
        Else
            Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEscenario=" + CStr(idEscenario) + "&IdEstudio=" + Me.lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows the company name from the first row of the loaded company table.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim ibo As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        ibo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = ibo.CargarEmpresa(idEmpresa)

        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub ObtenerTipoEscenarioPorIdEstudio(ByVal idEstudio As Integer)
        Dim bo As ISistemaGestionRiesgosEtapaUno
        bo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = bo.CargarEstudio(idEstudio)
    End Sub


    ''' <summary>
    ''' Filters the objective grid by the selected radio option. "codigo" searches by numeric
    ''' identifier and "descripcion" searches by text within the company. Any other selection
    ''' changes nothing.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim iboConfiguracionSGR As IConfiguracionElementoSGR
        iboConfiguracionSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        If (Me.rblCriterio.SelectedValue = "codigo") Then
            Dim varTmpCodigo As Integer
            ' Non-numeric input such as "12a" fails TryParse. It shows the invalid-code message
            ' and hides the grid instead of throwing.
            If (Int32.TryParse(Me.txtCriterio.Text, varTmpCodigo)) Then
                varTmpCodigo = CInt(Me.txtCriterio.Text)
                ' The identifier search receives only the code, not the company id.
                Dim dsDatosObjetivo As DsObjetivoControl = iboConfiguracionSGR.BuscarObjetivoControlPorIdentificador(varTmpCodigo)

                If dsDatosObjetivo.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaObjetivo.Visible = False
                    Me.lblNoObjetivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    Me.lblNoObjetivo.Visible = True
                Else
                    Me.gvListaObjetivo.DataSource = dsDatosObjetivo
                    Me.gvListaObjetivo.DataBind()
                    Me.gvListaObjetivo.Visible = True
                    Me.lblNoObjetivo.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If
            Else
                Me.lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaObjetivo.Visible = False
            End If
        ElseIf (Me.rblCriterio.SelectedValue = "descripcion") Then
            ' The description search is scoped to the company from the query string, and
            ' txtCriterio is passed as typed.
            Dim dsDatosObjetivo As DsObjetivoControl = iboConfiguracionSGR.BuscarObjetivoControlPorDescripcion(CInt(Request.Item("IdEmpresa")), txtCriterio.Text)

            If dsDatosObjetivo.Tables(0).Rows.Count <= 0 Then
                Me.gvListaObjetivo.Visible = False
                Me.lblCodigoNoValido.Visible = False
                Me.lblNoObjetivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoObjetivo.Visible = True
                Me.lblCodigoNoValido.Visible = False
            Else
                Me.gvListaObjetivo.DataSource = dsDatosObjetivo
                Me.gvListaObjetivo.DataBind()
                Me.gvListaObjetivo.Visible = True
                Me.lblNoObjetivo.Visible = False
                Me.lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub
End Class
