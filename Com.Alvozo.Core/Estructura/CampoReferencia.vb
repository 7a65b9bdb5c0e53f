Imports System.Xml
Imports Com.Alvozo.Core.CargaMasiva
Imports Com.Alvozo.Core.ContenedorDatos

Namespace Estructura
    Public Class CampoReferencia
        Inherits Campo

        ''' <summary>
        ''' Contine el nombre de la tabla a la cual hace referencia el campo
        ''' </summary>
        Private _nombreTablaRef As String

        Public Property NombreTablaRef() As String
            Get
                Return _nombreTablaRef
            End Get
            Set(ByVal Value As String)
                _nombreTablaRef = Value
            End Set
        End Property

        ''' <summary>
        ''' Contiene el nombre del campo dentro de la tabla a la que hace referencia que contiene
        ''' el valor buscado para el cruce de informacion
        ''' </summary>
        Private _nombreCampoTablaRef As String

        Public Property NombreCampoTablaRef() As String
            Get
                Return _nombreCampoTablaRef
            End Get
            Set(ByVal Value As String)
                _nombreCampoTablaRef = Value
            End Set
        End Property

        ''' <summary>
        ''' Es el campo de cruce de informacion entre la tabla donde reside el campo
        ''' y la tabla a la cual hace referencia
        ''' </summary>
        Private _camposCruce As New List(Of Campo)

        Public Property CamposCruce() As List(Of Campo)
            Get
                Return _camposCruce
            End Get
            Set(ByVal Value As List(Of Campo))
                _camposCruce = Value
            End Set
        End Property

        ''' <summary>
        ''' Requires at least one "tabla" child carrying "nombre" and "campo_ref" attributes. Only
        ''' the first tabla supplies the referenced table and field.
        ''' </summary>
        Public Overrides Sub CargarDatosNodoXML(ByVal node As XmlNode)
            MyBase.CargarDatosNodoXML(node)

            Dim listaNodos As XmlNodeList

            listaNodos = node.SelectNodes("tabla")
            Dim nodoTabla As XmlNode = listaNodos(0)
            _nombreTablaRef = nodoTabla.Attributes.GetNamedItem("nombre").Value
            NombreCampoTablaRef = nodoTabla.Attributes.GetNamedItem("campo_ref").Value
            Dim campo As Campo
            ' The cross fields come from "campo" children under every "tabla" child, not only the
            ' first. They are appended, so loading the same field twice duplicates them.
            listaNodos = node.SelectNodes("tabla/campo")
            For Each nodoTabla In listaNodos
                Dim nombre As String = nodoTabla.Attributes.GetNamedItem("tipo").Value
                ' The "tipo" attribute picks the field subclass. This field's own Tabla is passed,
                ' not the referenced table.
                campo = CargadorMasivo.CrearCampo(nombre, Tabla)
                campo.CargarDatosNodoXML(nodoTabla)
                CamposCruce.Add(campo)
            Next
        End Sub

        Public Overrides Function CrearCampoValor() As CampoValor
            Dim ret As New CampoValorReferencia
            ret.Campo = Me
            Return ret
        End Function
    End Class
End Namespace
