Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the segments of one agent and links out to the pages that add, edit, delete and report on
''' them. Page_Load reads the query string on the first request, fills the name labels and the grid,
''' and copies the ids into hidden labels. Because fields start empty on every request, Page_Load
''' then copies the ids from those labels back into the fields on each request. The click, paging
''' and row handlers run after Load, so they rely on those restored fields. Profile checks in
''' Permisos and RowDataBound decide whether adding and deleting are allowed.
''' </summary>
Public Class ListarSegmentos
    Inherits BasePage

    Private idEmpresa As Integer
    Private idAgente As Integer
    Private idEstudioAmenaza As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
            End If

            lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")

            If Not IsNothing(Request("IdEmpresa")) Then
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If

            If Not IsNothing(Request("IdAgente")) Then
                idAgente = CType(Request("IdAgente"), Integer)
                CargarAgenteGenerador(idAgente)
                LlenarDatosSegmentos(idAgente)
            End If
            ' The study id is kept only as label text and passed along as text in every redirect,
            ' so it is never parsed as a number.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))
            ' If IdEmpresa is absent, idEmpresa is still 0, so this label holds "0" rather than
            ' being empty.
            lblIdEmpresa.Text = idEmpresa
            lblIdAgente.Text = Request("IdAgente")
            Permisos()
        End If

        ' Runs on every request, postbacks included. The label values survive in view state, so
        ' the id fields are valid again before any event handler uses them.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdAgente.Text <> "" Then
            idAgente = lblIdAgente.Text
        End If

        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If

    End Sub
    Private Sub Permisos()
        ' The session object must already be stored under this key, because its profile is read
        ' without a check.
        Dim oSesion As Sesion = Session(WebCambios.DATOS_SESION)

        ' Only profiles 6 and 3 change the add button. Profile 13 and any other profile keep
        ' whatever state the markup gives the button.
        Select Case oSesion.IdPerfil
            ''SUPERUSUARIO  
            Case 13
                ''AMI 
            Case 6
                btnAgregarSegmento.Enabled = False
                ''USUARIO 
            Case 3
                ' Adding is allowed only when a study id was passed in the query string, for
                ' example `IdEstudio=5` gives "5" here.
                btnAgregarSegmento.Enabled = (Me.lblIdEstudio.Text <> "")
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa
        servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row of the company table, so the lookup must return at least one row.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarAgenteGenerador(ByVal IdAgente As Integer)
        Dim dsAgenteGenerador As DsAgenteGenerador
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR
        oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsAgenteGenerador = oConfiguracionElementoSGR.CargarAgente(IdAgente)
        ' The leading colon and spaces are part of the label text.
        lblNombreAgenteG.Text = ":  " + dsAgenteGenerador.TblAgenteGenerador(0).nombreAgente
    End Sub

    Private Sub LlenarDatosSegmentos(ByVal idAgente As Integer)
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR
        oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsSegmentos As DsSegmento = oConfiguracionElementoSGR.ConsultarSegmentos(idAgente)
        ' The report button is enabled only when the agent has at least one segment.
        Me.btnReporte.Enabled = dsSegmentos.Tables(0).Rows.Count > 0

        ' With no rows, the grid is hidden and a localized "not found" message from the Idioma
        ' global resource is shown instead.
        If dsSegmentos.Tables(0).Rows.Count <= 0 Then
            gvListaSegmentos.Visible = False
            lblNoSegmento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoSegmento.Visible = True
        Else
            gvListaSegmentos.DataSource = dsSegmentos
            gvListaSegmentos.DataBind()
            gvListaSegmentos.Visible = True
            lblNoSegmento.Visible = False

        End If
    End Sub

    Protected Sub gvListaSegmentos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaSegmentos.RowCommand
        Dim idSegmento As Integer
        ' In this handler, the agent and company ids come from the query string rather than from
        ' the restored fields.
        Dim idAgente As Integer = Request("IdAgente")
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR

        Try
            If e.CommandName = "EDITAR" Then
                ' CommandArgument is converted implicitly to Integer, so each row must send a
                ' numeric segment id.
                idSegmento = e.CommandArgument
                If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
                    ' Response.Redirect ends the request here, so the redirect below runs only
                    ' when no threat study is set. An empty value or "0" both count as no study.
                    Response.Redirect("EditarSegmento.aspx?IdSegmento=" + idSegmento.ToString + "&IdEmpresa=" + idEmpresa.ToString + "&IdEstudioAmenaza=" + idEstudioAmenaza.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
                End If
                Response.Redirect("EditarSegmento.aspx?IdSegmento=" + idSegmento.ToString + "&IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)

            ElseIf e.CommandName = "ELIMINAR" Then
                idSegmento = e.CommandArgument
                oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
                ' Only business-logic exceptions from the delete are caught and shown in the error
                ' control.
                oConfiguracionElementoSGR.EliminarSegmento(idSegmento)

                If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
                    ' After deleting, the page redirects to itself so the list is queried again,
                    ' keeping the threat study id when one is set.
                    Response.Redirect("ListarSegmentos.aspx?IdAgente=" + idAgente.ToString + "&IdEmpresa=" + idEmpresa.ToString + "&IdEstudioAmenaza=" + idEstudioAmenaza.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
                End If
                Response.Redirect("ListarSegmentos.aspx?IdAgente=" + idAgente.ToString + "&IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaSegmentos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaSegmentos.PageIndexChanging
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR
        oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' The grid keeps no data source between requests, so the segments are queried again using
        ' idAgente, which Page_Load restored from its label.
        Dim dsSegmentos As DsSegmento = oConfiguracionElementoSGR.ConsultarSegmentos(idAgente)

        gvListaSegmentos.PageIndex = e.NewPageIndex
        gvListaSegmentos.DataSource = dsSegmentos
        gvListaSegmentos.DataBind()
    End Sub

    Protected Sub btnAgregarSegmento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarSegmento.Click
        If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
            ' Opens the editor without a segment id, keyed by the agent, keeping the threat study
            ' id when one is set.
            Response.Redirect("EditarSegmento.aspx?IdAgente=" + idAgente.ToString + "&IdEmpresa=" + idEmpresa.ToString() + "&IdEstudioAmenaza=" + idEstudioAmenaza.ToString() + "&IdEstudio=" + Me.lblIdEstudio.Text)
        End If
        Response.Redirect("EditarSegmento.aspx?IdAgente=" + idAgente.ToString + "&IdEmpresa=" + idEmpresa.ToString() + "&IdEstudio=" + Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
            ' With a threat study, going back returns to the segment–threat association page;
            ' otherwise it returns to the agent editor.
            Response.Redirect("../SistemaGestionRiesgos/AsociarSegmentoAmenaza.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudioAmenaza=" + idEstudioAmenaza.ToString + "&IdAgente=" + idAgente.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
        End If
        Response.Redirect("EditarAgenteGenerador.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdAgente=" + idAgente.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Uses the company label text directly, so a company that was absent from the query string
        ' arrives as "0".
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteSegmentos.aspx?IdAgente=" + idAgente.ToString + "&idEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

    Protected Sub gvListaSegmentos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaSegmentos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton
            lnkEliminar = CType(e.Row.FindControl("lnkEliminar"), LinkButton)

            Dim oSesion As Sesion = Session(WebCambios.DATOS_SESION)

            ' Profiles 3 and 6 fall through to disable the delete link. Any other profile leaves
            ' the link as defined in the markup.
            Select Case oSesion.IdPerfil
                Case 3
                Case 6
                Case Else
                    Exit Sub
            End Select

            lnkEliminar.Enabled = False
            ' Clearing OnClientClick removes any client-side script on the disabled link, such as
            ' a confirmation prompt.
            lnkEliminar.OnClientClick = ""

        End If
    End Sub
End Class
