' Holds one schema field together with the value it takes for a single spreadsheet row. Each
' subclass decides how that value is read from the row and turned into SQL. A caller passes the
' row, keyed by column alias, to ProcesarValores, then asks GenerarSQLInsert for the column name
' and GenerarSQLValue for the value to bind. The shared ParsearValor converts raw cell text into
' the field's declared type and turns any failure into a bulk-load exception that names the field,
' the type and the text.
Imports System.Globalization

Namespace ContenedorDatos
    ''' <summary>
    ''' Subclasses read their own settings by assigning Campo to a narrower schema type, so the
    ''' object stored here must match the subclass that uses it, or that assignment fails at run
    ''' time.
    ''' </summary>
    Public MustInherit Class CampoValor

#Region "Propiedades"

        Private _campo As Com.Alvozo.Core.Estructura.Campo
        Public Property Campo() As Com.Alvozo.Core.Estructura.Campo
            Get
                Return _campo
            End Get
            Set(ByVal value As Com.Alvozo.Core.Estructura.Campo)
                _campo = value
            End Set
        End Property

#End Region

#Region "Métodos Públicos"

        ''' <summary>
        ''' Column name for the INSERT column list; a subclass whose column is left out of the
        ''' insert returns an empty string.
        ''' </summary>
        Public MustOverride Function GenerarSQLInsert() As String

        ''' <summary>
        ''' Depending on the subclass, the value comes from the parsed cell, a lookup query or a
        ''' database sequence, so a call may reach the database.
        ''' </summary>
        Public MustOverride Function GenerarSQLValue() As Object

        ''' <summary>
        ''' Método que es utilizado para procesar la fila y asignar los valores de la fila a los campos para así generar el sql apropiado.
        ''' </summary>
        ''' <param name="campos">Un diccionario de valores en formato key - value donde el key hace referencia el el alias del campo y el value el valor de la celda de excel. Utilizar como referencia la variable CampoNormal.NombreAlias.</param>
        ''' <remarks></remarks>
        Public MustOverride Sub ProcesarValores(ByVal campos As Generic.Dictionary(Of String, String))

#End Region

