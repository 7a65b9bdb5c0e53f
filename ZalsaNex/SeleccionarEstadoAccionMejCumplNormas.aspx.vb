Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.Comunes
''' <summary>
''' Shows the improvement actions of one audit improvement plan in a grid, each row with a drop-down
''' of action states for the company, and saves the chosen states through the audit service. The
''' first request reads the company and plan ids from the query string and stores them in labels.
''' Every later postback restores the integer fields from those labels, so handlers can use the ids.
''' When a row's state changes to one whose recommendation value is not 5, all rows are saved and
''' the user is sent to the motive page; the save button saves all rows without leaving.
''' </summary>
Public Class SeleccionarEstadoAccionMejCumplNormas
    Inherits BasePage

#Region "Declaración de controles"

    ''' <summary>
    ''' These id labels keep the ids between postbacks, since the fields below are reset on every
    ''' request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanAuditoria As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanMejoramientoAuditoria As System.Web.UI.WebControls.Label
    Protected WithEvents lblIdAccionMejoramientoAuditoria As System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As UCErroresLogicaNegocio

    Protected WithEvents lblDatosCapitulo As System.Web.UI.WebControls.Label

    Protected WithEvents tblAcciones As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents gvAcciones As System.Web.UI.WebControls.GridView
    Protected WithEvents btnGuardar As System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As System.Web.UI.WebControls.Button

#End Region
 
    ''' <summary>
    ''' Filled in Page_Load on every request, so event handlers, which run after Load, see the ids
    ''' read from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idPlanMejoramientoAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The error control is hidden on each request and is shown again only when a save in the
        ' same request fails.
        ucErroresLN.Visible = False
        '-----Carga los valores enviados desde la página anterior

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric IdEmpresa
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' The current audit plan is looked up from the company, not taken from the query
                ' string.
                idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If

            If Not IsNothing(Request("IdPlanMejoramientoAuditoria")) Then

                idPlanMejoramientoAuditoria = Request("IdPlanMejoramientoAuditoria")
                lblIdPlanMejoramientoAuditoria.Text = idPlanMejoramientoAuditoria
                consultarAccionesPorCapitulo(idPlanMejoramientoAuditoria)


            End If

        End If

        ' This runs on the first request too, after the query values were copied into the labels.
        ' An empty label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If

        If lblIdPlanMejoramientoAuditoria.Text <> "" Then
            idPlanMejoramientoAuditoria = Me.lblIdPlanMejoramientoAuditoria.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If

    End Sub

#Region "Metodos de busqueda de Capitulo Evaluado"

    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Int32)

        Dim servConfiguracionEmpresa As IConfiguracionEmpresa
        servConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servConfiguracionEmpresa.CargarEmpresa(idEmpresaConsulta)
        ' Takes the first row, so the company must exist; an empty table makes the indexer throw.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' No return type is declared, so the label text is returned as Object and converted by the
    ''' caller on assignment.
    ''' </summary>
    Private Function consultarAuditoriaActual(ByVal idEmpresa As Integer)

        Dim servPlaneacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsPlanAuditoria As DsPlanAuditoria = servPlaneacionAuditoria.CargarAuditoriaActual(idEmpresa, 1)

        ' Sets the label itself as well as returning the id, so the caller's assignment to the
        ' same label repeats the value.
        lblIdPlanAuditoria.Text = dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria
        Return lblIdPlanAuditoria.Text

    End Function

    Protected Sub consultarAccionesPorCapitulo(ByVal idPlanMejoramientoAuditoria As Integer)

        Dim servAuditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAcciones As DsAccionMejoramientoCapitulo = servAuditoriaSGR.ConsultarAccionesDeMejoramientoAsociadasCapitulo(idPlanMejoramientoAuditoria)

        ' Binding raises gvAcciones_RowDataBound for each row, which fills that row's state list.
        gvAcciones.DataSource = dsAcciones
        gvAcciones.DataBind()
        gvAcciones.Visible = True

    End Sub

