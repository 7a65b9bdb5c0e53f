' Field kind with no attributes of its own; it yields a CampoValorAutonumerico bound to itself,
' and Tabla.ObtenerPK can return it as the key.
Imports System.Xml
Imports Com.Alvozo.Core.ContenedorDatos

Namespace Estructura
    Public Class CampoAutonumerico
        Inherits Campo

        Public Overrides Sub CargarDatosNodoXML(ByVal node As XmlNode)
            MyBase.CargarDatosNodoXML(node)
        End Sub

        Public Overrides Function CrearCampoValor() As CampoValor
            Dim CV As New CampoValorAutonumerico
            CV.Campo = Me
            Return CV
        End Function
    End Class
End Namespace
