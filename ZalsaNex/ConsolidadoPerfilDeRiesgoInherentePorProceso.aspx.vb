' Shows one company's inherent-risk profile grouped by process, either for all processes or
' filtered by one process type. On the first request, Page_Load reads IdEmpresa and IdTipoProceso
' from the query string, loads the display names, fills the grid and passes both ids to the
' embedded chart report. The ids are copied into labels, and every later postback reads them back
' from those labels. vistaRiesgo is 1 for the general view and 2 for the type-filtered view. It
' chooses the service query and shapes every redirect URL built by the grid and the buttons.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Public Class ConsolidadoPerfilDeRiesgoInherentePorProceso
    Inherits BasePage
    
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    ''' <summary>
    ''' Set on every request by Page_Load from lblIdTipoProceso: 1 when that label is empty or "0",
    ''' otherwise 2.
    ''' </summary>
    Private vistaRiesgo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdTipoProceso"))) Then
                ' CInt throws on a non-numeric query value, so the id must be an integer string.
                Me.idTipoProceso = CInt(Request("IdTipoProceso"))
                ' The view has to be set before ConsultarPerfilDeRiesgoInherentePorProceso runs,
                ' because that method picks its query from vistaRiesgo.
                Me.vistaRiesgo = 2
                CargarNombreTipoProceso(Me.idTipoProceso)
            Else
                Me.vistaRiesgo = 1
            End If
            If (Not IsNothing(Request("IdEmpresa"))) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
                'Cargar empresa
                CargarNombreEmpresa(Me.idEmpresa)
                'Cargar tabla
                ConsultarPerfilDeRiesgoInherentePorProceso(Me.idEmpresa)
            End If
            ' If a query key is missing, its field keeps its default of 0, so the label holds "0".
            ' For a missing IdTipoProceso, the check below then selects the general view.
            lblIdEmpresa.Text = idEmpresa
            lblIdTipoProceso.Text = idTipoProceso
        End If
        ' Runs on postbacks as well and rebuilds the ids and view from the labels. For example, a
        ' label text of "7" gives vistaRiesgo 2 and shows the type-specific breadcrumb, while "0"
        ' gives 1 and the general breadcrumb.
        If lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdTipoProceso.Text <> "" Then
            Me.idTipoProceso = CInt(lblIdTipoProceso.Text)
            If lblIdTipoProceso.Text <> "0" Then
                Me.vistaRiesgo = 2
                Me.lblRutaPerfilRITPProceso.Visible = True
                Me.lblPasoTipoProceso.Visible = True
            Else
                Me.vistaRiesgo = 1
                Me.lblRutaPerfilRIProceso.Visible = True
                Me.lblPasoGeneral.Visible = True
            End If
        Else
            Me.vistaRiesgo = 1
            Me.lblRutaPerfilRIProceso.Visible = True
            Me.lblPasoGeneral.Visible = True
        End If
    End Sub

    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tipoProceso As DsTipoMacroproceso = proxy.CargarTipoMacroproceso(idTipoProceso)
        ' Reads the first row of the result, so the service must return at least one row for this
        ' process type.
        lblNombreTipoProceso.Text = Me.GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & tipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = proxy.CargarEmpresa(IdEmpresa)
        ' Takes the company name from the first returned row.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarPerfilDeRiesgoInherentePorProceso(ByVal idEmpresa As Integer)
        'Obtener de BD
        Dim proxy As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim perfilRiesgoporProceso As DsRangoPeridaPerfil
        ' View 1 queries by company only. View 2 also passes idTipoProceso.
        If (vistaRiesgo = 1) Then
            perfilRiesgoporProceso = proxy.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(idEmpresa)
        Else
            perfilRiesgoporProceso = proxy.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(idEmpresa, idTipoProceso)
        End If

        gvPerfilRiesgoPorProceso.DataSource = perfilRiesgoporProceso
        ' Binding raises RowDataBound for the header and each data row. The header handler reads
        ' idEmpresa, so that field must already be set.
        gvPerfilRiesgoPorProceso.DataBind()

        'Parametros del reporte
        Dim rConsolidadoPerfilPorProceso As ReporteGraficaPerfilRIPorProceso
        ' The chart report is configured with the same company and process type that the grid
        ' shows.
        rConsolidadoPerfilPorProceso = rvReporteGraficaPerfilRIPorProceso.Report
        rConsolidadoPerfilPorProceso.IdEmpresa = idEmpresa
        rConsolidadoPerfilPorProceso.IdTipoProceso = idTipoProceso
    End Sub

    Protected Sub gvPerfilRiesgoPorProceso_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvPerfilRiesgoPorProceso.RowCommand
        Dim nivelActual As Integer

        ' The command argument is forwarded unchanged as the IdNivel parameter.
        Dim rango As Object = e.CommandArgument
        Dim btn As LinkButton = CType(e.CommandSource, LinkButton)
        Dim fila As GridViewRow = CType(btn.NamingContainer, GridViewRow)
        Try
            ' Each command reads the hidden label that belongs to its risk column in the clicked
            ' row. An unknown command name leaves nivelActual at 0.
            Select Case e.CommandName
                Case "VERMUYALTO"
                    Dim lblNivelActual As Label = CType(fila.FindControl("lblIdEstudioA"), Label)
                    nivelActual = CInt(lblNivelActual.Text)
                Case "VERGRAVE"
                    Dim lblNivelActual As Label = CType(fila.FindControl("lblIdEstudioG"), Label)
                    nivelActual = CInt(lblNivelActual.Text)
                Case "VERALTO"
                    Dim lblNivelActual As Label = CType(fila.FindControl("lblIdEstudioB"), Label)
                    nivelActual = CInt(lblNivelActual.Text)
                Case "VERACEPTABLE"
                    Dim lblNivelActual As Label = CType(fila.FindControl("lblIdEstudioC"), Label)
                    nivelActual = CInt(lblNivelActual.Text)
            End Select
            ' Redireccionar a la página de Consolidado Perfil Riesgo inherente (Por Empresa - Amenazas - Procesos -Riesgo)
            If vistaRiesgo = 1 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdEstudio=" & nivelActual & "&IdNivel=" & rango)
            Else
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdEstudio=" & nivelActual & "&IdNivel=" & rango & "&IdTipoProceso=" & idTipoProceso)
            End If

        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' claseRiesgo is always 1 here. IdTipoProceso is added only in the filtered view.
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoRIPorProceso.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoRIPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Both ids are always sent, including an IdTipoProceso of 0 in the general view.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReportePerfilRIPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
    End Sub

    Private Sub gvPerfilRiesgoPorProceso_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvPerfilRiesgoPorProceso.RowDataBound
        ' In each data row, a count control is shown only when its count is above zero. The Grave
        ' column uses a link button, and the other columns use labels.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblTotalAmenazasMuyAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasMuyAlto"), Label)
            lblTotalAmenazasMuyAlto.Visible = (e.Row.DataItem("totalAmenazasMuyAlto") > 0)
            Dim lnkTotalAmenazasGrave As LinkButton = CType(e.Row.FindControl("lnkVerGrave"), LinkButton)
            lnkTotalAmenazasGrave.Visible = (e.Row.DataItem("totalAmenazasGrave") > 0)
            Dim lblTotalAmenazasAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasAlto"), Label)
            lblTotalAmenazasAlto.Visible = (e.Row.DataItem("totalAmenazasAlto") > 0)
            Dim lblTotalAmenazasAceptable As Label = CType(e.Row.FindControl("lblTotalAmenazasAceptable"), Label)
            lblTotalAmenazasAceptable.Visible = (e.Row.DataItem("totalAmenazasAceptable") > 0)
        ElseIf e.Row.RowType = DataControlRowType.Header Then
            ' The header texts come from the company's inherent-risk levels. Rows 0 to 3 fill
            ' cells 3 to 6 in order, so at least four levels must be returned, and their order
            ' must match the column order.
            Dim proxy As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Dim riesgoInherente As DsRiesgoInherente = proxy.ConsultarRiesgoInherente(idEmpresa)
            e.Row.Cells(3).Text = riesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion")
            e.Row.Cells(4).Text = riesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion")
            e.Row.Cells(5).Text = riesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion")
            e.Row.Cells(6).Text = riesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion")
        End If
    End Sub

End Class
