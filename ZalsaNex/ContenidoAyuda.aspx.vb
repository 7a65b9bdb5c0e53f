' Shows a help topic's stored HTML file in a literal control, choosing the topic from the IdTema
' or NombrePagina request value on the first request only. Each lookup asks SistemaAyuda for the
' topic, takes the HTML file name from the first returned row, resolves it under the application's
' Ayuda\HTML folder, and reads the whole file as text. When both values are given, the name lookup
' runs second and its content replaces the first.
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.Ayuda


''' <summary>
''' Página de contenido de ayuda.
''' </summary>
Partial Public Class ContenidoAyuda
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Request("IdTema") <> "" Then
                CargarTema(CInt(Request("IdTema")))
            End If
            If Request("NombrePagina") <> "" Then
                CargarTemaPorNombre(Request("NombrePagina"))
            End If
        End If
    End Sub

    Private Sub CargarTema(ByVal idTema As Integer)
        Dim dtsAyuda As DsAyuda
        Dim sistemaAyuda As New SistemaAyuda
        dtsAyuda = sistemaAyuda.ConsultarTemaAyudaPoridTema(idTema)
        Dim contenido As String = My.Computer.FileSystem.ReadAllText(RutaContenido(dtsAyuda.TemaAyuda(0).PaginaHTMLAyuda))
        litHTML.Text = contenido
    End Sub

    Private Sub CargarTemaPorNombre(ByVal nombrePagina As String)
        Dim dtsAyuda As DsAyuda
        Dim sistemaAyuda As New SistemaAyuda
        dtsAyuda = sistemaAyuda.ConsultarTemaAyudaPorNombrePagina(nombrePagina)
        Dim contenido As String = My.Computer.FileSystem.ReadAllText(RutaContenido(dtsAyuda.TemaAyuda(0).PaginaHTMLAyuda))
        litHTML.Text = contenido
    End Sub

    Private Function RutaContenido(ByVal paginaHTML As String) As String
        Dim carpeta As String = System.IO.Path.GetFullPath(Request.PhysicalApplicationPath + "\Ayuda\HTML\")
        Dim ruta As String = System.IO.Path.GetFullPath(carpeta + paginaHTML)
        ' Both paths are made absolute before comparing, so a file name with ".." segments that
        ' resolves outside the help folder fails the prefix check and answers 404.
        If Not ruta.StartsWith(carpeta, StringComparison.OrdinalIgnoreCase) Then
            Throw New System.Web.HttpException(404, "Not found")
        End If
        Return ruta
    End Function

End Class
