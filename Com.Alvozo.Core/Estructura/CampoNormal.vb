' Describes an ordinary data field whose definition also names a data type and an optional alias.
' CargarDatosNodoXML reads the common attributes through the base class, then tipo_dato and
' nombreAlias, and converts the type text into TipoDato. Formato derives a display category from
' the same type text. CrearCampoValor yields a CampoValorNormal tied to this field.
Imports System.Xml
Imports Com.Alvozo.Core.ContenedorDatos
Imports Com.Alvozo.Core.CargaMasiva.Excepcion

Namespace Estructura
    Public Class CampoNormal
        Inherits Campo

        ''' <summary>
        ''' Tipo de datos del campo
        ''' </summary>
        Private _tipoDatoString As String

        ''' <summary>
        ''' Holds the raw tipo_dato text; Formato works from this string rather than from TipoDato.
        ''' </summary>
        Public Property TipoDatoString() As String
            Get
                Return _tipoDatoString
            End Get
            Set(ByVal Value As String)
                _tipoDatoString = Value
            End Set
        End Property

        ''' <summary>
        ''' Define el formato que contendra el campo
        ''' </summary>
        Private _formato As String

        ''' <summary>
        ''' The getter maps the type name to a category resource: "TInt32", "TDecimal" or "TGuid"
        ''' give Numerico; "TDate", "TDateTime" and "TTime" give Fecha; "TBoolean" gives Bool; and
        ''' the string or binary types give Caracter.
        ''' </summary>
        Public Property Formato() As String
            Get
                Select Case _tipoDatoString
                    Case "TAnsiString"
                        Return My.Resources.Mensajes.Caracter
                    Case "TAnsiStringFixedLength"
                        Return My.Resources.Mensajes.Caracter
                    Case "TBinary"
                        Return My.Resources.Mensajes.Caracter
                    Case "TBoolean"
                        Return My.Resources.Mensajes.Bool
                    Case "TByte"
                        Return My.Resources.Mensajes.Numerico
                    Case "TCurrency"
                        Return My.Resources.Mensajes.Numerico
                    Case "TDate"
                        Return My.Resources.Mensajes.Fecha
                    Case "TDateTime"
                        Return My.Resources.Mensajes.Fecha
                    Case "TDecimal"
                        Return My.Resources.Mensajes.Numerico
                    Case "TDouble"
                        Return My.Resources.Mensajes.Numerico
                    Case "TGuid"
                        Return My.Resources.Mensajes.Numerico
                    Case "TInt16"
                        Return My.Resources.Mensajes.Numerico
                    Case "TInt32"
                        Return My.Resources.Mensajes.Numerico
                    Case "TInteger"
                        Return My.Resources.Mensajes.Numerico
                    Case "TInt64"
                        Return My.Resources.Mensajes.Numerico
                    Case "TObject"
                        Return My.Resources.Mensajes.Numerico
                    Case "TSByte"
                        Return My.Resources.Mensajes.Numerico
                    Case "TSingle"
                        Return My.Resources.Mensajes.Numerico
                    Case "TString"
                        Return My.Resources.Mensajes.Caracter
                    Case "TStringFixedLength"
                        Return My.Resources.Mensajes.Caracter
                    Case "TTime"
                        Return My.Resources.Mensajes.Fecha
                    Case "TUInt16"
                        Return My.Resources.Mensajes.Numerico
                    Case "TUInt32"
                        Return My.Resources.Mensajes.Numerico
                    Case "TUInt64"
                        Return My.Resources.Mensajes.Numerico
                    Case "TVarNumeric"
                        Return My.Resources.Mensajes.Numerico
                    Case Else
                        ' An unknown or unset type name throws an ExceptionCargaMasiva whose
                        ' message includes the raw text, the TipoDato enum value and the field
                        ' name.
                        Dim ex As New ExceptionCargaMasiva()
                        Dim [error] As New ErrorCargaMasiva()
                        [error].Descripcion = String.Format(My.Resources.Mensajes.CampoTipoDatoErroneo, _tipoDatoString, TipoDato.ToString, Nombre)
                        ex.agregarError([error])
                        Throw ex
                End Select
            End Get
            Set(ByVal Value As String)
                _formato = Value
            End Set
        End Property

        ''' <summary>
        ''' Define la forma como se recuperara el valor del archivo de texto
        ''' </summary>
        Private _alias As String

        Public Property NombreAlias() As String
            Get
                Return _alias
            End Get
            Set(ByVal Value As String)
                _alias = Value
            End Set
        End Property

        ''' <summary>
        ''' Define el tipo de datos que tendra el campo
        ''' </summary>
        Private _tipoDato As TiposDeDatos

        ''' <summary>
        ''' Set only through CargarDatosNodoXML; before that it holds 0, which is no TiposDeDatos
        ''' member.
        ''' </summary>
        Public Property TipoDato() As TiposDeDatos
            Get
                Return _tipoDato
            End Get
            Set(ByVal Value As TiposDeDatos)
                _tipoDato = Value
            End Set
        End Property

        Public Overrides Sub CargarDatosNodoXML(ByVal node As XmlNode)
            ' The base call runs first so that Nombre is already set when a bad type name is
            ' reported.
            MyBase.CargarDatosNodoXML(node)
            ' tipo_dato is required; without it, reading Value on Nothing throws a
            ' NullReferenceException.
            TipoDatoString = node.Attributes.GetNamedItem("tipo_dato").Value
            ' Reset to an empty string so that a missing nombreAlias never leaves Nothing.
            NombreAlias = ""
            If Not IsNothing(node.Attributes.GetNamedItem("nombreAlias")) Then
                NombreAlias = node.Attributes.GetNamedItem("nombreAlias").Value
            End If
            ' The type is stored as text before conversion, so TipoDatoString keeps the raw value
            ' even when the conversion throws; "TDecimal" becomes TiposDeDatos.TDecimal (9).
            TipoDato = ConvertirCadenaTipoDatoEnTipoDato(TipoDatoString)
        End Sub

        Public Overrides Function CrearCampoValor() As CampoValor
            ' Creates a new CampoValorNormal on each call, since ProcesarRegistro requests one for
            ' each record.
            Dim ret As New CampoValorNormal()
            ret.Campo = Me
            Return ret
        End Function
    End Class
End Namespace
