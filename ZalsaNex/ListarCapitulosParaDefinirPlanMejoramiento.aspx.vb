' Lists, for one company and audit plan, the chapters that need an improvement plan, shows the
' improvement actions of a chosen chapter, and sends the user to the action editor or back to the
' steps page. On the first GET the page reads IdEmpresa and IdPlanAuditoria from the request, gets
' the improvement-plan id through the audit service and binds the chapter grid. The ids are kept
' in labels, whose text survives postbacks in view state. On every request Page_Load copies them
' back into the integer fields, so the paging and command handlers, which run after Load, can use
' them. Every service is obtained through LocalizadorServicios.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class ListarCapitulosParaDefinirPlanMejoramiento
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanMejoramientoAuditoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents gvListaCapitulos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblDatosCapitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoAccionMejoramiento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaAcciones As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAdicionarAT As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' A new page instance is built for each request, so these fields start at zero and only hold
    ''' ids once Page_Load has restored them from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idAccionMejoramientoAuditoria As Integer
    Dim idCapitulo As Integer
    Dim idPlanMejoramientoAuditoria As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ucErroresLN.Visible = False
            btnVolver.Visible = True

            If Not IsPostBack Then
                ' CInt throws when the query value is not numeric. A missing IdEmpresa leaves
                ' idEmpresa at 0 and the label blank, and that 0 is still passed to
                ' ConsultarCapitulos.
                If Not IsNothing(Request("IdEmpresa")) Then
                    idEmpresa = CInt(Request("IdEmpresa"))
                    CargarNombreEmpresa(idEmpresa)
                    lblIdEmpresa.Text = idEmpresa
                End If
                If Not IsNothing(Request.Params("IdPlanAuditoria")) Then
                    idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                    ' The plan-improvement id is stored in its label before being converted, so
                    ' this request can use it and later postbacks and the Add button can read it
                    ' back from the label.
                    lblIdPlanMejoramientoAuditoria.Text = ConsultarIdentificadorPlanMejoramientoAuditoria(idPlanAuditoria)
                    idPlanMejoramientoAuditoria = CInt(lblIdPlanMejoramientoAuditoria.Text)
                    ConsultarCapitulos(idEmpresa, idPlanAuditoria)
                    lblIdPlanAuditoria.Text = idPlanAuditoria
                End If
            End If
        End If
        ' This runs on postbacks too: a fresh page has zeroed fields, and the labels are the only
        ' thing that carries the ids from one request to the next.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        If Not lblIdPlanMejoramientoAuditoria.Text = "" Then
            idPlanMejoramientoAuditoria = CInt(lblIdPlanMejoramientoAuditoria.Text)
        End If

    End Sub

    ''' <summary>
    ''' Fills the company name from the first row of the company table. An empty table makes the
    ''' indexer throw, and nothing here catches that.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = ConfigEmpresa.CargarEmpresa(empresaId)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Asks the audit service for the improvement plan linked to the audit plan and returns its id
    ''' as label text. The function declares no return type, so the caller converts the result with
    ''' CInt. It expects at least one row in TblPlanMejoramientoAuditoria.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoAuditoria(ByVal idPlanAuditoria As Int32)
        Dim audisr As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As DsPlanMejoramientoAuditoria = _
              audisr.ConsultarExistenciaPlanMejoramientoAuditoriaParaCumplNormas(idPlanAuditoria)
        lblIdPlanMejoramientoAuditoria.Text = ds.TblPlanMejoramientoAuditoria(0).idPlanMejoramientoAuditoria
        Return lblIdPlanMejoramientoAuditoria.Text
    End Function

    Private Sub ConsultarCapitulos(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)

        Dim AudiSR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            Dim ds As DsCapitulo = AudiSR.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
            If ds.TblCapitulo.Count > 0 Then
                gvListaCapitulos.DataSource = ds
                ' Column 3's header is built from two resource strings, the actions caption
                ' followed by the asterisk marker. It is set before DataBind so the header row
                ' renders with it.
                gvListaCapitulos.Columns(3).HeaderText = GetGlobalResourceObject("Idioma", "lblAccionesMejoramiento") & GetGlobalResourceObject("Idioma", "lblAsterisco")
                gvListaCapitulos.DataBind()
            Else
                ' With no chapters the grid stays unbound, and the chapter label shows the
                ' resource message instead.
                lblDatosCapitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenazasConPEapropiada"))
                lblDatosCapitulo.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For each data row, cell 2 is coloured from the lblColor template label: rojo gives red,
    ''' amarillo yellow, naranja orange, and verde green with white text. Any other text keeps the
    ''' default colours.
    ''' </summary>
    Protected Sub gvListaCapitulos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCapitulos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lbl As Label
            lbl = DirectCast(e.Row.FindControl("lblColor"), Label)
            Select Case lbl.Text

                Case "rojo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Yellow
                Case "naranja"
                    e.Row.Cells(2).BackColor = Drawing.Color.Orange
                Case "verde"
                    e.Row.Cells(2).BackColor = Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = Drawing.Color.White
            End Select

            Dim lblterminado As Label
            Dim lblSi As Label
            lblSi = DirectCast(e.Row.FindControl("lblSi"), Label)
            lblterminado = DirectCast(e.Row.FindControl("lblTerminado"), Label)
            ' lblSi holds a bound Boolean as text, so a true value appears as "True"
            ' (Boolean.TrueString) and shows the localized Yes. Anything else, including an empty
            ' value, shows No.
            If lblSi.Text = Boolean.TrueString Then
                lblterminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblterminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches the chapters again rather than reusing a stored dataset, relying on Page_Load having
    ''' restored idEmpresa and idPlanAuditoria. PageIndex is set before DataBind so the new page is
    ''' the one displayed.
    ''' </summary>
    Protected Sub gvListaCapitulos_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaCapitulos.PageIndexChanging
        Dim AudiSR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As DsCapitulo = AudiSR.ConsultarCapitulosQueRequierenPlanMejAudCumplNormas(idEmpresa, idPlanAuditoria)
        gvListaCapitulos.PageIndex = e.NewPageIndex
        gvListaCapitulos.DataSource = ds
        gvListaCapitulos.DataBind()
    End Sub

    Protected Sub gvListaCapitulos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCapitulos.RowCommand
        Dim ds As DsAccionMejoramientoCapitulo
        Dim AudiSR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            ' Other command names do nothing here, including paging commands, which also arrive
            ' through RowCommand.
            If (e.CommandName = "VERACCIONES") Then
                lblNoAccionMejoramiento.Visible = False
                ' The command argument carries the chapter id of the clicked row.
                Dim idCapituloSel As Integer = CInt(e.CommandArgument)
                lblIdPlanMejoramientoAuditoria.Text = idCapituloSel
                ds = AudiSR.ConsultarAccionesDeMejoramientoAsociadasCapitulo(idCapituloSel)
                ' The clicked LinkButton's naming container is its GridViewRow, which gives access
                ' to that row's id and description labels.
                Dim _button As LinkButton = DirectCast(e.CommandSource, LinkButton)
                Dim _row As Web.UI.WebControls.GridViewRow = DirectCast(_button.NamingContainer, Web.UI.WebControls.GridViewRow)

                Dim lblIdCapitulo As Label = DirectCast(_row.FindControl("lblIdCapitulo"), Label)
                Dim lblDescripcionCapitulo As Label = DirectCast(_row.FindControl("lblDescripcionCapitulo"), Label)

                ' Both branches show the Add button, so an action can be added whether or not the
                ' chapter already has actions.
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaAcciones.Visible = False
                    lblNoAccionMejoramiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteAccionesMejoramiento"))
                    lblNoAccionMejoramiento.Visible = True
                    btnAdicionarAT.Visible = True
                Else
                    gvListaAcciones.DataSource = ds
                    gvListaAcciones.DataBind()
                    gvListaAcciones.Visible = True
                    btnAdicionarAT.Visible = True

                End If
                ' Builds text from the selected row's labels, for example chapter 4 with
                ' description "Riesgos" gives the caption, then ":  4-Riesgos".
                lblDatosCapitulo.Text = GetGlobalResourceObject("Idioma", "lblCapitulo") & ":  " & lblIdCapitulo.Text & "-" & lblDescripcionCapitulo.Text
                lblDatosCapitulo.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaAcciones_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        Try
            If (e.CommandName = "EDITAR ACCION") Then
                ' The argument is the action id. Response.Redirect ends the request by throwing a
                ' ThreadAbortException, which the catch for ExceptionLogicaNegocio does not
                ' intercept.
                Dim idAccionMejAud As Int32 = (CInt(e.CommandArgument))
                Response.Redirect("EditarAccionMejoramientoAuditoria.aspx?IdAccionMejoramientoAuditoria=" & idAccionMejAud & "&IdEmpresa=" & lblIdEmpresa.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnAdicionarAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarAT.Click
        ' Passes the label texts as they are at click time; an empty label gives an empty query
        ' value.
        Response.Redirect("EditarAccionMejoramientoAuditoria.aspx?IdPlanMejoramientoAuditoria=" & lblIdPlanMejoramientoAuditoria.Text & "&IdEmpresa=" & lblIdEmpresa.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes back to the steps page with the same company and audit plan ids, so that page can
        ' rebuild its state.
        Response.Redirect("PasosPlanMejoramientoCapitulo.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

End Class
