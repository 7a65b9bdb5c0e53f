Imports Com.Alvozo.Reportes
Public Partial Class ReporteRelacionEscenariosAreasOrganizacionales
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Values set on this report object are what the viewer renders, and the cast throws for
        ' any other report type.
        Dim rptReporteRelacionEscenariosAreasOrganizacionales As Com.Alvozo.Reportes.ReporteRelacionEscenariosAreasOrganizacionales = DirectCast(Me.rvReporteRelacionEscenariosAreasOrganizacionales.Report, Com.Alvozo.Reportes.ReporteRelacionEscenariosAreasOrganizacionales)

        ' When IdEmpresa is absent the report keeps its defaults. Otherwise both values must be
        ' numeric or CInt throws.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteRelacionEscenariosAreasOrganizacionales.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteRelacionEscenariosAreasOrganizacionales.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
