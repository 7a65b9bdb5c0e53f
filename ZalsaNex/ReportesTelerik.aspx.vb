Imports Com.Alvozo.Reportes

''' <summary>
''' Page that reads optional integer filters from the request and assigns them to the report object
''' held by the viewer control rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesos.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos
    Inherits BasePage

    ''' <summary>
    ''' Runs on every load, postbacks included, because nothing checks IsPostBack, so the filters
    ''' are read from the request again each time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The Global.Com.Alvozo.Reportes prefix is needed because this page class has the same
        ' name as the report type, and the bare name would resolve to the page itself. The
        ' viewer's Report must hold an instance of that type, or this assignment throws.
        Dim reporte As Global.Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos = rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesos.Report

        ' Request looks in the query string, form, cookies and server variables. A missing key
        ' leaves the property as it was. A present but empty or non-numeric value, such as
        ' IdEmpresa=abc, makes CInt throw.
        If Not IsNothing(Request("IdEmpresa")) Then
            ' CInt rounds a fractional string to the nearest even integer, so IdEmpresa=2.5
            ' becomes 2.
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdCategoria")) Then
            ' Here the request key IdCategoria feeds IdCategoriaRiesgo, while the next page copies
            ' it into a property named IdCategoria, so callers send the same key for both.
            reporte.IdCategoriaRiesgo = CInt(Request("IdCategoria"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub

End Class

''' <summary>
''' Same request-to-report pattern as the page above, with IdEstudio as one more filter.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fully qualified for the same reason as above: the page and report types share a name.
        Dim reporte As Global.Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas = rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesosYAmenazas.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdEstudio")) Then
            ' An absent IdEstudio is simply skipped, so the report keeps whatever value it already
            ' holds.
            reporte.IdEstudio = CInt(Request("IdEstudio"))
        End If
        If Not IsNothing(Request("IdCategoria")) Then
            reporte.IdCategoria = CInt(Request("IdCategoria"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub

End Class

''' <summary>
''' Takes only the company and process-type filters from the request.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesos
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Global qualification again avoids resolving to this page class, which has the same name.
        Dim reporte As Global.Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesos = rvReporteConsolidadoGeneralRiesgoInherentePorProcesos.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If

    End Sub

End Class

''' <summary>
''' Filters by company, study and process type, with no category key read here.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim reporte As Global.Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias = rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategorias.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdEstudio")) Then
            reporte.IdEstudio = CInt(Request("IdEstudio"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub

End Class
''' <summary>
''' Reads a single combined IdEstudioCategoria key instead of separate IdEstudio and IdCategoria
''' values.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim reporte As Global.Com.Alvozo.Reportes.ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas = rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategoriasYAmenazas.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        ' The key name must match exactly, because Request lookup does not split or combine names.
        If Not IsNothing(Request("IdEstudioCategoria")) Then
            reporte.IdEstudioCategoria = CInt(Request("IdEstudioCategoria"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub
End Class

''' <summary>
''' The report type carries an R suffix, so its name differs from this page's and needs no Global
''' qualification.
''' </summary>
Public Class ReportePerfilRIPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The viewer's Report must be a ReportePerfilRIPorAreaR for this assignment to succeed.
        Dim reporte As ReportePerfilRIPorAreaR = rvReportePerfilRIPorArea.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub


End Class

Public Class ReportePerfilRIPorCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Qualified because this page class and the report type share the name
        ' ReportePerfilRIPorCategoria.
        Dim reporte As Global.Com.Alvozo.Reportes.ReportePerfilRIPorCategoria = rvReportePerfilRIPorCategoria.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub
End Class

Public Class ReportePerfilRIPorProceso
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Qualified for the same clash with the page class name ReportePerfilRIPorProceso.
        Dim reporte As Global.Com.Alvozo.Reportes.ReportePerfilRIPorProceso = rvReportePerfilRIPorProceso.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoProceso = CInt(Request("IdTipoProceso"))
        End If
    End Sub
End Class

''' <summary>
''' The residual-risk pages differ from the inherent ones in two ways: the key IdTipoProceso is
''' stored in IdTipoMacroproceso, and a missing key sets that property to 0 rather than leaving it
''' as it was.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The report type name differs from the page name, so the bare name resolves through the
        ' Imports.
        Dim reporte As ReporteConsolidadoGralRRPorAreas = rvReporteConsolidadoGralRRPorAreas.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        ' For example, ?IdEmpresa=5&IdTipoProceso=2 gives IdEmpresa 5 and IdTipoMacroproceso 2,
        ' while ?IdEmpresa=5 alone gives IdTipoMacroproceso 0.
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            ' Zero is assigned on every load without the key, so a value left on the report object
            ' is cleared.
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub

End Class

''' <summary>
''' Adds an IdArea filter to the company and macroprocess-type filters.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualAreaCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As ReporteConsolidadoGralRRPorAreasAndCategorias = rvReporteConsolidadoGralRRPorAreasAndCategorias.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        ' IdArea has no Else branch, so unlike the process type it is left as it was when absent.
        If Not IsNothing(Request("IdArea")) Then
            reporte.IdArea = CInt(Request("IdArea"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub

End Class

''' <summary>
''' Narrows the residual report by area and risk category as well as by company and process type.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualAreaCategoriaAmenaza
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As ReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas = rvReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdArea")) Then
            reporte.IdArea = CInt(Request("IdArea"))
        End If
        ' The request key is IdCategoriaRiesgo here, not IdCategoria as on the inherent-risk
        ' pages.
        If Not IsNothing(Request("IdCategoriaRiesgo")) Then
            reporte.IdCategoriaRiesgo = CInt(Request("IdCategoriaRiesgo"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub

End Class

''' <summary>
''' Residual report by category, with only the company and macroprocess-type filters.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As ReporteConsolidadoGralRRPorCategorias = rvReporteConsolidadoGralRRPorCategorias.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub
End Class

''' <summary>
''' Adds a risk-category filter, read from the IdCategoriaRiesgo key.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualCategoriaProceso
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As ReporteConsolidadoGralRRPorCategoriasAndProcesos = rvReporteConsolidadoGralRRPorCategoriasAndProcesos.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdCategoriaRiesgo")) Then
            reporte.IdCategoriaRiesgo = CInt(Request("IdCategoriaRiesgo"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub

End Class

''' <summary>
''' Combines company, risk category, study and macroprocess type. Only the macroprocess type gets a
''' default of 0 when its key is missing.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoResidualCategoriaProcesoAmenaza
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As ReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas = rvReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas.Report

        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        If Not IsNothing(Request("IdCategoriaRiesgo")) Then
            reporte.IdCategoriaRiesgo = CInt(Request("IdCategoriaRiesgo"))
        End If
        ' IdEstudio is read after the category, but the order does not matter because each
        ' assignment depends only on its own key.
        If Not IsNothing(Request("IdEstudio")) Then
            reporte.IdEstudio = CInt(Request("IdEstudio"))
        End If
        If Not IsNothing(Request("IdTipoProceso")) Then
            reporte.IdTipoMacroproceso = CInt(Request("IdTipoProceso"))
        Else
            reporte.IdTipoMacroproceso = 0
        End If
    End Sub

End Class
