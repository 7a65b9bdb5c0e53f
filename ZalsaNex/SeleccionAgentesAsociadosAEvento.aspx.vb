Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.CatSitesAgentes
Imports Com.Alvozo.LogicaNegocio.RERO

''' <summary>
''' Lets the user choose which generating agents of one company are associated with one operational
''' event, and then save that choice. On the first request, Page_Load copies the IdEventoOperativo
''' and IdEmpresa query-string values into hidden labels and fills the grid from the RERO service.
''' On every request, it copies the label text into the two integer fields, which the search, save
''' and navigation handlers then use. The RowDataBound handler pre-checks agents that already have a
''' relation. btnAceptar sends every checked or already-related row to the service in one dataset.
''' </summary>
Public Class SeleccionAgentesAsociadosAEvento
    Inherits BasePage
    ''' <summary>
    ''' Re-read from lblIdEmpresa on every request, because instance fields start at zero on each
    ''' postback while the label text persists.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Re-read from lblIdEventoOperativo on every request, for the same reason as idEmpresa.
    ''' </summary>
    Private idEventoOperativo As Integer

#Region "Event Handlers"

    ''' <summary>
    ''' Load event handler of the web page which populates the form.
    ''' </summary>
    ''' <param name="sender">Sender object of the load event.</param>
    ''' <param name="e">Arguments.</param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Hidden at the start of every request, so it is visible only when the save in
        ' btnAceptar_Click catches an error on that same postback.
        ucErroresLN.Visible = False

        ' The query string is read only on the first load; postbacks rely on the label text
        ' carried over from the earlier response.
        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
            End If

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                lblIdEmpresa.Text = Request.Params("IdEmpresa")
                ' CInt(lblIdEventoOperativo.Text) needs IdEventoOperativo in the query string as
                ' well; if it is absent, the label is empty and the conversion throws.
                CargarAgentesGeneradoresDeEmpresa(CInt(lblIdEmpresa.Text), CInt(lblIdEventoOperativo.Text))
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If
        End If

        ' Runs after the first-load block and on postbacks too, so the click handlers, which run
        ' after Load, see the ids.
        If Not lblIdEventoOperativo.Text = "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ImplConfigEmpresa As IConfiguracionEmpresa
        Dim DsEmpresa As DsEmpresa
        ImplConfigEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        DsEmpresa = ImplConfigEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row of tblEmpresa returned for that id.
        lblNombreEmpresa.Text = DsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Carga los agentes generadores de empresa seleccionada
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Private Sub CargarAgentesGeneradoresDeEmpresa(ByVal IdEmpresa As Integer, ByVal idEventoOperativo As Integer)
        Dim DsEventoAgente As DsEventoAgente
        Dim ImplConfiguracionEventoRERO As IRero
        ImplConfiguracionEventoRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        ' The service takes the event id first and the company id second, the reverse of this
        ' method's parameter order.
        DsEventoAgente = ImplConfiguracionEventoRERO.ConsultarAgentesPorEmpresaYRelacionConEventoRero(idEventoOperativo, IdEmpresa)
        gvListaAgentes.DataSource = DsEventoAgente
        gvListaAgentes.DataBind()
        gvListaAgentes.Visible = True
    End Sub

    ''' <summary>
    ''' Carga los checks de agente que estan selecionados
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Protected Sub gvListaAgentes_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim checkbox As CheckBox = CType(e.Row.FindControl("chkAgente"), CheckBox)
            Dim lblIdEventoAgente As Label = CType(e.Row.FindControl("lblIdEventoAgente"), Label)
            ' An event-agent id of "0" marks an agent with no relation to this event. Any other
            ' value, such as "12", means the agent is already associated, so its box starts
            ' checked.
            If Not lblIdEventoAgente.Text = "0" Then
                checkbox.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Boton que sirve para buscar un criterio en la base
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        ' The grid and the invalid-code label are hidden first, and each branch below shows what
        ' applies. If neither criterion value matches, the grid simply stays hidden.
        gvListaAgentes.Visible = False
        lblCodigoNoValido.Visible = False
        Dim DsEventoAgente As DsEventoAgente
        Dim ImplConfiguracionEventoRERO As IRero
        ImplConfiguracionEventoRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)


        If rblCriterio.SelectedValue = "identificador" Then
            Dim idAgente As Integer
            ' Text such as "abc" fails TryParse and shows the invalid-code message instead of
            ' querying the service.
            If Integer.TryParse(txtCriterio.Text, idAgente) Then
                idAgente = txtCriterio.Text
                DsEventoAgente = ImplConfiguracionEventoRERO.BuscarDatosAgentePorIdentificadorParaRero(idEventoOperativo, idAgente, idEmpresa)

                ' An empty result table hides the grid and shows the not-found message from the
                ' Idioma resources.
                If DsEventoAgente.Tables(0).Rows.Count <= 0 Then
                    gvListaAgentes.Visible = False
                    lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAgente.Visible = True
                Else
                    gvListaAgentes.DataSource = DsEventoAgente
                    gvListaAgentes.DataBind()
                    gvListaAgentes.Visible = True
                    lblNoAgente.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAgentes.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim criterio As String
            criterio = txtCriterio.Text
            ' The description text goes to the service exactly as typed, including an empty
            ' string.
            DsEventoAgente = ImplConfiguracionEventoRERO.BuscarDatosAgentesPorDescripcionParaRero(idEventoOperativo, idEmpresa, criterio)

            If DsEventoAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoAgente.Visible = True
            Else
                gvListaAgentes.DataSource = DsEventoAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Evento clic del boton aceptar, que confirma la seleccion de los agentes
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Starts empty and receives one row per grid row that is selected or already related.
        Dim DsEventoAgente As New DsEventoAgente
        Dim idx As Integer
        ' Only the rows currently bound to the grid are read, so after a search, only the agents
        ' shown by that search are saved.
        For Each row As GridViewRow In gvListaAgentes.Rows()
            If row.RowType = DataControlRowType.DataRow Then
                Dim chkAgente As CheckBox = CType(row.FindControl("chkAgente"), CheckBox)
                Dim lblIdAgente As Label = CType(row.FindControl("lblIdAgente"), Label)
                Dim lblIdEventoAgente As Label = CType(row.FindControl("lblIdEventoAgente"), Label)
                ' Include a row if it is checked or already related. For example, if A is checked
                ' with id 5, B is unchecked with id 7, and C is unchecked with id 0, then A is
                ' sent as True, B as False, and C is skipped. This lets the service see
                ' deselections.
                If chkAgente.Checked Or Not lblIdEventoAgente.Text = "0" Then
                    ' idx counts only the added rows, so it is the index of the row just appended,
                    ' not the grid row index.
                    DsEventoAgente.TblEventoAgente.AddTblEventoAgenteRow(DsEventoAgente.TblEventoAgente.NewTblEventoAgenteRow)
                    ' Label strings are assigned to the typed columns through implicit conversion.
                    DsEventoAgente.TblEventoAgente(idx).idEventoOperativo = lblIdEventoOperativo.Text
                    DsEventoAgente.TblEventoAgente(idx).idAgente = lblIdAgente.Text
                    DsEventoAgente.TblEventoAgente(idx).seleccionAgente = chkAgente.Checked
                    idx += 1
                End If
            End If
        Next

        'Guardar los agentes seleccionados
        Dim ImplConfiguracionEventoRERO As IRero
        ImplConfiguracionEventoRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN; any other exception
        ' propagates.
        Try
            ImplConfiguracionEventoRERO.GuardarRelacionAgentesEvento(DsEventoAgente)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' The return button appears only after a successful save.
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnMantenimientoAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoAgente.Click
        ' The event id comes from the field set in Page_Load, and the company id comes from its
        ' label text.
        Response.Redirect("EditarAgenteRERO.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

    ''' <summary>
    ''' Evento clic del bototn volver
    ''' </summary>
    ''' <history>
    ''' 13/09/2011
    ''' </history>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Builds the same query string shape as the maintenance redirect, for the event analysis
        ' page.
        Response.Redirect("AnalisisEventoOperativoParteDos.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

#End Region

End Class
