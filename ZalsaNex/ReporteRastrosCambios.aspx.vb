' Copies each filter sent in the request into the report held by rvReporteRastrosCambios on each
' load, converting it to an integer, Boolean or date as needed or passing text as is.
Imports Telerik
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes

Partial Public Class ReporteRastrosCambios
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteRastrosCambios = CType(rvReporteRastrosCambios.Report, Com.Alvozo.Reportes.ReporteRastrosCambios)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If

        If Not IsNothing(Request("tabla")) Then
            ' tabla, tipoOperacion and cadenaUsuarios are passed exactly as sent, with no
            ' conversion or checks.
            report.tabla = Request("tabla")
        End If

        If Not IsNothing(Request("tipoOperacion")) Then
            report.tipoOperacion = Request("tipoOperacion")
        End If

        If Not IsNothing(Request("opcionFecha")) Then
            ' CBool accepts values such as True or False, and other text throws.
            report.opcionFecha = CBool(Request("opcionFecha"))
        End If

        If Not IsNothing(Request("opcionUsuario")) Then
            report.opcionUsuario = CBool(Request("opcionUsuario"))
        End If

        If Not IsNothing(Request("fechaDe")) Then
            ' CDate parses using the server's current culture, so "03/04" may be read as either
            ' day-month or month-day depending on that culture.
            report.fechaDe = CDate(Request("fechaDe"))
        End If

        If Not IsNothing(Request("fechaHasta")) Then
            report.fechaHasta = CDate(Request("fechaHasta"))
        End If

        If Not IsNothing(Request("cadenaUsuarios")) Then
            report.cadenaUsuarios = Request("cadenaUsuarios")
        End If

        If Not IsNothing(Request("IdEstudio")) Then
            report.IdEstudio = CInt(Request("IdEstudio"))
        Else
            report.IdEstudio = Nothing
        End If
    End Sub

End Class
