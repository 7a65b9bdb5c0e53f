Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Comunes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports System.Data

Public Class AmenazaDebilidadControl
    Inherits BasePage

    ''' <summary>
    ''' Hides the no-information label, then either passes request parameters to the report or, when
    ''' the study has no rows, shows the label and hides the report.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.AmenazaDebilidadControl = CType(rvAmenazaDebilidadControl.Report, Com.Alvozo.Reportes.AmenazaDebilidadControl)
        lblNoInfo.Visible = False
        If HayInformacion() Then
            ' Parameters are set only when IdEmpresa is present; IdEstudio is not checked on its
            ' own.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                report.IdEmpresa = Request.Item("IdEmpresa")
                report.IdEstudio = Request.Item("IdEstudio")
            End If
        Else
            lblNoInfo.Visible = True
            report.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' True when the first table returned for the request's IdEstudio has at least one row; zero
    ''' rows gives False.
    ''' </summary>
    Private Function HayInformacion() As Boolean
        Dim dao As New DaoProteccionExistenteRiesgoResidual
        Dim dsInformacion As DataSet = dao.AmenazaConDebilidadControl(Request.Item("IdEstudio"))

        Return (dsInformacion.Tables(0).Rows.Count > 0)
    End Function
End Class
