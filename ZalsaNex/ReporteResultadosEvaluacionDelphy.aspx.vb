' Shows the report only when ConsultaReporteDelphyDos returns rows for the requested study. The
' dataset's second table decides the path: with rows, the company and study ids go to the report;
' without rows, the viewer is hidden and the no-information label shown.
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Partial Class ReporteResultadosEvaluacionDelphy
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim rptReporteInherente As Com.Alvozo.Reportes.ReporteResultadosEvaluacionDelphy = DirectCast(rvReporteResultadosEvaluacionDelphy.Report, Com.Alvozo.Reportes.ReporteResultadosEvaluacionDelphy)

        Dim servicio As ISistemaGestionRiesgosEtapaDos = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        ' A missing IdEstudio converts to 0 through CInt, while a non-numeric value throws.
        Dim dataSet As DsDelphy = servicio.ConsultaReporteDelphyDos(CInt(Request("IdEstudio")))

        If dataSet.Tables(1).Rows.Count > 0 Then
            ' Without IdEmpresa, the report is shown but receives neither id.
            If IsNothing(Request("IdEmpresa")) = False Then
                rptReporteInherente.IdEmpresa = CInt(Request("IdEmpresa"))
                rptReporteInherente.IdEstudio = CInt(Request("IdEstudio"))
            End If
        Else
            ' Setting display inline reveals the label, replacing the hidden viewer.
            lblNoInfo.Style("display") = "inline"
            rvReporteResultadosEvaluacionDelphy.Visible = False
        End If

    End Sub

End Class
