' Defines the reading cycle shared by the Excel and XML readers: AbrirArchivo, then
' SiguienteRegistro before each ObtenerRegistro, then CerrarArchivo.
Imports Com.Alvozo.Core.Estructura
Imports Com.Alvozo.Core.ContenedorDatos

Namespace CargaMasiva
Public MustInherit Class ProcesadorArchivo

    Public MustOverride Sub AbrirArchivo(ByVal pathArchivo As String, ByVal table As Tabla)

    Public MustOverride Sub CerrarArchivo()

    Public MustOverride Function SiguienteRegistro() As Boolean

    Public MustOverride Function ObtenerRegistro() As List(Of CampoValor)

    Protected Function ProcesarRegistro(ByVal campos As Dictionary(Of String, String), ByVal table As Tabla) As List(Of CampoValor)
        Dim ret As New List(Of CampoValor)
        Dim CV As CampoValor
        ' Builds one CampoValor per Campo in Tabla order, and each one parses its own entries from
        ' the name-to-text map.
        For Each campo As Campo In table.Campos
            CV = campo.CrearCampoValor()
            CV.ProcesarValores(campos)
            ret.Add(CV)
        Next
        Return ret
    End Function
End Class
End Namespace
