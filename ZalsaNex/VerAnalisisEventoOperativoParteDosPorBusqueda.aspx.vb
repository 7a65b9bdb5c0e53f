' Shows, read-only, part two of an operational event analysis opened from a search. On the first
' request it reads the threat, event and consulted-event ids from the request, looks up the
' company, and loads event, threat, third-party intervention, agent and asset data for the
' consulted event through IRero. Ids are kept in labels between requests, and Page_Load copies
' them back into the page fields every time because those fields start at zero on each request.
' Threat data must load before the agent and asset lists, which read lblIdAmenaza. Grid paging
' re-runs the list queries, and btnVolver rebuilds the return query string.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Every method fetches its service from LocalizadorServicios at the point of use, so no service
''' instance is held in a field.
''' </summary>
Public Class VerAnalisisEventoOperativoParteDosPorBusqueda
    Inherits BasePage

    ''' <summary>
    ''' The lblId labels act as page storage: they are filled on the first request and read back at
    ''' the end of Page_Load on every request, so the ids outlive the instance fields.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEventoOperativo As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the event whose analysis is displayed, while lblIdEventoOperativo holds the event used
    ''' for the company lookup and sent back by btnVolver.
    ''' </summary>
    Protected WithEvents lblIdEventoOperativoConsulta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdAmenaza As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the threat id as received in the request and is used only for the return link, unlike
    ''' lblIdAmenaza, which CargarDatosAmenaza fills from the data and the list queries read.
    ''' </summary>
    Protected WithEvents lblIdAmenazaConsulta As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Set by ConsultarSiProcesoTieneEstudio only when a study is found; otherwise it keeps its
    ''' previous text.
    ''' </summary>
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAnalisisEvento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblDatosEvento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDatosEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblDatosAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTerceros As Global.System.Web.UI.WebControls.Label
    Protected WithEvents rblTerceros As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents txtTerceros As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents cvDescripcion As Global.System.Web.UI.WebControls.CustomValidator
    Protected WithEvents lblMaximoCaracterDescripcion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblAgentes As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoAgente As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaAgentes As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblActivos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoActivo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaActivos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    'Variable Global que contiene el valor del IdEmpresa
    Dim idEmpresa As Integer

    'Variable Global que contiene el valor del IdEventoOperativo
    Dim idEventoOperativo As Integer

    'Variable Global que contiene el valor del IdAmenaza
    Dim idAmenaza As Integer

    'Variable Global que contiene el valor del IdEventoOperativo de la consulta
    Dim idEventoOperativoConsulta As Integer

    'Variable Global que almacena si el evento operativo tiene o no estudio
    Dim tieneEstudio As Boolean

    ''' <summary>
    ''' Evento que se ejecuta al cargar la página.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden at the start of each request and stays hidden unless later
        ' code turns it on.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Request values are read only on the first request; CInt throws if IdAmenaza is not
            ' numeric.
            If Not IsNothing(Request("IdAmenaza")) Then
                idAmenaza = CInt(Request("IdAmenaza"))
                lblIdAmenazaConsulta.Text = idAmenaza
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                ' The request string is converted to Integer implicitly; the company lookup fills
                ' lblIdEmpresa and lblNombreEmpresa itself and returns the same id text.
                idEventoOperativo = Request("IdEventoOperativo")
                lblIdEmpresa.Text = consultarIdentificadorEmpresa(idEventoOperativo)
                lblIdEventoOperativo.Text = Request("IdEventoOperativo")
            End If

            If Not IsNothing(Request.Params("IdEventoOperativoConsulta")) Then
                ' Order matters: CargarDatosAmenaza sets lblIdAmenaza before CargarAnalisisEvento,
                ' whose agent and asset queries read that label when the process has a study.
                ConsultarDatosEvento(CInt(Request.Params("IdEventoOperativoConsulta")))
                CargarDatosAmenaza(CInt(Request.Params("IdEventoOperativoConsulta")))
                CargarAnalisisEvento(CInt(Request.Params("IdEventoOperativoConsulta")))
                lblIdEventoOperativoConsulta.Text = Request.Params("IdEventoOperativoConsulta")
            End If
        End If

        ' Runs on postbacks too, restoring the fields from the labels; an empty label leaves its
        ' field at zero, so a first request without IdEventoOperativo makes btnVolver send
        ' IdEventoOperativo=0.
        If lblIdEventoOperativoConsulta.Text <> "" Then
            idEventoOperativoConsulta = CInt(lblIdEventoOperativoConsulta.Text)
        End If
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdAmenazaConsulta.Text <> "" Then
            idAmenaza = CInt(lblIdAmenazaConsulta.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds the caption as the localized resource text, ": ", then id-description, e.g.
    ''' 7-description; it reads row 0 with no count check, so the event must exist.
    ''' </summary>
    Protected Sub ConsultarDatosEvento(idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsEventoOperativo As DsEventoOperativo
        dsEventoOperativo = rero.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
        lblDatosEvento.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblEvento"), String))) & ": " & dsEventoOperativo.TblEventoOperativo(0).idEventoOperativo & "-" & dsEventoOperativo.TblEventoOperativo(0).descripcionEvento
        lblDatosEvento.Visible = True
    End Sub

    ''' <summary>
    ''' When the event has an analysis row, the company id goes into lblIdEmpresa and the name is
    ''' loaded; in every case the label's current text is returned, so with no row the caller gets
    ''' whatever the label already held.
    ''' </summary>
    Protected Function consultarIdentificadorEmpresa(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo
        dsAnalisisEventoOperativo = rero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdEmpresa.Text = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idEmpresa
            CargarNombreEmpresa(lblIdEmpresa.Text)
        End If
        Return lblIdEmpresa.Text
    End Function

    ''' <summary>
    ''' Like ConsultarDatosEvento, this reads row 0 directly and so needs the company to exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' All three loads use the consulted event id; agents and assets each call
    ''' ConsultarSiProcesoTieneEstudio, so the study query runs twice per first load.
    ''' </summary>
    Protected Sub CargarAnalisisEvento(idEventoOperativo As Integer)
        CargarIntervencionTerceros(idEventoOperativo)
        CargarAgentesRelacionadosConEvento(idEventoOperativo)
        CargarActivosRelacionadosConEvento(idEventoOperativo)
    End Sub

    ''' <summary>
    ''' Controls change only when a row exists: a null intervention flag leaves the radio list as it
    ''' was, while a null description clears the text box.
    ''' </summary>
    Protected Sub CargarIntervencionTerceros(idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsEventoOperativo As DsEventoOperativo = rero.ConsultarIntervencionDeTercerosEnEvento(idEventoOperativo)
        If dsEventoOperativo.TblEventoOperativo.Count > 0 Then
            If Not dsEventoOperativo.TblEventoOperativo(0).IsintervencionTercerosNull Then
                If dsEventoOperativo.TblEventoOperativo(0).intervencionTerceros Then
                    rblTerceros.SelectedValue = "Si"
                Else
                    rblTerceros.SelectedValue = "No"
                End If
            End If

            If Not dsEventoOperativo.TblEventoOperativo(0).IsdescripcionIntervencionNull Then
                txtTerceros.Text = dsEventoOperativo.TblEventoOperativo(0).descripcionIntervencion
            Else
                txtTerceros.Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Finds the process linked to the event and then asks whether it has a study; with no process
    ''' row the study query is made with id 0. A found study sets lblIdEstudio and shows its
    ''' caption, and the result is also stored in tieneEstudio and returned.
    ''' </summary>
    Public Function ConsultarSiProcesoTieneEstudio(idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        Dim dsEstudio As DsEstudio
        Dim idProcesoEstudio As Integer
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo = rero.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            idProcesoEstudio = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idProcesoEmpresa
        End If
        dsEstudio = rero.ConsultarSiProcesoTieneEstudioSgr(idProcesoEstudio)
        If dsEstudio.TblEstudio.Count > 0 Then
            tieneEstudio = True
            lblIdEstudio.Text = dsEstudio.TblEstudio(0).idEstudio
            lblDatosEstudio.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblEstudio"), String))) & " " & dsEstudio.TblEstudio(0).idEstudio & "-" & dsEstudio.TblEstudio(0).nombreEstudio
            lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        Return tieneEstudio
    End Function

    ''' <summary>
    ''' Stores the threat id in lblIdAmenaza for the list queries; with no threat row the label and
    ''' caption are left unchanged.
    ''' </summary>
    Protected Sub CargarDatosAmenaza(idEventoOperativo As Integer)
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        dsAnalisisEventoOperativo = rero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            lblDatosAmenaza.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblAmenaza"), String))) & ": " & dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza & "-" & dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).descripcionAmenaza
            lblDatosAmenaza.Visible = True
            lblIdAmenaza.Text = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza
        End If
    End Sub

    ''' <summary>
    ''' With a study, agents are filtered by threat, study and event, and the label texts are
    ''' converted implicitly. Without one, only the event is used. An empty first table hides the
    ''' grid and shows a message whose resource key differs between the two branches.
    ''' </summary>
    Protected Sub CargarAgentesRelacionadosConEvento(idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativo)
        Dim dsEventoAgente As DsEventoAgente
        If tieneEstudio Then
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, idEventoOperativo)
            If dsEventoAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblNoAgente.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoEventoAgentesAmenaza"), String))
                lblNoAgente.Visible = True
            Else
                gvListaAgentes.DataSource = dsEventoAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
            End If
        Else
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConEvento(idEventoOperativo)
            If dsEventoAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblNoAgente.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoEventoAgentes"), String))
                lblNoAgente.Visible = True
            Else
                gvListaAgentes.DataSource = dsEventoAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows CargarAgentesRelacionadosConEvento for assets with the same study branch and
    ''' empty-result handling, but both branches show the lblNoEventoAgentes resource.
    ''' </summary>
    Protected Sub CargarActivosRelacionadosConEvento(idEventoOperativo As Integer)
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativo)
        Dim dsEventoActivo As DsEventoActivo
        If tieneEstudio Then
            dsEventoActivo = rero.ConsultarActivosRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, idEventoOperativo)
            If dsEventoActivo.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblNoActivo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoEventoAgentes"), String))
                lblNoActivo.Visible = True
            Else
                gvListaActivos.DataSource = dsEventoActivo
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblNoActivo.Visible = False
            End If
        Else
            dsEventoActivo = rero.ConsultarActivosRelacionadosConEvento(idEventoOperativo)
            If dsEventoActivo.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblNoActivo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoEventoAgentes"), String))
                lblNoActivo.Visible = True
            Else
                gvListaActivos.DataSource = dsEventoActivo
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblNoActivo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects text longer than txtTerceros.MaxLength and puts that limit into the message; e.g.
    ''' with MaxLength 500, 501 characters fail and 500 pass.
    ''' </summary>
    Protected Sub cvDescripcion_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcion.ServerValidate
        Dim length As Integer = args.Value.Length
        If length > txtTerceros.MaxLength Then
            args.IsValid = False
            cvDescripcion.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), String), txtTerceros.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Only data rows are handled. A row's checkbox is checked unless its hidden lblIdEventoAgente
    ''' reads exactly "0", so an id such as 12 marks the agent as linked, and so does an empty
    ''' label.
    ''' </summary>
    Protected Sub gvListaAgentes_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = DirectCast(e.Row.FindControl("chkAgente"), CheckBox)
            Dim lblIdEventoAgente As Label = DirectCast(e.Row.FindControl("lblIdEventoAgente"), Label)
            If lblIdEventoAgente.Text <> "0" Then
                chk.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule for assets, keyed on lblIdEventoActivo and chkActivo.
    ''' </summary>
    Protected Sub gvListaActivos_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = DirectCast(e.Row.FindControl("chkActivo"), CheckBox)
            Dim lblIdEventoActivo As Label = DirectCast(e.Row.FindControl("lblIdEventoActivo"), Label)
            If lblIdEventoActivo.Text <> "0" Then
                chk.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The data source is not kept between requests, so paging repeats the first load's query
    ''' choice. Unlike the first load, an empty result is bound without showing lblNoAgente.
    ''' </summary>
    Protected Sub gvListaAgentes_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAgentes.PageIndexChanging
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        ' The study check uses the id restored from lblIdEventoOperativoConsulta, as do the list
        ' queries below.
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativoConsulta)
        Dim dsEventoAgente As DsEventoAgente
        If tieneEstudio Then
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, lblIdEventoOperativoConsulta.Text)
        Else
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConEvento(lblIdEventoOperativoConsulta.Text)
        End If
        ' PageIndex is set before DataBind so the bind renders the requested page.
        gvListaAgentes.PageIndex = e.NewPageIndex
        gvListaAgentes.DataSource = (dsEventoAgente)
        gvListaAgentes.DataBind()

    End Sub

    ''' <summary>
    ''' Asset paging repeats the agent paging steps with the asset queries, again without the
    ''' empty-result message.
    ''' </summary>
    Protected Sub gvListaActivos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaActivos.PageIndexChanging
        Dim rero As IRero = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero), IRero)
        ' The study check uses the id restored from lblIdEventoOperativoConsulta, as do the list
        ' queries below.
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativoConsulta)
        Dim dsEventoActivo As DsEventoActivo
        If tieneEstudio Then
            dsEventoActivo = rero.ConsultarActivosRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, lblIdEventoOperativoConsulta.Text)
        Else
            dsEventoActivo = rero.ConsultarActivosRelacionadosConEvento(lblIdEventoOperativoConsulta.Text)
        End If
        gvListaActivos.PageIndex = e.NewPageIndex
        gvListaActivos.DataSource = (dsEventoActivo)
        gvListaActivos.DataBind()

    End Sub


    ''' <summary>
    ''' The return link uses ids restored in Page_Load plus the threat id from the request; e.g.
    ''' consult 7, event 3, threat 2 gives
    ''' ?IdEventoOperativoConsulta=7&amp;IdEventoOperativo=3&amp;IdAmenaza=2.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PartesAnalisisREROPorBusqueda.aspx?IdEventoOperativoConsulta=" & idEventoOperativoConsulta & "&IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & lblIdAmenazaConsulta.Text)
    End Sub

End Class
