' Shows a company's inherent-risk profile by area in a grid and a chart report, either in general
' or for one process type. The first request reads IdEmpresa and an optional IdTipoProceso from
' the query string, picks the view, loads the names, binds the grid and passes the same ids to the
' report. The ids are kept in hidden labels so that every postback restores them in Page_Load
' before any click handler runs. Grid cells lead to the loss-range page for an area and level,
' while the back and report buttons redirect with the restored ids.
Option Explicit On
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Reporting
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web
Imports System.Data
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ConsolidadoPerfilDeRiesgoInherentePorArea
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These fields start at zero on each request: Page_Load fills them from the query string on
    ''' the first request and from the hidden labels on postbacks. vistaRiesgo is 1 for the general
    ''' view and 2 for the process-type view.
    ''' </summary>
    Dim idEmpresa, idTipoProceso, vistaRiesgo As Integer
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            ' This is handled before IdEmpresa because ConsultarPerfilDeRiesgoInherentePorArea
            ' reads vistaRiesgo and idTipoProceso to choose its query.
            If (Not IsNothing(Request.Item("IdTipoProceso"))) Then
                idTipoProceso = CInt(Request.Item("IdTipoProceso"))
                vistaRiesgo = 2
                Call CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If

            If (Not IsNothing(Request.Item("IdEmpresa"))) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                Call CargarNombreEmpresa(idEmpresa)
                Call ConsultarPerfilDeRiesgoInherentePorArea(idEmpresa)
            End If
            ' With no IdTipoProceso in the query, idTipoProceso stays 0 and the label holds "0",
            ' which later requests read as the general view.
            lblIdEmpresa.Text = idEmpresa
            lblIdTipoProceso.Text = idTipoProceso
        End If

        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If (lblIdTipoProceso.Text <> "") Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)

            ' Only a non-zero id selects the process-type breadcrumb. For example, "7" gives
            ' vistaRiesgo 2, while "0" or an empty label falls back to the general breadcrumb.
            If (lblIdTipoProceso.Text <> "0") Then
                vistaRiesgo = 2
                lblRutaPerfilRITPArea.Visible = True
                lblPasoTipoProceso.Visible = True
            Else
                vistaRiesgo = 1
                lblRutaPerfilRIArea.Visible = True
                lblPasoGeneral.Visible = True
            End If
        Else
            vistaRiesgo = 1
            lblRutaPerfilRIArea.Visible = True
            lblPasoGeneral.Visible = True
        End If
    End Sub

    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsTipoMacroproceso = configuracionEmpresa.CargarTipoMacroproceso(idTipoProceso)
        ' Only the first returned row is used, so the id must match at least one process type.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & ds.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(idEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarPerfilDeRiesgoInherentePorArea(ByVal idEmpresa As Integer)
        Dim servicioConsolidaState As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim ds As DsRangoPeridaPerfil
        If vistaRiesgo = 1 Then
            ds = servicioConsolidaState.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(idEmpresa)
        Else
            ds = servicioConsolidaState.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(idEmpresa, idTipoProceso)
        End If
        gvPerfilRiesgoPorArea.DataSource = ds
        gvPerfilRiesgoPorArea.DataBind()

        'retornoReporte : Reporte a Enviar
        Dim retornoReporte As Com.Alvozo.Reportes.ReporteGraficaPerfilRIPorArea = rvReporteGraficaPerfilRIPorArea.Report
        ' The chart gets the same ids as the grid so both show the same selection; idTipoProceso
        ' is 0 in the general view.
        retornoReporte.IdEmpresa = idEmpresa
        retornoReporte.IdTipoProceso = idTipoProceso

    End Sub

    Protected Sub gvPerfilRiesgoPorArea_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvPerfilRiesgoPorArea.RowCommand
        Dim commandArgument As Object = e.CommandArgument
        Dim linkbutton As LinkButton = CType(e.CommandSource, LinkButton)
        Dim row As GridViewRow = CType(linkbutton.NamingContainer, GridViewRow)
        Dim lblIdEstudio As Label
        Dim lblIdEstudioG As Label
        Dim lblIdEstudioB As Label
        Dim lblIdEstudioC As Label
        Dim IdEstudio As Integer

        Try
            ' Each command name maps to the hidden label in the clicked row that holds the area id
            ' for that risk column, and an unknown command leaves IdEstudio at 0. For example,
            ' VERGRAVE with lblIdEstudioG "15" and argument 2 in the general view redirects with
            ' IdArea=15&IdNivel=2.
            Select Case e.CommandName
                Case "VERMUYALTO"
                    lblIdEstudio = CType(row.FindControl("lblIdEstudioA"), Label)
                    IdEstudio = CInt(lblIdEstudio.Text)
                Case "VERGRAVE"
                    lblIdEstudioG = CType(row.FindControl("lblIdEstudioG"), Label)
                    IdEstudio = CInt(lblIdEstudioG.Text)
                Case "VERALTO"
                    lblIdEstudioB = CType(row.FindControl("lblIdEstudioB"), Label)
                    IdEstudio = CInt(lblIdEstudioB.Text)
                Case "VERACEPTABLE"
                    lblIdEstudioC = CType(row.FindControl("lblIdEstudioC"), Label)
                    IdEstudio = CInt(lblIdEstudioC.Text)

            End Select

            If vistaRiesgo = 1 Then
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdArea=" & IdEstudio & "&IdNivel=" & commandArgument)
            Else
                Response.Redirect("ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx?IdArea=" & IdEstudio & "&IdNivel=" & commandArgument & "&IdTipoProceso=" & idTipoProceso)
            End If

        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If vistaRiesgo = 1 Then
            ' idEmpresa and idTipoProceso come from the hidden labels because Page_Load runs
            ' before click events; claseRiesgo is always 1.
            Response.Redirect("ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)

        End If
    End Sub


    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' IdTipoProceso is sent in both views, as 0 for the general one.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReportePerfilRIPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
    End Sub


    Private Sub gvPerfilRiesgoPorArea_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvPerfilRiesgoPorArea.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            ' Each count shows only when it is above zero; the serious column is a link button, so
            ' only non-zero counts can reach RowCommand.
            Dim lblTotalAmenazasMuyAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasMuyAlto"), Label)
            lblTotalAmenazasMuyAlto.Visible = (e.Row.DataItem("totalAmenazasMuyAlto") > 0)


            Dim lnkVerGrave As LinkButton = CType(e.Row.FindControl("lnkVerGrave"), LinkButton)
            lnkVerGrave.Visible = (e.Row.DataItem("totalAmenazasGrave") > 0)

            Dim lblTotalAmenazasAlto As Label = CType(e.Row.FindControl("lblTotalAmenazasAlto"), Label)
            lblTotalAmenazasAlto.Visible = (e.Row.DataItem("totalAmenazasAlto") > 0)

            Dim lblTotalAmenazasAceptable As Label = CType(e.Row.FindControl("lblTotalAmenazasAceptable"), Label)
            lblTotalAmenazasAceptable.Visible = (e.Row.DataItem("totalAmenazasAceptable") > 0)

        ElseIf (e.Row.RowType = DataControlRowType.Header) Then
            ' Header cells 3 to 6 take the descriptions of the first four inherent-risk rows in
            ' returned order, so the company needs at least four such rows.
            Dim servicioElementoSGR As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            Dim dsRiesgo As DsRiesgoInherente = servicioElementoSGR.ConsultarRiesgoInherente(idEmpresa)
            e.Row.Cells(3).Text = dsRiesgo.TblRiesgoInherente.Rows(0).Item("descripcion")
            e.Row.Cells(4).Text = dsRiesgo.TblRiesgoInherente.Rows(1).Item("descripcion")
            e.Row.Cells(5).Text = dsRiesgo.TblRiesgoInherente.Rows(2).Item("descripcion")
            e.Row.Cells(6).Text = dsRiesgo.TblRiesgoInherente.Rows(3).Item("descripcion")
        End If
    End Sub
End Class
