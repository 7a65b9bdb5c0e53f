Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Consolidado de riesgo residual de un proceso (estudio) por categoría de riesgo: lo abre la fila escogida en
''' ConsolidadoRRPorProceso con IdEstudio y, en la vista por tipo de proceso, IdTipoProceso. La empresa es la del estudio.
''' </summary>
Public Class ConsolidadoRRPorProcesoAndCategoriaRiesgo
    Inherits BasePage

    ''' <summary>
    ''' These three labels hold the study, company and process-type IDs in view state, so the button
    ''' handlers rebuild their redirects from the labels and not from the request.
    ''' </summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvRRProcesoCategoria As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The page loads and binds only on the first request and only when IdEstudio is present.
        ' Without it, the grid stays empty and the labels stay blank, so Volver would send an
        ' empty IdEmpresa.
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEstudio")) Then
            Dim etapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            ' CInt throws on a non-numeric IdEstudio. Indexing row 0 throws if the service returns
            ' no study row.
            Dim estudio As DsEstudio.TblEstudioRow = etapaUno.CargarEstudio(CInt(Request("IdEstudio"))).TblEstudio(0)
            lblIdEstudio.Text = Request("IdEstudio")
            ' An absent IdTipoProceso leaves this label empty. That empty value is what selects
            ' the general view below, in Parametros and in btnVolver_Click.
            lblIdTipoProceso.Text = Request("IdTipoProceso")
            ' The company comes from the loaded study, never from the query string.
            lblIdEmpresa.Text = estudio.idEmpresa
            lblProceso.Text = GetGlobalResourceObject("Idioma", "lblProceso") & ":  " & estudio.idEstudio & " " & estudio.nombreEstudio
            Dim configuracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            lblNombreEmpresa.Text = configuracion.CargarEmpresa(estudio.idEmpresa).tblEmpresa(0).nombreEmpresa
            Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
            ' A non-empty process type selects the per-type query. The text must be an integer, or
            ' CInt on the next lines throws.
            If lblIdTipoProceso.Text <> "" Then
                Dim datos As New DsRiesgoAmenazaEstudio
                ' The per-type query takes its filter as a typed dataset holding a single row with
                ' company, study and macroprocess type. The general query takes plain arguments
                ' instead.
                Dim fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow = datos.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow
                fila.idEmpresa = estudio.idEmpresa
                fila.idEstudio = estudio.idEstudio
                fila.idTipoMacroproceso = CInt(lblIdTipoProceso.Text)
                datos.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(fila)
                gvRRProcesoCategoria.DataSource = crr.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(datos)
            Else
                gvRRProcesoCategoria.DataSource = crr.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(estudio.idEmpresa, estudio.idEstudio)
            End If
            gvRRProcesoCategoria.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Builds the report query string from the labels. For example, company 3, study 17 and type 2
    ''' give "IdEmpresa=3&amp;IdEstudio=17&amp;IdTipoProceso=2". With no type, the last pair is left
    ''' out.
    ''' </summary>
    Private Function Parametros() As String
        Dim valores As String = "IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text
        If lblIdTipoProceso.Text <> "" Then valores &= "&IdTipoProceso=" & lblIdTipoProceso.Text
        Return valores
    End Function

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualProcesoCategoria.aspx?" & Parametros())
    End Sub

    ''' <summary>
    ''' Returns to the per-process list without the study, keeping the process-type filter only when
    ''' one was set.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorProceso.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&IdTipoProceso=" & lblIdTipoProceso.Text)
        Else
            Response.Redirect("ConsolidadoRRPorProceso.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

End Class
