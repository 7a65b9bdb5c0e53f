Imports Com.Alvozo.Reportes
Public Partial Class ReporteEscenariosObjetivosControl
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The cast report is the instance the viewer renders, and DirectCast throws on any other
        ' report type.
        Dim rptReporteEscenariosObjetivosControl As Com.Alvozo.Reportes.ReporteEscenariosObjetivosControl = DirectCast(Me.rvReporteEscenariosObjetivosControl.Report, Com.Alvozo.Reportes.ReporteEscenariosObjetivosControl)

        ' IdEstudio is read only when IdEmpresa is present, and either value throws if it is not
        ' numeric.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteEscenariosObjetivosControl.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteEscenariosObjetivosControl.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
