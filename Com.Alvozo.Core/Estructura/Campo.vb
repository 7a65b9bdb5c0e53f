' Describes one column of a bulk-load table definition read from an XML node, and acts as the
' factory for the per-record value object. CargarDatosNodoXML fills the attributes common to every
' field kind, and subclasses extend it with their own. ConvertirCadenaTipoDatoEnTipoDato maps a
' type name to TiposDeDatos for them. During a load, ProcesadorArchivo.ProcesarRegistro calls
' CrearCampoValor on each Campo of the Tabla for every record, so each record gets fresh value
' objects.
Imports System.Xml
Imports Com.Alvozo.Core.ContenedorDatos
Imports Com.Alvozo.Core.CargaMasiva.Excepcion

Namespace Estructura
    Public MustInherit Class Campo

        ''' <summary>
        ''' Members are numbered 1 to 25, so an unset TiposDeDatos variable holds 0, which matches
        ''' no member; TInteger is last in numbering but is checked next to TInt32 when parsing.
        ''' </summary>
        Enum TiposDeDatos
            TAnsiString = 1
            TAnsiStringFixedLength = 2
            TBinary = 3
            TBoolean = 4
            TByte = 5
            TCurrency = 6
            TDate = 7
            TDateTime = 8
            TDecimal = 9
            TDouble = 10
            TGuid = 11
            TInt16 = 12
            TInt32 = 13
            TInt64 = 14
            TObject = 15
            TSByte = 16
            TSingle = 17
            TString = 18
            TStringFixedLength = 19
            TTime = 20
            TUInt16 = 21
            TUInt32 = 22
            TUInt64 = 23
            TVarNumeric = 24
            TInteger = 25
        End Enum

        ''' <summary>
        ''' Nombre del campo
        ''' </summary>
        Private _nombre As String

        Public Property Nombre() As String
            Get
                Return _nombre
            End Get
            Set(ByVal Value As String)
                _nombre = Value
            End Set
        End Property


        ''' <summary>
        ''' Define si el campo es o no una llave
        ''' </summary>
        Private _llave As Integer

        ''' <summary>
        ''' Stored as an integer from the llave attribute, and left at 0 when the attribute is
        ''' missing or not numeric.
        ''' </summary>
        Public Property Llave() As Integer
            Get
                Return _llave
            End Get
            Set(ByVal Value As Integer)
                _llave = Value
            End Set
        End Property

        ''' <summary>
        ''' Valor entero positivo que indica a que cuenta corresponde el campo
        ''' </summary>
        Private _codigoCuenta As Integer

        ''' <summary>
        ''' CargarDatosNodoXML does not read this value, so it stays 0 unless it is set elsewhere.
        ''' </summary>
        Public Property CodigoCuenta() As Integer
            Get
                Return _codigoCuenta
            End Get
            Set(ByVal Value As Integer)
                _codigoCuenta = Value
            End Set
        End Property

        ''' <summary>
        ''' Si el campo es obligatorio o no (valor 1 obligatorio, 0 no obligatorio)
        ''' </summary>
        Private _obligatorio As Integer

        ''' <summary>
        ''' Read from the obligatorio attribute with the same lenient conversion as Llave.
        ''' </summary>
        Public Property Obligatorio() As Integer
            Get
                Return _obligatorio
            End Get
            Set(ByVal Value As Integer)
                _obligatorio = Value
            End Set
        End Property

        ''' <summary>
        ''' Referencia a la tabla en donde se encuentra el campo
        ''' </summary>
        Private _tabla As Tabla

        ''' <summary>
        ''' Not filled from XML; CampoReferencia passes it on when it creates the fields in
        ''' CamposCruce.
        ''' </summary>
        Public Property Tabla() As Tabla
            Get
                Return _tabla
            End Get
            Set(ByVal Value As Tabla)
                _tabla = Value
            End Set
        End Property

        ''' <summary>
        ''' Each subclass returns its matching CampoValor, with Campo pointing back to this
        ''' instance.
        ''' </summary>
        Public MustOverride Function CrearCampoValor() As CampoValor

        Public Overridable Sub CargarDatosNodoXML(ByVal node As System.Xml.XmlNode)

            ' The nombre attribute is required: if it is missing, GetNamedItem returns Nothing,
            ' and reading Value throws a NullReferenceException that is not wrapped in
            ' ExceptionCargaMasiva.
            Nombre = node.Attributes.GetNamedItem("nombre").Value
            If Not IsNothing(node.Attributes.GetNamedItem("llave")) Then
                Try
                    ' Conversion errors are swallowed, so llave="x" keeps the previous value (0 on
                    ' a new field), while llave="1" sets 1.
                    Llave = Convert.ToInt32(node.Attributes.GetNamedItem("llave").Value)
                Catch ex As Exception
                End Try
            End If
            If Not IsNothing(node.Attributes.GetNamedItem("obligatorio")) Then
                Try
                    Obligatorio = Convert.ToInt32(node.Attributes.GetNamedItem("obligatorio").Value)
                Catch ex As Exception
                End Try
            End If
        End Sub

        Protected Function ConvertirCadenaTipoDatoEnTipoDato(ByVal tipoCadena As String) As TiposDeDatos
            ' Matching is on the exact name: "TInt32" returns TInt32 (13), and any name not listed
            ' falls to Case Else.
            Select Case tipoCadena
                Case "TAnsiString"
                    Return TiposDeDatos.TAnsiString
                Case "TAnsiStringFixedLength"
                    Return TiposDeDatos.TAnsiStringFixedLength
                Case "TBinary"
                    Return TiposDeDatos.TBinary
                Case "TBoolean"
                    Return TiposDeDatos.TBoolean
                Case "TByte"
                    Return TiposDeDatos.TByte
                Case "TCurrency"
                    Return TiposDeDatos.TCurrency
                Case "TDate"
                    Return TiposDeDatos.TDate
                Case "TDateTime"
                    Return TiposDeDatos.TDateTime
                Case "TDecimal"
                    Return TiposDeDatos.TDecimal
                Case "TDouble"
                    Return TiposDeDatos.TDouble
                Case "TGuid"
                    Return TiposDeDatos.TGuid
                Case "TInt16"
                    Return TiposDeDatos.TInt16
                Case "TInt32"
                    Return TiposDeDatos.TInt32
                Case "TInteger"
                    Return TiposDeDatos.TInteger
                Case "TInt64"
                    Return TiposDeDatos.TInt64
                Case "TObject"
                    Return TiposDeDatos.TObject
                Case "TSByte"
                    Return TiposDeDatos.TSByte
                Case "TSingle"
                    Return TiposDeDatos.TSingle
                Case "TString"
                    Return TiposDeDatos.TString
                Case "TStringFixedLength"
                    Return TiposDeDatos.TStringFixedLength
                Case "TTime"
                    Return TiposDeDatos.TTime
                Case "TUInt16"
                    Return TiposDeDatos.TUInt16
                Case "TUInt32"
                    Return TiposDeDatos.TUInt32
                Case "TUInt64"
                    Return TiposDeDatos.TUInt64
                Case "TVarNumeric"
                    Return TiposDeDatos.TVarNumeric
                Case Else
                    Dim ex As New ExceptionCargaMasiva()
                    Dim [error] As New ErrorCargaMasiva()
                    ' The message template receives the unknown text and then the field name
                    ' twice; the error's NombreElemento is left empty.
                    [error].Descripcion = String.Format(My.Resources.Mensajes.CampoTipoDatoErroneo, tipoCadena, Nombre, Nombre)
                    ex.agregarError([error])
                    Throw ex
            End Select
        End Function
    End Class
End Namespace
