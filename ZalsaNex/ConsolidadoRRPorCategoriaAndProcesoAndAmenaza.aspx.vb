Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Consolidado de riesgo residual de las amenazas de una categoría de riesgo en un proceso (estudio): lo abre la fila
''' escogida en ConsolidadoRRPorCategoriaAndProceso con IdEstudio, IdCategoriaRiesgo y, en la vista por tipo de proceso,
''' IdTipoProceso. La empresa es la del estudio.
''' </summary>
Public Class ConsolidadoRRPorCategoriaAndProcesoAndAmenaza
    Inherits BasePage

    ''' <summary>
    ''' These labels carry the request's ids through postbacks, and the button handlers read them
    ''' directly. They are filled only on a first request that has an IdEstudio.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdCategoriaRiesgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvRRAmenaza As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Everything here depends on IdEstudio. Without it, no label is filled and the grid stays
        ' unbound.
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEstudio")) Then
            Dim etapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            ' The study is loaded first because the company id and the process title come from it,
            ' not from the query string.
            Dim estudio As DsEstudio.TblEstudioRow = etapaUno.CargarEstudio(CInt(Request("IdEstudio"))).TblEstudio(0)
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdCategoriaRiesgo.Text = Request("IdCategoriaRiesgo")
            lblIdTipoProceso.Text = Request("IdTipoProceso")
            ' The company is taken from the study, so the return and report links always carry the
            ' study's own company.
            lblIdEmpresa.Text = estudio.idEmpresa
            ' The process title shows the study id followed by its name.
            lblProceso.Text = GetGlobalResourceObject("Idioma", "lblProceso") & ":  " & estudio.idEstudio & " " & estudio.nombreEstudio
            Dim configuracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            lblNombreEmpresa.Text = configuracion.CargarEmpresa(estudio.idEmpresa).tblEmpresa(0).nombreEmpresa
            Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            ' With IdTipoProceso set, the filters go into one typed dataset row that also holds
            ' the process-type id. Otherwise the general query takes company, category and study
            ' as separate arguments. Both paths need IdCategoriaRiesgo to parse as an integer.
            If lblIdTipoProceso.Text <> "" Then
                Dim datos As New DsRiesgoAmenazaEstudio
                Dim fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow = datos.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow
                fila.idEmpresa = estudio.idEmpresa
                fila.idEstudio = estudio.idEstudio
                fila.idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
                fila.idTipoMacroproceso = CInt(lblIdTipoProceso.Text)
                datos.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(fila)
                gvRRAmenaza.DataSource = crr.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(datos)
            Else
                gvRRAmenaza.DataSource = crr.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(estudio.idEmpresa, CInt(lblIdCategoriaRiesgo.Text), estudio.idEstudio)
            End If
            gvRRAmenaza.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' The report keeps IdEstudio so it covers the same single process. It adds IdTipoProceso only
    ''' when the page was opened in that view.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim valores As String = "IdEmpresa=" & lblIdEmpresa.Text & "&IdCategoriaRiesgo=" & lblIdCategoriaRiesgo.Text & "&IdEstudio=" & lblIdEstudio.Text
        If lblIdTipoProceso.Text <> "" Then valores &= "&IdTipoProceso=" & lblIdTipoProceso.Text
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoriaProcesoAmenaza.aspx?" & valores)
    End Sub

    ''' <summary>
    ''' The return link drops IdEstudio, so ConsolidadoRRPorCategoriaAndProceso lists the processes
    ''' of the same category and view again. The button's ID contains Volver, so BasePage leaves it
    ''' enabled for profile 6.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim valores As String = "IdEmpresa=" & lblIdEmpresa.Text & "&IdCategoriaRiesgo=" & lblIdCategoriaRiesgo.Text
        If lblIdTipoProceso.Text <> "" Then valores &= "&IdTipoProceso=" & lblIdTipoProceso.Text
        Response.Redirect("ConsolidadoRRPorCategoriaAndProceso.aspx?" & valores)
    End Sub

End Class
