' On the first request, reads the company, study and study-type ids from the request and redirects
' to one of two characterization pages, passing on only the company and study ids.
Imports System.Web.UI

Public Class CaracterizacionEstudio
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idTipoEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Postbacks skip all of this.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)
            End If
            If Not IsNothing(Request("IdTipoEstudio")) Then
                idTipoEstudio = CType(Request("IdTipoEstudio"), Integer)
            End If
            ' A missing IdTipoEstudio leaves it at 0, so every type except 1 goes to the process
            ' page.
            If idTipoEstudio <> 1 Then
                Response.Redirect("CaracterizacionProcesoA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
            Else

                Response.Redirect("CaracterizacionAplicacionA.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
            End If

        End If
    End Sub
End Class
