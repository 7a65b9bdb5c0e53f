' Field kind that also carries a database sequence name read from XML; Tabla.ObtenerPK returns the
' first such field as the key, and it yields a CampoValorSecuencia bound to itself.
Imports System.Xml
Imports Com.Alvozo.Core.ContenedorDatos

Namespace Estructura

    Public Class CampoSecuencia
        Inherits Campo

        ''' <summary>
        ''' Nombre de la secuencia en la base de datos
        ''' </summary>
        Private _nombreSecuencia As String

        Public Property NombreSecuencia() As String
            Get
                Return _nombreSecuencia
            End Get
            Set(ByVal Value As String)
                _nombreSecuencia = Value
            End Set
        End Property

        Public Overrides Sub CargarDatosNodoXML(ByVal node As XmlNode)
            MyBase.CargarDatosNodoXML(node)
            ' nombre_secuencia is required; if it is absent, reading Value throws a
            ' NullReferenceException.
            NombreSecuencia = node.Attributes.GetNamedItem("nombre_secuencia").Value
        End Sub


        Public Overrides Function CrearCampoValor() As CampoValor
            Dim ret As New CampoValorSecuencia
            ret.Campo = Me
            Return ret
        End Function
    End Class
End Namespace
