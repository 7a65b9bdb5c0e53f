Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the company's control execution frequencies: the page that ElementosSGR,
''' EvaluarProteccionOfrecida and EditarFrecuenciaEjecucionControl send the user to. Edits through
''' EditarFrecuenciaEjecucionControl and deletes through the stage-four service.
''' </summary>
Public Class ListarFrecuenciaEjecucionControl
    Inherits BasePage

    ''' <summary>
    ''' These hidden labels carry the calling context across postbacks. A non-empty
    ''' lblIdEstudioAmenaza means the page was opened with a study threat, and that changes
    ''' Parametros and the back button.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioAmenaza As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioEscenario As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblNoFrecuencia As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaFrecuencias As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnAgregarFrecuencia As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' The values are HTML-encoded before being stored, because label text is rendered as
            ' markup. They are later concatenated back into query strings.
            lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))
            lblIdEstudioAmenaza.Text = Server.HtmlEncode(Request("IdEstudioAmenaza"))
            lblIdEstudioEscenario.Text = Server.HtmlEncode(Request("IdEstudioEscenario"))
            ' When a study threat is given, the company comes from that threat's record and
            ' replaces any IdEmpresa passed in the request.
            If lblIdEstudioAmenaza.Text <> "" Then
                Dim etapaDos As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
                lblIdEmpresa.Text = etapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(CInt(lblIdEstudioAmenaza.Text)).TblEstudioAmenaza(0).idEmpresa
            End If
            ' Without a company id, neither the name nor the list is loaded.
            If lblIdEmpresa.Text <> "" Then
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
                LlenarDatosFrecuencias(CInt(lblIdEmpresa.Text))
            End If
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        lblNombreEmpresa.Text = configEmp.CargarEmpresa(idEmpresa).tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The grid is shown only when rows exist; otherwise the lblNoExiste resource text takes its
    ''' place.
    ''' </summary>
    Private Sub LlenarDatosFrecuencias(ByVal idEmpresa As Integer)
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsFrecuencia As DsFrecuenciaAplicacionControl = configuracion.ConsultarFrecuenciaAplicacionControlPorEmpresaParaConfiguracion(idEmpresa)
        gvListaFrecuencias.DataSource = dsFrecuencia
        gvListaFrecuencias.DataBind()
        gvListaFrecuencias.Visible = dsFrecuencia.TblFrecuenciaAplicacionControl.Count > 0
        lblNoFrecuencia.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
        lblNoFrecuencia.Visible = Not gvListaFrecuencias.Visible
    End Sub

    ''' <summary>
    ''' Parametros returns one of two query strings without a leading "?" or "&amp;". For example,
    ''' threat 12, scenario 3 and study 5 give
    ''' "IdEstudioAmenaza=12&amp;IdEstudioEscenario=3&amp;IdEstudio=5". Without a threat it returns
    ''' "IdEmpresa=…&amp;IdEstudio=…". In the threat form, a page that comes back here recovers the
    ''' company from the threat, as Page_Load does.
    ''' </summary>
    Private Function Parametros() As String
        If lblIdEstudioAmenaza.Text <> "" Then
            Return "IdEstudioAmenaza=" & lblIdEstudioAmenaza.Text & "&IdEstudioEscenario=" & lblIdEstudioEscenario.Text & "&IdEstudio=" & lblIdEstudio.Text
        End If
        Return "IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text
    End Function

    ''' <summary>
    ''' The grid is not rebound on postbacks, so changing the page index has to reload the data for
    ''' the new page.
    ''' </summary>
    Protected Sub gvListaFrecuencias_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles gvListaFrecuencias.PageIndexChanging
        gvListaFrecuencias.PageIndex = e.NewPageIndex
        LlenarDatosFrecuencias(CInt(lblIdEmpresa.Text))
    End Sub

    Protected Sub gvListaFrecuencias_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaFrecuencias.RowCommand
        If e.CommandName = "EDITAR" Then
            Response.Redirect("EditarFrecuenciaEjecucionControl.aspx?IdFrecuenciaAplicacion=" & CStr(e.CommandArgument) & "&" & Parametros())
        ElseIf e.CommandName = "ELIMINAR" Then
            Dim etapaCuatro As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
            Try
                ' After a successful delete, the redirect reloads this page with a fresh request.
                ' Response.Redirect ends the response with a thread-abort exception, which the
                ' ExceptionLogicaNegocio catch does not intercept.
                etapaCuatro.EliminarFrecuenciaAplicacion(CInt(e.CommandArgument))
                Response.Redirect("ListarFrecuenciaEjecucionControl.aspx?" & Parametros())
            Catch le As ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(le)
            End Try
        End If
    End Sub

    Protected Sub btnAgregarFrecuencia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarFrecuencia.Click
        Response.Redirect("EditarFrecuenciaEjecucionControl.aspx?" & Parametros())
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' With a threat context, Response.Redirect ends the request there, so the ElementosSGR
        ' redirect runs only when there is no threat context.
        If lblIdEstudioAmenaza.Text <> "" Then
            Response.Redirect("../SistemaGestionRiesgos/EvaluarProteccionOfrecida.aspx?" & Parametros())
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

End Class
