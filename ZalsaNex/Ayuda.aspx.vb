' Sets the two URLs for the help tree page and the help content page, both carrying the same topic
' id. A numeric IdTema is appended to both URLs. A non-numeric IdTema leaves them without a query.
' With no IdTema, the first topic row's id is used, for example 3 gives
' "ArbolAyuda.aspx?IdTema=3".
Imports Com.Alvozo.Core

Public Class Ayuda
    Inherits System.Web.UI.Page
    Public ArbolAyuda As String
    Public ContenidoAyuda As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ArbolAyuda = "ArbolAyuda.aspx"
        Me.ContenidoAyuda = "ContenidoAyuda.aspx"
        Dim IdTema As Integer = 0

        If (Request("IdTema") <> "") Then
            If (Integer.TryParse(Request("IdTema"), IdTema)) Then
                Me.ArbolAyuda = Me.ArbolAyuda + "?IdTema=" + IdTema.ToString()
                Me.ContenidoAyuda = Me.ContenidoAyuda + "?IdTema=" + IdTema.ToString()
            End If
        Else
            Dim sistemaAyuda As New Com.Alvozo.Core.Ayuda.SistemaAyuda
            Dim dsAyuda As DsAyuda = sistemaAyuda.ConsultarTemasAyuda()

            ' When there are no topics, both URLs stay without a query string.
            If (dsAyuda.TemaAyuda.Rows.Count > 0) Then
                Me.ArbolAyuda = Me.ArbolAyuda + "?IdTema=" + dsAyuda.TemaAyuda(0).idTema.ToString()
                Me.ContenidoAyuda = Me.ContenidoAyuda + "?IdTema=" + dsAyuda.TemaAyuda(0).idTema.ToString()
            End If
        End If
    End Sub

End Class
