Imports Com.Alvozo.Reportes
Public Partial Class ReporteLocalizacionAmenazasEscenariosAreas
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' DirectCast yields the viewer's own report instance, and it throws if the viewer holds a
        ' different report type.
        Dim rptReporteLocalizacionAmenazasEscenariosAreas As Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosAreas = DirectCast(Me.rvReporteLocalizacionAmenazasEscenariosAreas.Report, Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosAreas)

        ' Nothing is set without IdEmpresa, so the report renders with its defaults, and
        ' non-numeric values throw.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteLocalizacionAmenazasEscenariosAreas.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteLocalizacionAmenazasEscenariosAreas.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
