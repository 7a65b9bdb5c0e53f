' Shows the chapters of a company's audit plan and, for a chosen chapter, the improvement actions
' tied to it, from which the user can go on to plan follow-up. Page_Load reads IdEmpresa and
' IdPlanAuditoria from the request only on the first load, writes them into labels, and on every
' request reads them back from those labels into the private fields. Paging, row commands and the
' navigation buttons all depend on those restored fields. Both grids turn a boolean label into a
' localized yes/no text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports System.Web.UI.WebControls

Public Class ListarCapitulosParaPlaneacionSeguimiento
    Inherits BasePage

#Region "Atributos Privados"
    ''' <summary>
    ''' Instance fields start at zero on each request and are refilled from the labels in Page_Load,
    ''' so they hold valid values only after Page_Load has run.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    ''' <summary>
    ''' Restored from lblIdPlanMejoramientoAuditoria, which the chapter grid's VERACCIONES command
    ''' fills with the chapter id.
    ''' </summary>
    Private idPlanMejoramientoAuditoria As Integer

#End Region

#Region "Métodos De Eventos"
    ''' <summary>
    ''' Evento load de la pagina
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden on every request, so errors from an earlier postback are not
        ' shown again; only the catch blocks make it visible.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the value is not numeric; the label copy below is what carries
                ' the id into later postbacks.
                Me.idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(Me.idEmpresa)
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                ' Runs after the IdEmpresa block, so it sees the company id; if IdEmpresa was
                ' absent, idEmpresa is still 0 and 0 is passed to the query.
                consultarCapitulosParaPlaneacionSeguimiento(idEmpresa, idPlanAuditoria)
            End If
        End If

        ' Runs on postbacks too; e.g. a first load with IdEmpresa=5 leaves the label at "5", and a
        ' later paging click gets idEmpresa = 5 back from it.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If


        If (lblIdPlanMejoramientoAuditoria.Text <> "") Then
            idPlanMejoramientoAuditoria = CInt(lblIdPlanMejoramientoAuditoria.Text)
        End If

    End Sub

    ''' <summary>
    ''' Cargar el nombre de la empresa en pro de carga de menu
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracion As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        ' Takes the first row of tblEmpresa; an empty result makes this indexing throw.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

#Region "consultas"

    ''' <summary>
    ''' realiza la consulta de los capitulos para los que fueron seleccionados en el cumplimiento de
    ''' las normas de un plan de auditoria
    ''' </summary>
    Protected Sub consultarCapitulosParaPlaneacionSeguimiento(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)
        Dim auditoriaSgr As IAuditoriaSGR
        Dim dsCapitulos As DsCapitulo
        auditoriaSgr = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        ' The chapter dataset is bound directly; with no DataMember set, the GridView binds the
        ' dataset's first table.
        dsCapitulos = auditoriaSgr.ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(idEmpresa, idPlanAuditoria)
        Me.gvListaCapitulos.DataSource = dsCapitulos
        Me.gvListaCapitulos.DataBind()
    End Sub

    ''' <summary>
    ''' Se realiza la personazlización para el DataGridView gvlistarCapitulos
    ''' </summary>
    Protected Sub gvListaCapitulos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCapitulos.RowDataBound

        Dim lblColor As Label
        Dim lblSi As Label
        Dim lblTerminado As Label

        If e.Row.RowType = DataControlRowType.DataRow Then
            lblColor = CType(e.Row.FindControl("lblColor"), Label)

            ' Colors the third cell by the color name in the row; any other text leaves the cell
            ' unchanged, and green also gets white text.
            Select Case lblColor.Text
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

            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)
            ' Boolean.TrueString is "True", which is how a bound True value renders; any other
            ' text, including empty, shows the localized "No".
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Realiza la paginación de la GridView que muestra la lista de capitulos
    ''' </summary>
    Protected Sub gvListaCapitulos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaCapitulos.PageIndexChanging

        Dim auditoriaSgr As IAuditoriaSGR
        Dim dsCapitulos As DsCapitulo

        ' The grid has no data source on postback, so the chapters are queried again with the ids
        ' Page_Load restored from the labels.
        auditoriaSgr = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        dsCapitulos = auditoriaSgr.ConsultarCapitulosParaPlaneacionSeguimientoAuditoriaCumplNormas(idEmpresa, idPlanAuditoria)
        ' PageIndex is set before DataBind so that the binding renders the requested page.
        gvListaCapitulos.PageIndex = e.NewPageIndex
        gvListaCapitulos.DataSource = dsCapitulos
        gvListaCapitulos.DataBind()

    End Sub

    ''' <summary>
    ''' Permite ver las acciones de mejoramiento que se establecieron para los paso seleccionados
    ''' </summary>
    Protected Sub gvListaCapitulos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCapitulos.RowCommand
        Dim auditoriaSgr As IAuditoriaSGR
        auditoriaSgr = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Try
            If (e.CommandName = "VERACCIONES") Then
                ' CommandArgument carries the chapter id, which is also kept in a label for
                ' Page_Load to restore on later requests.
                Dim idCapitulo As Integer = CInt(e.CommandArgument)
                lblIdPlanMejoramientoAuditoria.Text = CStr(idCapitulo)
                Dim dsAccionesMejoramientoCap As DsAccionMejoramientoCapitulo
                dsAccionesMejoramientoCap = auditoriaSgr.ConsultarAccionesDeMejoramientoAsociadasCapitulo(idCapitulo)
                ' The clicked LinkButton's NamingContainer is its GridViewRow, which is used to
                ' read the chapter id and description for the heading below.
                Dim gridButton As LinkButton = CType(e.CommandSource, LinkButton)
                Dim gridViewRow As GridViewRow = CType(gridButton.NamingContainer, GridViewRow)
                Dim lblIdCapitulo As Label = CType(gridViewRow.FindControl("lblIdCapitulo"), Label)
                Dim lblDescripcionCapitulo As Label = CType(gridViewRow.FindControl("lblDescripcionCapitulo"), Label)
                ' terminado is overwritten before binding: True when the action has a commitment
                ' date, False when fechaCompromiso is null.
                For Each dr As DsAccionMejoramientoCapitulo.TblAccionMejoramientoCapituloRow In dsAccionesMejoramientoCap.TblAccionMejoramientoCapitulo
                    If Not dr.IsfechaCompromisoNull Then
                        dr.terminado = True
                    Else
                        dr.terminado = False
                    End If
                Next
                gvListaAcciones.DataSource = dsAccionesMejoramientoCap
                gvListaAcciones.DataBind()
                gvListaAcciones.Visible = True
                lblDatosCapitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblCapitulo")) & ":  " & lblIdCapitulo.Text & "-" & lblDescripcionCapitulo.Text
                lblDatosCapitulo.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Visualización de registros con fecha de compromiso de seguimiento asociado
    ''' </summary>
    Protected Sub gvListaAcciones_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAcciones.RowDataBound
        Dim lblSi As Label
        Dim lblTerminado As Label
        ' Header, footer and pager rows are skipped because only data rows contain the lblSi and
        ' lblTerminado controls.
        If e.Row.RowType = DataControlRowType.DataRow Then
            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evento para cada registro en la grilla de acciones. redirecciona el control para editar
    ''' para el ingreso del plan de seguimiento
    ''' </summary>
    Protected Sub gvListaAcciones_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        Try
            If (e.CommandName = "PLANEAR SEGUIMIENTO") Then
                ' CommandArgument is the action id, sent on together with the company id that
                ' Page_Load restored.
                Dim idAccion As Integer = CInt(e.CommandArgument)
                Response.Redirect("IngresarPlaneacionSegAccionMejoramiento.aspx?" & "IdAccionMejoramientoAuditoria=" & idAccion & "&" & "IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

#End Region

#End Region

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the steps page with both restored ids; an id that was never supplied goes out
        ' as 0.
        Dim url As String = "PasosPlanMejoramientoCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria
        Response.Redirect(url)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Opens the report with the same company and audit plan ids the page was built from.
        Dim url As String = "../Reportes/BCP/ReportePlaneacionSeguimientoAccionesBcp.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria
        Response.Redirect(url)
    End Sub

End Class
