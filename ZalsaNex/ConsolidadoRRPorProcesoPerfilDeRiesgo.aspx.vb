Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Perfil de riesgo residual consolidado por proceso (botón Perfil de riesgo de ConsolidadoRRPorProceso): por cada proceso (estudio) de la
''' empresa, cuántas amenazas quedan en cada nivel de riesgo residual, en la vista general o por el tipo de proceso
''' IdTipoProceso; al escoger un nivel de un proceso muestra cuántas de esas amenazas caen en cada rango de pérdida.
''' </summary>
Public Class ConsolidadoRRPorProcesoPerfilDeRiesgo
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvPerfilRRPorProceso As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblRangos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvRangosPerdida As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields start at 0 on every request and are refilled from the labels in Page_Load,
    ''' including on postbacks. An empty label leaves its field at 0.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoProceso As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the first request copies the query string into the labels. On postbacks the labels
        ' keep those values through view state.
        If Not IsPostBack Then
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")
        End If
        If lblIdEmpresa.Text <> "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        If lblIdTipoProceso.Text <> "" Then idTipoProceso = CInt(lblIdTipoProceso.Text)
        ' Names and the profile grid are loaded only on the first request, and only with a
        ' company. On postbacks the grid is not rebound, so its rows and command arguments come
        ' from view state.
        If Not IsPostBack AndAlso lblIdEmpresa.Text <> "" Then
            Dim confEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            lblNombreEmpresa.Text = confEmp.CargarEmpresa(idEmpresa).tblEmpresa.Item(0).nombreEmpresa
            If lblIdTipoProceso.Text <> "" Then
                ' The process-type caption uses the first row returned for the type, so an unknown
                ' type throws here.
                lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & confEmp.CargarTipoMacroproceso(idTipoProceso).TblTipoMacroproceso.Item(0).NOMBRETIPO
            End If
            Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            If lblIdTipoProceso.Text <> "" Then
                gvPerfilRRPorProceso.DataSource = crr.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(idEmpresa, idTipoProceso)
            Else
                gvPerfilRRPorProceso.DataSource = crr.ConsultarAmenazasPorNivelRRProceso(idEmpresa)
            End If
            gvPerfilRRPorProceso.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Maps each level command to a risk-level id: VERMUYALTO→1, VERALTO→2, VERACEPTABLE→3,
    ''' VERGRAVE→4. Any other command leaves without touching the loss-range grid.
    ''' </summary>
    Protected Sub gvPerfilRRPorProceso_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRRPorProceso.RowCommand
        Dim idNivel As Integer
        Select Case e.CommandName
            Case "VERMUYALTO" : idNivel = 1
            Case "VERGRAVE" : idNivel = 4
            Case "VERALTO" : idNivel = 2
            Case "VERACEPTABLE" : idNivel = 3
            Case Else : Exit Sub
        End Select
        ' The command argument of the clicked row is the study id. It becomes idEstudio in the
        ' filter and the second argument of the general query.
        Dim idElemento As Integer = CInt(e.CommandArgument)
        Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        If lblIdTipoProceso.Text <> "" Then
            ' The per-type query needs a one-row typed dataset carrying company, study, level and
            ' macroprocess type. The general query takes the same values as arguments, minus the
            ' type.
            Dim datos As New DsRangoPerdidaEstudio
            Dim fila As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow = datos.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow
            fila.idEmpresa = idEmpresa
            fila.idEstudio = idElemento
            fila.idNivel = idNivel
            fila.idTipoMacroproceso = idTipoProceso
            datos.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(fila)
            gvRangosPerdida.DataSource = crr.ConsultarRangosDePerdidaPorNivelRRPorTipoProcesoProceso(datos)
        Else
            gvRangosPerdida.DataSource = crr.ConsultarRangosDePerdidaPorNivelRRProceso(idEmpresa, idElemento, idNivel)
        End If
        gvRangosPerdida.DataBind()
        ' The loss-range caption stays hidden until a level has been picked at least once.
        lblRangos.Visible = True
    End Sub

    ''' <summary>
    ''' Uses the integer fields, so an empty company label yields "IdEmpresa=0". The type pair is
    ''' added only when a type was given.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorProceso.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    ''' <summary>
    ''' Sends the same company and optional type to the report, matching the view shown.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReportePerfilRiesgoRRPorProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReportePerfilRiesgoRRPorProceso.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

End Class