#End Region

    Protected Sub gvAcciones_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAcciones.RowDataBound

        ' The service is obtained for every row event, including header and footer rows that skip
        ' the block below.
        Dim servConfElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblIdEstadoAccion As Label = e.Row.FindControl("lblIdEstadoAccion")
            ' The naming container of a cell is its GridViewRow, so this is the same row as e.Row.
            Dim gridRow As GridViewRow = e.Row.Cells(2).NamingContainer
            Dim drpEstadoAccion As DropDownList = gridRow.FindControl("drpEstadoAccion")

            ' The state list is queried again for each data row, using the company id, which is
            ' already set when binding runs from Page_Load.
            Dim dsEstadosAccionesMejoramiento As DsEstadoRecomendacion = servConfElementoSGR.ConsultarEstadoRecomendacion(idEmpresa)
            drpEstadoAccion.DataSource = dsEstadosAccionesMejoramiento
            drpEstadoAccion.DataValueField = dsEstadosAccionesMejoramiento.TblEstadoRecomendacion.idEstadoAccionColumn.ColumnName
            drpEstadoAccion.DataTextField = dsEstadosAccionesMejoramiento.TblEstadoRecomendacion.EstadoRecomendacionColumn.ColumnName
            drpEstadoAccion.DataBind()
            WebCambios.adicionaVacioADropDown(drpEstadoAccion)

            ' "0" marks an action with no stored state, so the list keeps its default selection.
            If Not lblIdEstadoAccion.Text = "0" Then

                Try
                    ' A stored state missing from the list throws on assignment; the exception is
                    ' ignored and the default selection stays.
                    drpEstadoAccion.SelectedValue = lblIdEstadoAccion.Text
                Catch ex As Exception
                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' No Handles clause, so this handler must be attached to the row's drop-down in the markup.
    ''' </summary>
    Protected Sub drpEstadoAccion_OnSelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs)

        Dim drpEstadoAccion As DropDownList = sender
        Dim gridRow As GridViewRow = drpEstadoAccion.NamingContainer
        Dim lblIdEstadoAccion As Label = gridRow.FindControl("lblIdEstadoAccion")
        Dim lblIdAccionMejoramientoAuditoria As Label = gridRow.FindControl("lblIdAccionMejoramientoAuditoria")
        Dim txtComentario As TextBox = gridRow.FindControl("txtComentario")

        ' An empty selection saves nothing and keeps the user on the page.
        If drpEstadoAccion.SelectedValue = "" Then Exit Sub
        Dim idEstadoAccion As Integer = drpEstadoAccion.SelectedValue
        Dim idAccionMejoramientoAuditoria As Integer = lblIdAccionMejoramientoAuditoria.Text

        Dim servConfElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsEstadosAccionesMejoramiento As DsEstadoRecomendacion = servConfElementoSGR.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccion)

        ' Only the first returned row is read, so the chosen state id must match at least one row.
        Dim valorRecomendacion As Integer = dsEstadosAccionesMejoramiento.TblEstadoRecomendacion(0).valorRecomendacion
        'SI ES APROOBADA DIRECTAMENTE NO SE COLOCA COMENTARIO
        If valorRecomendacion <> 5 Then
            ' Saves every row with a selected state, not only the changed one, and then redirects
            ' with the action id of the changed row.
            GuardarEstadoAccionMejoramiento()
            Response.Redirect("SelMotivoEstadoAccionCumplNormas.aspx?IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria & "&IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
        End If

    End Sub

    Protected Sub GuardarEstadoAccionMejoramiento()

        Dim drpEstadoAccion As DropDownList
        Dim idEstadoAccion As Integer
        Dim lblIdAccionMejoramientoAuditoria As Label
        Dim txtComentario As TextBox
        Dim gridRow As GridViewRow
        Dim servAuditoriaSGR As IAuditoriaSGR
        servAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            ' Rows are read from the posted controls, so unsaved selections in other rows are also
            ' stored.
            For Each gridRow In gvAcciones.Rows

                If gridRow.RowType = DataControlRowType.DataRow Then

                    drpEstadoAccion = gridRow.FindControl("drpEstadoAccion")
                    lblIdAccionMejoramientoAuditoria = gridRow.FindControl("lblIdAccionMejoramientoAuditoria")
                    txtComentario = gridRow.FindControl("txtComentario")

                    ' Rows left on an empty selection are skipped.
                    If drpEstadoAccion.SelectedValue <> "" Then

                        idEstadoAccion = drpEstadoAccion.SelectedValue
                        ' The action id is passed as the label's text. If an
                        ' ExceptionLogicaNegocio is thrown, rows already saved stay saved and the
                        ' rest of the loop is skipped.
                        servAuditoriaSGR.GuardarEstadoDeAccionMejoramiento(lblIdAccionMejoramientoAuditoria.Text, idEstadoAccion, txtComentario.Text)

                    End If

                End If

            Next

        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught here; any other exception propagates out of
            ' the handler.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        GuardarEstadoAccionMejoramiento()
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the fields that Page_Load restored from the labels in this postback.
        Response.Redirect("EjecutarSeguimientoAccionesMejCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

End Class
