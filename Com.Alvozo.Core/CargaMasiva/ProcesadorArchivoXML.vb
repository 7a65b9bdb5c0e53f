' Reads bulk-load records from an XML file shaped as tabla/registro/columna, where each columna
' carries its field name in the nombre attribute and its value as text. AbrirArchivo loads the
' whole document and selects every registro node. SiguienteRegistro advances an index over that
' list, and ObtenerRegistro turns the current node into a name-to-value map for ProcesarRegistro.
' Each parsing failure caught here surfaces as an ExceptionCargaMasiva with a single error.
Imports Com.Alvozo.Core.Estructura
Imports System.Xml
Imports Com.Alvozo.Core.ContenedorDatos
Imports Com.Alvozo.Core.CargaMasiva.Excepcion

Namespace CargaMasiva
Public Class ProcesadorArchivoXML
    Inherits ProcesadorArchivo

    Private _pathArchivo As String
    Private _m_xmld As XmlDocument
    Private _m_nodelist As XmlNodeList
    Private _nodeIndex As Integer
    Private _table As Tabla

    Public Overrides Sub AbrirArchivo(ByVal pathArchivo As String, ByVal table As Estructura.Tabla)
        _pathArchivo = pathArchivo
        _m_xmld = New XmlDocument()
        ' With no resolver, external DTDs or entities referenced by the document are not fetched
        ' while loading.
        _m_xmld.XmlResolver = Nothing
        Try
            _m_xmld.Load(table.Ctx.PathRaiz & _pathArchivo)
        Catch ex As Exception
            Dim excepcion As New ExceptionCargaMasiva()
            Dim nuevoError As New ErrorCargaMasiva()
            nuevoError.Descripcion = String.Format(My.Resources.Mensajes.NoSePuedeAbrirArchivo, ex.Message)
            excepcion.agregarError(nuevoError)
            Throw excepcion
        End Try
        Try
            _m_nodelist = _m_xmld.SelectNodes("/tabla/registro")
        Catch ex As Exception
            Dim excepcion As New ExceptionCargaMasiva()
            Dim nuevoError As New ErrorCargaMasiva()
            nuevoError.Descripcion = String.Format(My.Resources.Mensajes.ArchivoXMLMalFormateado, "/tabla/registro", ex.Message)
            excepcion.agregarError(nuevoError)
            Throw excepcion
        End Try
        _nodeIndex = -1
        _table = table
    End Sub

    Public Overrides Function ObtenerRegistro() As List(Of Com.Alvozo.Core.ContenedorDatos.CampoValor)
        Dim node As XmlNode = _m_nodelist.Item(_nodeIndex)
        Dim ColNodes As XmlNodeList = Nothing
        Try
            ColNodes = node.SelectNodes("columna")
        Catch ex As Exception
            Dim excepcion As New ExceptionCargaMasiva()
            Dim nuevoError As New ErrorCargaMasiva()
            nuevoError.Descripcion = String.Format(My.Resources.Mensajes.ArchivoXMLMalFormateado, "/tabla/registro/columna", ex.Message)
            excepcion.agregarError(nuevoError)
            Throw excepcion
        End Try
        Dim campos As New Dictionary(Of String, String)
        Dim nombre, valor As String
        For Each col As XmlNode In ColNodes
            Try
                ' If a columna has no nombre, GetNamedItem returns Nothing, and the resulting
                ' exception is rewrapped with the attribute path.
                nombre = col.Attributes.GetNamedItem("nombre").Value.Trim
            Catch ex As Exception
                Dim excepcion As New ExceptionCargaMasiva()
                Dim nuevoError As New ErrorCargaMasiva()
                nuevoError.Descripcion = String.Format(My.Resources.Mensajes.ArchivoXMLMalFormateado, "/tabla/registro/columna/nombre", ex.Message)
                excepcion.agregarError(nuevoError)
                Throw excepcion
            End Try
            valor = col.InnerText.Trim
            ' Names and values are trimmed; a repeated nombre within one registro makes
            ' Dictionary.Add throw an ArgumentException that is not wrapped.
            campos.Add(nombre, valor)
        Next
        ' Unlike the Excel reader, a registro with no columna or only blank values still produces
        ' a full list.
        Return ProcesarRegistro(campos, _table)
    End Function

    Public Overrides Function SiguienteRegistro() As Boolean
        ' With no registro nodes Count - 1 is -1, so the first call already returns False.
        If Not IsNothing(_m_nodelist) AndAlso _nodeIndex < _m_nodelist.Count - 1 Then
            _nodeIndex += 1
            Return True
        Else
            Return False
        End If
    End Function

    Public Overrides Sub CerrarArchivo()

    End Sub
End Class
End Namespace
