Imports Com.Alvozo.Reportes
Public Partial Class ReporteLocalizacionAmenazasAreasCategorias
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The report is taken from the viewer, so values assigned to it are the ones used when
        ' rendering.
        Dim rptReporteLocalizacionAmenazasAreasCategorias As Com.Alvozo.Reportes.ReporteLocalizacionAmenazasAreasCategorias = DirectCast(Me.rvReporteLocalizacionAmenazasAreasCategorias.Report, Com.Alvozo.Reportes.ReporteLocalizacionAmenazasAreasCategorias)

        ' Only IdEmpresa is checked for presence. A missing or non-numeric IdEstudio then goes
        ' straight to CInt.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteLocalizacionAmenazasAreasCategorias.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteLocalizacionAmenazasAreasCategorias.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
