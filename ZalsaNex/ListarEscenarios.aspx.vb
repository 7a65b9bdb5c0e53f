Option Strict On
Option Explicit On

Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI

''' <summary>
''' Lists a company's scenarios in a grid and routes row, search, paging and navigation actions to
''' other pages. On first load it reads IdEmpresa, IdEstudio and IdTipoEscenario from the request
''' and binds the grid. With a study, the scenario type comes from the study, and type 4 switches to
''' the per-process query. The ids are copied into labels, whose Text ASP.NET keeps in view state by
''' default, so every later postback rebuilds the private id fields from those labels before any
''' event handler runs. The session profile decides whether adding and deleting are enabled.
''' </summary>
Public Class ListarEscenarios
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblMensajeBorrado As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblListadoEscenariosAplicacion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblListadoEscenariosTI As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblListadoEscenariosIT As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblListadoEscenarios As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblCodigoNoValido As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaEscenario As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblBuscar As Global.System.Web.UI.WebControls.Label
    Protected WithEvents rblCriterio As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents rfvTipoBusqueda As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblSeleccionCriterio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents txtCriterio As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnBuscar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents rfvBusqueda As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lblBusqueda As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnReporteRelacion As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAgregarEscenario As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Instance fields do not survive between requests, so Page_Load refills these three from the
    ''' labels on every request. Each stays 0 when its label is empty.
    ''' </summary>
    Private idTipoEscenario As Integer
    Private idEstudio As Integer
    Private idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on every request so the business-error panel only shows on the request whose
        ' handler raised the error.
        ucErroresLN.Visible = False
        If Not (IsPostBack) Then
            ' A missing parameter yields Nothing, and a Label returns "" for Nothing, so the
            ' empty-string checks below stand for "parameter absent".
            lblIdEmpresa.Text = CType(Request("IdEmpresa"), String)
            lblIdEstudio.Text = CType(Request("IdEstudio"), String)

            If lblIdEstudio.Text <> "" Then
                ' Loads the study, sets both type labels from it and binds the grid. A non-numeric
                ' IdEstudio throws here.
                ObtenerTipoEscenarioPorIdEstudio(CType(lblIdEstudio.Text, Integer))
                btnReporteRelacion.Visible = False
            End If
            ' Only looks up the company name when IdEmpresa was supplied. CargarNombreEmpresa
            ' expects the company to exist.
            If Not (IsNothing(Request("IdEmpresa"))) Then
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
            End If
            ' Runs after the study branch. When both IdEstudio and IdTipoEscenario are present,
            ' the grid is bound a second time by type, and the requested type replaces the study's
            ' type in the field.
            If Not (IsNothing(Request("IdTipoEscenario"))) Then
                idTipoEscenario = CType(Request("IdTipoEscenario"), Integer)
                LlenarDatosEscenarios(CType(Request("IdEmpresa"), Integer), CType(Request("IdTipoEscenario"), Integer))
            End If
            ' If neither the study nor the request set a type, the field is still 0, so the label
            ' becomes "0" and the heading falls into Case Else.
            lblIdTipoEscenario.Text = CStr(idTipoEscenario)
            Permisos()
        End If

        ' Runs on postbacks too. The labels are the only source for these ids after the first
        ' request.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = CInt(lblIdTipoEstudio.Text)
        End If
        If lblIdTipoEscenario.Text <> "" Then
            idTipoEscenario = CInt(lblIdTipoEscenario.Text)
        End If

        ' Types 1, 2 and 3 each show their own heading and breadcrumb label. Any other value, such
        ' as 0 or 4, shows only the generic heading.
        Select Case idTipoEscenario
            Case 1
                lblListadoEscenariosAplicacion.Visible = True
                lblRuta1.Visible = True
            Case 2
                lblListadoEscenariosTI.Visible = True
                lblRuta2.Visible = True
            Case 3
                lblListadoEscenariosIT.Visible = True
                lblRuta3.Visible = True
            Case Else
                lblListadoEscenarios.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Reads the profile from the Sesion object stored in session, which must be present. Profile 6
    ''' cannot add. Profile 3 can add only inside a study, when lblIdEstudio is non-empty. Profiles
    ''' 1, 2 and others keep the button state set in the markup.
    ''' </summary>
    Protected Sub Permisos()
        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case sesionActual.IdPerfil

            Case 6
                btnAgregarEscenario.Enabled = False

            Case 3
                btnAgregarEscenario.Enabled = If(lblIdEstudio.Text = "", False, True)

            Case 1

            Case 2

        End Select
    End Sub

    ''' <summary>
    ''' The company id sent to the service is parsed from lblIdEmpresa, so that label must already
    ''' hold a number. An empty first table hides the grid and shows the localized "lblNoExiste"
    ''' text instead.
    ''' </summary>
    Private Sub LlenarDatosEscenarios(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsescenarios As DsEscenario = configuracionElementoSGR.ConsultarEscenarios(idTipoEscenario, CType(lblIdEmpresa.Text, Integer))

        If dsescenarios.Tables(0).Rows.Count <= 0 Then
            gvListaEscenario.Visible = False
            lblNoEscenario.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            lblNoEscenario.Visible = True
        Else
            gvListaEscenario.DataSource = dsescenarios
            gvListaEscenario.DataBind()
            gvListaEscenario.Visible = True
            lblNoEscenario.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same display rules as LlenarDatosEscenarios, but the service call also filters by study.
    ''' This path is used when the scenario type is 4.
    ''' </summary>
    Private Sub LlenarDatosEscenariosPorProceso(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer, ByVal idEstudio As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsescenarios As DsEscenario = configuracionElementoSGR.ConsultarEscenariosPorProceso(idTipoEscenario, CType(lblIdEmpresa.Text, Integer), idEstudio)

        If dsescenarios.Tables(0).Rows.Count <= 0 Then
            gvListaEscenario.Visible = False
            lblNoEscenario.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            lblNoEscenario.Visible = True
        Else
            gvListaEscenario.DataSource = dsescenarios
            gvListaEscenario.DataBind()
            gvListaEscenario.Visible = True
            lblNoEscenario.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the first row of tblEmpresa, so the service must return at least one row for this id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresaCargada As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresaCargada.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The type is read from the request, not the label, and becomes 0 when the parameter is
    ''' absent. Response.Redirect(url) ends the request by throwing ThreadAbortException, so each
    ''' second redirect only runs when the study test before it fails. That exception is not caught
    ''' by the ExceptionLogicaNegocio handler.
    ''' </summary>
    Protected Sub gvListaEscenario_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEscenario.RowCommand
        Dim idEscenario As Integer
        Dim idTipoEscenario As Integer = CType(Request("IdTipoEscenario"), Integer)

        Try
            If e.CommandName = "EDITAR" Then
                idEscenario = CType(e.CommandArgument, Integer)
                ' Inside a study (id neither empty nor "0") the link carries the study id from the
                ' field and omits the type. Otherwise it carries the type and the label text as
                ' is.
                If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
                    Response.Redirect("EditarEscenario.aspx?idEscenario=" + CStr(idEscenario) + "&IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + CStr(idEstudio))
                End If
                Response.Redirect("EditarEscenario.aspx?idEscenario=" + CStr(idEscenario) + "&IdEmpresa=" + lblIdEmpresa.Text + "&IdTipoEscenario=" + CStr(idTipoEscenario) + "&IdEstudio=" + lblIdEstudio.Text)

            ElseIf e.CommandName = "ELIMINAR" Then
                idEscenario = CType(e.CommandArgument, Integer)
                Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                ' A business-rule failure during deletion is caught below and shown in
                ' ucErroresLN. No redirect happens in that case, so the current grid stays.
                configuracionElementoSGR.EliminarEscenario(idEscenario)

                ' Reloads this page so the grid no longer shows the deleted row. Inside a study
                ' the query also carries the deleted scenario's id.
                If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
                    Response.Redirect("ListarEscenarios.aspx?idEscenario=" + CStr(idEscenario) + "&IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + CStr(idEstudio))
                End If
                Response.Redirect("ListarEscenarios.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdTipoEscenario=" + CStr(idTipoEscenario) + "&IdEstudio=" + lblIdEstudio.Text)

            ElseIf e.CommandName = "VER RELACION" Then
                idEscenario = CType(e.CommandArgument, Integer)
                If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
                    Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?idEscenario=" + CStr(idEscenario) + "&IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + CStr(idEstudio))
                End If
                Response.Redirect("ListarRelacionesEscenarioObjetivoControl.aspx?idEscenario=" + CStr(idEscenario) + "&IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)

            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' GridView does not keep its data source across postbacks, so the new page index only shows
    ''' after rebinding. An active search (criterion chosen and text entered) reruns the search.
    ''' Type 4 reruns the per-process query. Otherwise the plain type query is bound without the
    ''' empty-result handling.
    ''' </summary>
    Protected Sub gvListaEscenario_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaEscenario.PageIndexChanging

        gvListaEscenario.PageIndex = e.NewPageIndex
        If rblCriterio.SelectedValue <> "" AndAlso txtCriterio.Text <> "" Then
            btnBuscar_Click(sender, System.EventArgs.Empty)
        ElseIf lblIdTipoEscenario.Text = "4" Then
            LlenarDatosEscenariosPorProceso(CType(lblIdEmpresa.Text, Integer), CType(lblIdTipoEscenario.Text, Integer), idEstudio)
        Else
            Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
            Dim dsescenarios As DsEscenario = configuracionElementoSGR.ConsultarEscenarios(CType(lblIdTipoEscenario.Text, Integer), CType(lblIdEmpresa.Text, Integer))
            gvListaEscenario.DataSource = dsescenarios
            gvListaEscenario.DataBind()
        End If

    End Sub

    ''' <summary>
    ''' The company comes from the request, which on a postback to this page still carries the
    ''' original query string. The type comes from the label set on first load.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        Dim idTipoEscenario As Integer = CType(lblIdTipoEscenario.Text, Integer)
        Dim idEmpresa As Integer

        configuracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        idEmpresa = CType(Request("IdEmpresa"), Integer)

        Dim dsescenarios As DsEscenario

        ' For "codigo", text such as "42" searches identifier 42. Text such as "12a" fails
        ' TryParse, hides the grid and shows the invalid-code message. When neither criterion
        ' value is selected, nothing is rebound.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim identificador As Integer
            If Integer.TryParse(txtCriterio.Text, identificador) Then
                identificador = CType(txtCriterio.Text, Integer)
                dsescenarios = configuracionElementoSGR.BuscarEscenarioPorIdentificador(identificador, idEmpresa, idTipoEscenario)

                If dsescenarios.Tables(0).Rows.Count <= 0 Then
                    gvListaEscenario.Visible = False
                    lblNoEscenario.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
                    lblNoEscenario.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaEscenario.DataSource = dsescenarios
                    gvListaEscenario.DataBind()
                    gvListaEscenario.Visible = True
                    lblNoEscenario.Visible = False
                    lblCodigoNoValido.Visible = False
                End If

            Else
                lblCodigoNoValido.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"), String))
                lblCodigoNoValido.Visible = True
                gvListaEscenario.Visible = False
                lblNoEscenario.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            ' The description is passed exactly as typed, with no trimming or emptiness check
            ' here.
            Dim descripcion As String = txtCriterio.Text
            dsescenarios = configuracionElementoSGR.BuscarEscenarioPorDescripcion(idEmpresa, descripcion, idTipoEscenario)

            If dsescenarios.Tables(0).Rows.Count <= 0 Then
                gvListaEscenario.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoEscenario.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
                lblNoEscenario.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaEscenario.DataSource = dsescenarios
                gvListaEscenario.DataBind()
                gvListaEscenario.Visible = True
                lblNoEscenario.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor with no scenario id, for creation. It follows the same study-or-type
    ''' redirect pattern as the grid's EDITAR command.
    ''' </summary>
    Protected Sub btnAgregarEscenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarEscenario.Click
        Dim idEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Dim idTipoEscenario As Integer = CType(Request("IdTipoEscenario"), Integer)
        If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
            Response.Redirect("EditarEscenario.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario) + "&IdEstudio=" + CStr(idEstudio))
        End If
        Response.Redirect("EditarEscenario.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario) + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Inside a study, study type 1 returns to the application characterization page and any other
    ''' type to the process page. Without a study it returns to ElementosSGR with the type from the
    ''' request.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Dim idTipoEscenario As Integer = CType(Request("IdTipoEscenario"), Integer)

        If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
            If idTipoEstudio = 1 Then ' aplicación
                Response.Redirect("../SistemaGestionRiesgos/CaracterizacionAplicacionA.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
            End If
            Response.Redirect("../SistemaGestionRiesgos/CaracterizacionProcesoA.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario))
    End Sub

    ''' <summary>
    ''' This button is hidden on first load when a study id is present, so it is reachable only from
    ''' the type-based listing.
    ''' </summary>
    Protected Sub btnReporteRelacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporteRelacion.Click
        Dim idEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Dim idTipoEscenario As Integer = CType(Request("IdTipoEscenario"), Integer)

        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteEscenarioObjetivo.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario))
    End Sub

    ''' <summary>
    ''' The type is taken from the label, not the request, so it reflects a study's type. Only type
    ''' 4 also passes the study id.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        Dim idTipoEscenario As Integer = CType(lblIdTipoEscenario.Text, Integer)

        If lblIdTipoEscenario.Text = "4" Then
            Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteEscenarios.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario) + "&IdEstudio=" + CStr(idEstudio))
        Else
            Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteEscenarios.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoEscenario=" + CStr(idTipoEscenario))
        End If
    End Sub

    ''' <summary>
    ''' The study's idTipoEstudio is used both as the scenario type and as the study type, so both
    ''' labels hold the same value. It reads only the first row of TblEstudio. Type "4" selects the
    ''' per-process listing, and any other type selects the plain listing by type.
    ''' </summary>
    Private Sub ObtenerTipoEscenarioPorIdEstudio(ByVal idEstudio As Integer)
        Dim sistemagestionriesgosetapauno As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        sistemagestionriesgosetapauno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim dsDatosEstudio As DsEstudio = sistemagestionriesgosetapauno.CargarEstudio(idEstudio)

        lblIdTipoEscenario.Text = CStr(dsDatosEstudio.TblEstudio(0).idTipoEstudio)
        idTipoEscenario = CInt(lblIdTipoEscenario.Text)

        lblIdTipoEstudio.Text = CStr(dsDatosEstudio.TblEstudio(0).idTipoEstudio)
        lblIdEstudio.Text = CStr(idEstudio)

        If lblIdTipoEscenario.Text = "4" Then
            LlenarDatosEscenariosPorProceso(CType(Request("IdEmpresa"), Integer), idTipoEscenario, idEstudio)
        Else
            LlenarDatosEscenarios(CType(Request("IdEmpresa"), Integer), idTipoEscenario)
        End If
    End Sub

    ''' <summary>
    ''' Runs for each bound data row. Profiles 3 and 6 get a disabled delete link, and its
    ''' OnClientClick script is cleared so no client-side code runs on it either. Header, footer and
    ''' pager rows are skipped.
    ''' </summary>
    Protected Sub gvListaEscenario_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaEscenario.RowDataBound
        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then
            Dim lnkEliminar As System.Web.UI.WebControls.LinkButton = CType(e.Row.FindControl("lnkEliminar"), System.Web.UI.WebControls.LinkButton)
            Dim lnkVerRelacion As System.Web.UI.WebControls.LinkButton = CType(e.Row.FindControl("lnkVerRelacion"), System.Web.UI.WebControls.LinkButton)

            Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Select Case sesionActual.IdPerfil
                Case 3, 6
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
            End Select
        End If
    End Sub

End Class
