' Shows the status reasons linked to one improvement action in a grid, where each reason can be
' edited, deleted or checked, and new ones can be added. On the first request the page reads the
' company and action ids from the query string. It loads the header data and the plan id, then
' binds the grid, and RowDataBound ticks the boxes of reasons already marked as selected. The ids
' are kept in labels so that every postback can rebuild the fields in Page_Load. The return button
' saves the checked reasons through GuardarSeleccionMotivo and goes back to the action status
' page.
#Region "NameSpaces"
Imports Com.Alvozo.Reportes
Imports Microsoft.Reporting.WebForms
Imports System.Drawing.Printing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes.ComBaseDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Web.UI
Imports Com.Alvozo.Reportes.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos.Configuracion
Imports System.Web.UI.WebControls.WebControl
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.BCP
#End Region

Public Class SeleccionarMotivosEstadoAccion
    Inherits BasePage

#Region "Variables"
    ''' <summary>
    ''' These fields start at zero on every request; Page_Load fills them again from the id labels,
    ''' because the labels are what carries the values across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idAccionMejoramientoBcp As Integer
    Dim idPlanMejoramientoBcp As Integer
#End Region


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of each request so that errors from an earlier postback are not
        ' shown again; the handlers make it visible only when a business exception is caught.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' The query string is read only on the first request; a value that is not numeric
            ' makes CType throw before the page renders.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdAccionMejoramientoBcp")) Then
                idAccionMejoramientoBcp = CType(Request("IdAccionMejoramientoBcp"), Integer)
                lblIdAccionMejoramientoBcp.Text = CStr(idAccionMejoramientoBcp)
                ' ObtenerDatosAccion also writes the plan id into lblIdPlanMejoramientoBcp and
                ' returns that label's text, so CInt turns the string back into a number.
                idPlanMejoramientoBcp = CInt(ObtenerDatosAccion(idAccionMejoramientoBcp))
                ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp)
            End If

        End If

        ' This runs on every request, the first one included, and postback event handlers run
        ' after Load, so they see these restored ids.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        End If
        If lblIdAccionMejoramientoBcp.Text <> "" Then
            idAccionMejoramientoBcp = CType(lblIdAccionMejoramientoBcp.Text, Integer)
        End If
        If lblIdPlanMejoramientoBcp.Text <> "" Then
            idPlanMejoramientoBcp = CType(lblIdPlanMejoramientoBcp.Text, Integer)
        End If
    End Sub

#Region "Cargue Empresa"

    ''' <summary>
    ''' Método que se encarga cargar la empresa de mejoramiento bcp
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    ''' <history>
    '''     [28/09/2010] - Created. 
    ''' </history>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        ' The code reads row 0 without checking it, so a company id with no row throws here; the
        ' name is HTML-encoded before it is shown.
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = HttpUtility.HtmlEncode(empresa.tblEmpresa(0).nombreEmpresa)
    End Sub
#End Region


