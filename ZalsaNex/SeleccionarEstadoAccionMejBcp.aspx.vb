' Lets a user set the state of each improvement action linked to one BCP improvement plan
' activity, for one company. On the first load, the query string supplies the company and plan
' ids, and the page loads the company name, the current monitoring id and the grid of actions.
' Each grid row gets a drop-down of the states available to that company. The ids are written into
' labels, which keep their text across postbacks, so Page_Load can refill the fields on every
' request before any event handler uses them. Picking a state can save all rows and move on to a
' reasons page, Save stores the rows and stays here, and Back returns to the follow-up page.
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports System.Web
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Public Class SeleccionarEstadoAccionMejBcp
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdMonitoreoBcp As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdPlanMejoramientoBcp As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblTitulo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblDatosActividad As Global.System.Web.UI.WebControls.Label
    Protected WithEvents tblAcciones As Global.System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents gvAcciones As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields start at zero on every request and are only refilled by Page_Load, so handlers
    ''' must not run before it.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idPlanMejoramientoBcp As Integer

    ''' <summary>
    ''' Exposes the master page as LayoutInterno; DirectCast throws if the page runs under any other
    ''' master type.
    ''' </summary>
    Public Shadows ReadOnly Property Master() As LayoutInterno
        Get
            Return DirectCast(MyBase.Master, LayoutInterno)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so that only errors raised in this request are
        ' shown.
        ucErroresLN.Visible = False
        If (Not (IsPostBack)) Then
            If ((Not (IsNothing(Request("IdEmpresa"))))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                ' ConsultarMonitoreoPorIdEmpresa also writes lblIdMonitoreoBcp, so the label read
                ' further down restores this id on later postbacks.
                idMonitoreoBcp = CInt(ConsultarMonitoreoPorIdEmpresa(idEmpresa))
            End If

            If ((Not (IsNothing(Request("IdPlanMejoramientoBcp"))))) Then
                idPlanMejoramientoBcp = CInt(Request("IdPlanMejoramientoBcp"))
                lblIdPlanMejoramientoBcp.Text = CStr(idPlanMejoramientoBcp)
                ' Runs after idEmpresa is set, because the RowDataBound handler reads idEmpresa
                ' while the grid binds.
                consultarAccionesPorActividad(idPlanMejoramientoBcp)
            End If
        End If

        ' On a postback the fields are still zero here; only the labels carry the ids forward.
        If (Not lblIdEmpresa.Text = "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If (Not lblIdMonitoreoBcp.Text = "") Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

        If (Not lblIdPlanMejoramientoBcp.Text = "") Then
            idPlanMejoramientoBcp = CInt(lblIdPlanMejoramientoBcp.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Takes the name from the first returned row; if no row is returned, the indexer throws.
        lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Returns the label text rather than a fresh value: it holds the first row's idMonitoreoBcp
    ''' when any row is returned, otherwise whatever the label already had.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer) As Object
        Dim cargarMonitoreoBcp As DsMonitoreoBcp
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        cargarMonitoreoBcp = monitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        If (cargarMonitoreoBcp.TblMonitoreoBcp.Count > 0) Then
            lblIdMonitoreoBcp.Text = cargarMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    Protected Sub consultarAccionesPorActividad(ByVal idPlanMejoramientoBcp As Integer)
        Dim cargarAccionesActividad As DsAccionMejoramientoBcp
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        cargarAccionesActividad = monitoreoBcp.ConsultarAccionesDeMejoramientoAsociadasActividad(idPlanMejoramientoBcp)

        gvAcciones.DataSource = cargarAccionesActividad
        gvAcciones.DataBind()
        gvAcciones.Visible = True
    End Sub

    ''' <summary>
    ''' Called once per grid row during DataBind, and it queries the state list again for every data
    ''' row.
    ''' </summary>
    Protected Sub gvAcciones_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAcciones.RowDataBound
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)


        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblIdEstadoAccion As Label = e.Row.FindControl("lblIdEstadoAccion")
            ' NamingContainer of a cell is the row itself, so this finds the drop-down in the same
            ' row as lblIdEstadoAccion.
            Dim row As GridViewRow = DirectCast(e.Row.Cells(2).NamingContainer, GridViewRow)

            Dim drpEstadoAccion As DropDownList = row.FindControl("drpEstadoAccion")
            Dim estados As DsEstadoRecomendacion = configuracionElementoSGR.ConsultarEstadoRecomendacion(idEmpresa)

            drpEstadoAccion.DataSource = estados
            drpEstadoAccion.DataValueField = estados.TblEstadoRecomendacion.idEstadoAccionColumn.ColumnName
            drpEstadoAccion.DataTextField = estados.TblEstadoRecomendacion.EstadoRecomendacionColumn.ColumnName

            drpEstadoAccion.DataBind()
            ' WebCambios.adicionaVacioADropDown is applied after binding, so the service rows are
            ' already in the list.
            WebCambios.adicionaVacioADropDown(drpEstadoAccion)

            ' A stored state of "0" leaves the default selection. A value missing from the list
            ' makes the SelectedValue setter throw, and the empty Catch then leaves the default
            ' selection too.
            If (lblIdEstadoAccion.Text <> "0") Then
                Try
                    drpEstadoAccion.SelectedValue = lblIdEstadoAccion.Text
                Catch ex As Exception
                End Try
            End If

        End If

    End Sub

    Protected Sub drpEstadoAccion_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim drpSender As DropDownList = DirectCast(sender, DropDownList)
        Dim fila As GridViewRow = drpSender.NamingContainer
        Dim lblIdEstadoAccion As Label = fila.FindControl("lblIdEstadoAccion")
        Dim lblIdAccionMejoramientoBcp As Label = fila.FindControl("lblIdAccionMejoramientoBcp")
        Dim txtComentario As TextBox = fila.FindControl("txtComentario")

        Dim di_IdEstadoAccion As Integer
        Dim di_IdAccionMejoramientoBcp As Integer

        ' Choosing the empty entry does nothing, so no lookup or save takes place.
        If (drpSender.SelectedValue = "") Then
            Exit Sub
        End If

        di_IdEstadoAccion = CInt(drpSender.SelectedValue)
        di_IdAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)

        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsEstadosRecomendaciones As DsEstadoRecomendacion
        dsEstadosRecomendaciones = configuracionElementoSGR.ConsultarEstadoRecomedacionPorIdEstadoAccion(di_IdEstadoAccion)

        ' Only the first row of the lookup is read, and its valorRecomendacion decides below
        ' whether the page saves and moves on.
        Dim intvalorRecomendacion As Integer = dsEstadosRecomendaciones.TblEstadoRecomendacion(0).valorRecomendacion

        ' For a state whose valorRecomendacion is 5, nothing is saved here and the user stays on
        ' the page. Any other value saves and redirects, for example action 12 and company 7 give
        ' SeleccionarMotivosEstadoAccion.aspx?IdAccionMejoramientoBcp=12&IdEmpresa=7.
        If intvalorRecomendacion <> 5 Then

            ' Saves every row, not just the changed one, so selections made in other rows are kept
            ' before the page leaves.
            GuardarEstadoAccionMejoramientoBcP()
            Response.Redirect("SeleccionarMotivosEstadoAccion.aspx?IdAccionMejoramientoBcp=" + CStr(di_IdAccionMejoramientoBcp) + "&IdEmpresa=" + CStr(idEmpresa))
        End If


    End Sub

    ''' <summary>
    ''' Each data row with a non-empty selection is saved with that row's comment text. Only
    ''' ExceptionLogicaNegocio is caught and shown in ucErroresLN: rows saved before the failure
    ''' stay saved, later rows are not tried, and other exceptions propagate.
    ''' </summary>
    Protected Sub GuardarEstadoAccionMejoramientoBcP()
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Try
            For Each fila As GridViewRow In gvAcciones.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    Dim drpEstadoAccion As DropDownList = fila.FindControl("drpEstadoAccion")
                    Dim lblIdAccionMejoramientoBcp As Label = fila.FindControl("lblIdAccionMejoramientoBcp")
                    Dim txtComentario As TextBox = fila.FindControl("txtComentario")

                    'Definiendo variables.
                    Dim di_IdEstadoAccion As Integer
                    Dim di_IdAccionMejoramientoBcp As Integer

                    If (drpEstadoAccion.SelectedValue <> "") Then

                        di_IdEstadoAccion = CInt(drpEstadoAccion.SelectedValue)
                        di_IdAccionMejoramientoBcp = CInt(lblIdAccionMejoramientoBcp.Text)

                        monitoreoBcp.GuardarEstadoDeAccionMejoramiento(di_IdAccionMejoramientoBcp, di_IdEstadoAccion, txtComentario.Text)

                    End If
                End If
            Next

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        GuardarEstadoAccionMejoramientoBcP()
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the ids that Page_Load restored from the labels on this postback.
        Response.Redirect("EjecutarSeguimientoBcp.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdMonitoreoBcp=" + CStr(idMonitoreoBcp))
    End Sub
End Class