#Region "Métodos Protegidos"

        ''' <summary>
        ''' Text types return the input unchanged, while numeric and boolean types are converted.
        ''' TBinary, TCurrency, TGuid and TTime yield Nothing whatever the input.
        ''' </summary>
        Protected Function ParsearValor(ByVal valor As String, ByVal tipoDato As Core.Estructura.Campo.TiposDeDatos) As Object
            Dim info As CultureInfo
            Dim numberInfo As NumberFormatInfo = Nothing
            ' The fallback format starts from the installed UI culture and only swaps its decimal
            ' separator for a comma, so its other settings still come from that culture; Clone
            ' gives a writable copy and leaves the culture's own format untouched.
            info = CultureInfo.InstalledUICulture
            numberInfo = info.NumberFormat.Clone()
            numberInfo.NumberDecimalSeparator = ","

            Try
                Select Case tipoDato
                    Case Estructura.Campo.TiposDeDatos.TAnsiString
                        Return valor
                    Case Estructura.Campo.TiposDeDatos.TAnsiStringFixedLength
                        Return valor
                    Case Estructura.Campo.TiposDeDatos.TBinary
                        Return Nothing
                    Case Estructura.Campo.TiposDeDatos.TBoolean
                        ' Convert.ToBoolean accepts only True or False in any letter case; cells
                        ' holding 1 or 0 fall to the catch and map to True or False, and any other
                        ' text throws and is reported by the outer handler.
                        Try
                            Return Convert.ToBoolean(valor)
                        Catch ex As Exception
                            'Es posible que el valor sea 1 o 0 para así convertirlo en un boolean
                            If (valor = "1") Then
                                Return True
                            ElseIf (valor = "0") Then
                                Return False
                            Else
                                Throw New Exception
                            End If
                        End Try
                    Case Estructura.Campo.TiposDeDatos.TByte
                        Return Convert.ToByte(valor)
                    Case Estructura.Campo.TiposDeDatos.TCurrency
                        Return Nothing
                    ' Both date types require exactly dd/MM/yyyy, so a cell that also carries a
                    ' time of day does not match and is reported as an error, even for TDateTime.
                    Case Estructura.Campo.TiposDeDatos.TDate
                        Return DateTime.ParseExact(valor, "dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
                    Case Estructura.Campo.TiposDeDatos.TDateTime
                        Return DateTime.ParseExact(valor, "dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
                    ' The first attempt uses the current thread culture; the text is parsed again
                    ' with the comma-decimal format only if that attempt throws.
                    Case Estructura.Campo.TiposDeDatos.TDecimal
                        Try
                            Return Decimal.Parse(valor, NumberStyles.Float Or NumberStyles.AllowThousands)
                        Catch ex As Exception
                            Return Decimal.Parse(valor, NumberStyles.Float Or NumberStyles.AllowThousands, numberInfo)
                        End Try
                    Case Estructura.Campo.TiposDeDatos.TDouble
                        Try
                            Return Convert.ToDouble(valor)
                        Catch ex As Exception
                            Return Convert.ToDouble(valor, numberInfo)
                        End Try
                    Case Estructura.Campo.TiposDeDatos.TGuid
                        Return Nothing
                    Case Estructura.Campo.TiposDeDatos.TInt16
                        Return Convert.ToInt16(valor)
                    Case Estructura.Campo.TiposDeDatos.TInt32
                        Return Convert.ToInt32(valor)
                    Case Estructura.Campo.TiposDeDatos.TInteger
                        Return Convert.ToInt32(valor)
                    Case Estructura.Campo.TiposDeDatos.TInt64
                        Return Convert.ToInt64(valor)
                    Case Estructura.Campo.TiposDeDatos.TObject
                        Return valor
                    Case Estructura.Campo.TiposDeDatos.TSByte
                        Return Convert.ToSByte(valor)
                    ' TSingle and TVarNumeric reuse the two-step Double parse, so the caller
                    ' receives a Double for them.
                    Case Estructura.Campo.TiposDeDatos.TSingle
                        'Es un double.
                        Try
                            Return Convert.ToDouble(valor)
                        Catch ex As Exception
                            Return Convert.ToDouble(valor, numberInfo)
                        End Try
                    Case Estructura.Campo.TiposDeDatos.TString
                        Return valor
                    Case Estructura.Campo.TiposDeDatos.TStringFixedLength
                        Return valor
                    Case Estructura.Campo.TiposDeDatos.TTime
                        Return Nothing
                    Case Estructura.Campo.TiposDeDatos.TUInt16
                        Return Convert.ToUInt16(valor)
                    Case Estructura.Campo.TiposDeDatos.TUInt32
                        Return Convert.ToUInt32(valor)
                    Case Estructura.Campo.TiposDeDatos.TUInt64
                        Return Convert.ToUInt64(valor)
                    Case Estructura.Campo.TiposDeDatos.TVarNumeric
                        'Es un double
                        Try
                            Return Convert.ToDouble(valor)
                        Catch ex As Exception
                            Return Convert.ToDouble(valor, numberInfo)
                        End Try
                    ' The exception thrown here is itself caught by the handler below and replaced
                    ' by an equivalent one.
                    Case Else
                        Dim excepcion As New CargaMasiva.Excepcion.ExceptionCargaMasiva()
                        Dim errorCargaMasiva As New CargaMasiva.Excepcion.ErrorCargaMasiva()
                        errorCargaMasiva.Descripcion = String.Format(My.Resources.Mensajes.CampoTipoDatoErroneo, _
                                                                     Campo.Nombre, tipoDato.ToString(), valor)
                        excepcion.agregarError(errorCargaMasiva)

                        Throw excepcion
                End Select
            Catch ex As Exception
                Dim excepcion As New CargaMasiva.Excepcion.ExceptionCargaMasiva()
                Dim errorCargaMasiva As New CargaMasiva.Excepcion.ErrorCargaMasiva()
                errorCargaMasiva.Descripcion = String.Format(My.Resources.Mensajes.CampoTipoDatoErroneo, _
                                                             Campo.Nombre, tipoDato.ToString(), valor)
                excepcion.agregarError(errorCargaMasiva)

                Throw excepcion

            End Try


        End Function

#End Region

    End Class

End Namespace