#Region "Metodos"

    ''' <summary>
    ''' Retorna datos del accion
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    '''      [28/09/2010] - Created. 
    ''' </history>
    Protected Function ObtenerDatosAccion(ByVal idAccionMejoramientoBcp As Integer) As Object

        Dim servicioMonitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim accionBcp As DsAccionMejoramientoBcp

        accionBcp = servicioMonitoreoBcp.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)

        ' Builds a header such as "<resource text>: 15 - <description>", encoding only the
        ' free-text description.
        lblDatosAccion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento"))) & ": " & CStr(accionBcp.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp) & " - " & HttpUtility.HtmlEncode(accionBcp.TblAccionMejoramientoBcp(0).descripcionAccion)
        lblDatosAccion.Visible = True

        ' Stores the plan id in a label so btnVolver_Click can still build its redirect on a later
        ' postback.
        lblIdPlanMejoramientoBcp.Text = CStr(accionBcp.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp)

        Return lblIdPlanMejoramientoBcp.Text

    End Function

    ''' <summary>
    ''' Consulta los motivos que se encuentran relacionados a la accion de mejoramiento
    ''' </summary>
    ''' <param name="idAccionMejoramientoBcp"> Id de accion de mejoramiento</param>
    ''' <remarks></remarks>
    ''' <history>
    '''   [28/09/2010] - Created. 
    ''' </history>
    Protected Sub ConsultarMotivosDeEstadoPorAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer)
        Dim servicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim datos As DsMotivoEstadoAccionBcp = servicioMonitoreo.ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoBcp)

        ' Only the first table of the dataset is checked; when it has no rows the grid is hidden
        ' and a localized "does not exist" message is shown instead.
        If datos.Tables(0).Rows.Count <= 0 Then
            gvListaMotivos.Visible = False
            lblNoMotivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExiste")))
            lblNoMotivo.Visible = True
        Else
            gvListaMotivos.DataSource = datos
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Direcciona a editar motivos de estado o elimina un motivo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    '''      [28/09/2010] - Created. 
    ''' </history>
    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Try

            ' CommandArgument must parse as an integer, the id of the reason on that row.
            If e.CommandName = "EDITAR" Then
                Dim idMotivoEstadoAccionBcp As Integer = CType(e.CommandArgument, Integer)
                ' Response.Redirect ends the request with a ThreadAbortException, which is not an
                ' ExceptionLogicaNegocio and so is not handled by the Catch below.
                Response.Redirect("EditarMotEstadoBcp.aspx?IdMotivoEstadoAccionBcp=" & idMotivoEstadoAccionBcp & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idMotivoEstadoAccionBcp As Integer = CType(e.CommandArgument, Integer)

                Dim servicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

                ' After a delete the page redirects to itself with the same ids, so the grid is
                ' queried again on a fresh first load and not rebound in place.
                servicioMonitoreo.EliminarMotivoEstadoAccionBcp(idMotivoEstadoAccionBcp)

                Response.Redirect("SeleccionarMotivosEstadoAccion.aspx?&IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business exceptions are shown in the error control; any other exception
            ' propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Marca los checks del grid de acuerdo a la propiedad que tienen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' [28/09/2010] - creado 
    ''' </history>
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkMotivo As CheckBox = CType(e.Row.FindControl("chkMotivo"), CheckBox)
            Dim lblSeleccionado As Label = CType(e.Row.FindControl("lblSeleccionado"), Label)

            ' The label holds the text form of a Boolean, so only the exact "True" ticks the box;
            ' any other text leaves it as the markup sets it.
            If lblSeleccionado.Text = "True" Then
                chkMotivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Direcciona a ingresar nuevo motivo de estado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    '''     [28/09/2010] - Created. 
    ''' </history>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' No reason id is passed, only the action and company ids, which lets the editor page open
        ' for a new reason.
        Response.Redirect("EditarMotEstadoBcp.aspx?&IdAccionMejoramientoBcp=" & idAccionMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Regresa selección de estado de accion
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    '''     [29/09/2010] - Created. 
    ''' </history>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Try
            ' The save runs first; if it throws, the redirect is skipped and the page stays with
            ' its errors shown.
            GuardarSeleccionMotivo()
            Response.Redirect("SeleccionarEstadoAccionMejBcp.aspx?IdPlanMejoramientoBcp=" & idPlanMejoramientoBcp & "&IdEmpresa=" & idEmpresa)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Guarda la selección del motivo
    ''' </summary>    
    ''' <remarks></remarks>
    ''' <history>
    '''     [29/09/2010] - Created. 
    ''' </history>
    Private Sub GuardarSeleccionMotivo()
        Dim servicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' The dataset gets only the checked reasons, so unchecked ones are never sent to the
        ' service.
        Dim motivo As New DsMotivoEstadoAccionBcp
        Dim exc As New ExceptionLogicaNegocio

        Dim i As Integer = 0
        Dim contval As Integer = 0

        ' i points at the row just added, because rows are appended in order. Example: with three
        ' rows where the first and third are checked, the ids of those two are written to items 0
        ' and 1, and i and contval both end at 2.
        For Each r As GridViewRow In gvListaMotivos.Rows
            If r.RowType = DataControlRowType.DataRow Then
                Dim chkMotivo As CheckBox = CType(r.FindControl("chkMotivo"), CheckBox)
                Dim lblIdMotivoEstadoAccionBcp As Label = CType(r.FindControl("lblIdMotivoEstadoAccionBcp"), Label)

                If chkMotivo.Checked Then
                    motivo.TblMotivoEstadoAccionBcp.AddTblMotivoEstadoAccionBcpRow(motivo.TblMotivoEstadoAccionBcp.NewTblMotivoEstadoAccionBcpRow)
                    motivo.TblMotivoEstadoAccionBcp.Item(i).idMotivoEstadoAccionBcp = CType(lblIdMotivoEstadoAccionBcp.Text, Integer)
                    motivo.TblMotivoEstadoAccionBcp.Item(i).seleccionado = chkMotivo.Checked
                    i += 1
                End If

                If chkMotivo.Checked Then
                    contval += 1
                End If
            End If
        Next

        ' The service is called before the count is checked, so when nothing is checked it
        ' receives an empty dataset and the exception is raised afterwards.
        servicioMonitoreo.GuardarSeleccionEstadoAccion(motivo)

        ' With no reason checked, a localized "selection required" error is thrown;
        ' btnVolver_Click catches it and does not redirect.
        If contval = 0 Then
            Dim err As New ErrorLogicaNegocio
            err.Descripcion = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio")))
            exc.agregarError(err)
            Throw exc
        End If

    End Sub

#End Region

End Class
