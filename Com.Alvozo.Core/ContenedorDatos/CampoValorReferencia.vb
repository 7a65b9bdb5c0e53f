' Resolves a value for one row by looking it up in a reference table instead of taking it from the
' sheet. ProcesarValores first builds one child value per cross field of the reference definition,
' all from the same row. GenerarSQLValue then turns those children into a parameterized SELECT and
' reuses a result already in the load context's query cache, or else runs the query and stores its
' result. When the result is empty it fails with a bulk-load exception, so ProcesarValores must
' run first.
Imports Com.Alvozo.AccesoDatos

Namespace ContenedorDatos
    Public Class CampoValorReferencia
        Inherits CampoValor

#Region "Constantes"

        ''' <summary>
        ''' A cross field whose value equals this text, ignoring case, is matched against the load
        ''' context's company variable instead of its own column.
        ''' </summary>
        Public Const IdEmpresa As String = "{idEmpresa}"

#End Region

#Region "Propiedades"

        ''' <summary>
        ''' Contiene la lista de objetos Campo referenciados en el campoReferencia. Cada objeto Campo contiene
        ''' el Valor a tomar para realizar la consulta sql.
        ''' </summary>
        ''' <remarks></remarks>
        Private _camposCruce As Generic.List(Of CampoValor)
        ''' <summary>
        ''' Child values that become the WHERE conditions, in list order; only ProcesarValores fills
        ''' it.
        ''' </summary>
        Public Property CamposCruce() As Generic.List(Of CampoValor)
            Get
                Return _camposCruce
            End Get
            Set(ByVal value As Generic.List(Of CampoValor))
                _camposCruce = value
            End Set
        End Property

#End Region

#Region "Constructor"

        Public Sub New()
            _camposCruce = New Generic.List(Of CampoValor)
        End Sub

#End Region

#Region "Métodos Públicos"

        Public Overrides Function GenerarSQLInsert() As String
            Dim campoReferencia As Estructura.CampoReferencia = Me.Campo
            Return campoReferencia.Nombre
        End Function

        Public Overrides Function GenerarSQLValue() As Object
            Dim consultaDatos As CmdParameter() = Nothing
            Dim valorReferencia As Object = ConsultarBase(consultaDatos)

            ' An empty or absent lookup result aborts the row; the message names the reference
            ' table and lists each bound parameter as [name=value].
            If ((IsNothing(valorReferencia)) Or (valorReferencia = "")) Then
                Dim excepcion As New CargaMasiva.Excepcion.ExceptionCargaMasiva()
                Dim errorCargaMasiva As New CargaMasiva.Excepcion.ErrorCargaMasiva()

                Dim campoReferencia As Estructura.CampoReferencia = Me.Campo
                Dim parametrosString As String = ""
                If (Not IsNothing(consultaDatos)) Then
                    For Each item As CmdParameter In consultaDatos
                        parametrosString = parametrosString & "[" & item.Name & "=" & item.Value & "]"
                    Next
                End If

                errorCargaMasiva.Descripcion = String.Format(My.Resources.Mensajes.DatoReferenciaNoEncontrado, _
                                                              campoReferencia.NombreTablaRef, parametrosString)
                excepcion.agregarError(errorCargaMasiva)

                Throw excepcion
            Else
                Return valorReferencia
            End If
        End Function

        ''' <summary>
        ''' Each cross field creates and fills its own value object from the same row, so a nested
        ''' reference resolves its own children in turn. The list is not cleared here, so a second
        ''' call appends another set of conditions.
        ''' </summary>
        Public Overrides Sub ProcesarValores(campos As System.Collections.Generic.Dictionary(Of String, String))
            Dim campoRef As Estructura.CampoReferencia = Me.Campo

            For Each campoCruce As Estructura.Campo In campoRef.CamposCruce
                Dim campoValor As CampoValor = campoCruce.CrearCampoValor()
                campoValor.ProcesarValores(campos)
                CamposCruce.Add(campoValor)
            Next
        End Sub

#End Region

#Region "Métodos Privados"

        Private Function ConsultarBase(ByRef params As CmdParameter()) As String
            Dim campoReferencia As Estructura.CampoReferencia = Me.Campo

            'Escribir la consulta.
            Dim consulta As String = "SELECT " & campoReferencia.NombreCampoTablaRef & " FROM " & campoReferencia.NombreTablaRef & " WHERE "
            ReDim params(CamposCruce.Count - 1)
            Dim index As Integer = 0
            For Each campoRef As CampoValor In CamposCruce
                Dim valor As Object = campoRef.GenerarSQLValue()
                'Se verifica que no se quiera tomar el valor de la variable "idEmpresa"
                If (Not IsNothing(valor) AndAlso valor.ToString().Equals(IdEmpresa, StringComparison.CurrentCultureIgnoreCase)) Then
                    ' The company id is read from the context variable stored under the marker
                    ' text itself, and the condition is always on idEmpresa, not on the child's
                    ' column.
                    Dim valorIdEmpresa As String = CStr(Campo.Tabla.Ctx.Variables(IdEmpresa))

                    'La consulta la realiza el Proceso. La forma del where es como se muestra a continuación.
                    consulta = consulta & "idEmpresa = @idEmpresa "
                    params(index) = New CmdParameter("@idEmpresa", valorIdEmpresa)
                Else
                    consulta = consulta & campoRef.Campo.Nombre & " = @" & campoRef.Campo.Nombre & " "
                    Dim value As Object = campoRef.GenerarSQLValue()
                    If (IsNothing(value)) Then
                        ' A child without a value is bound as DBNull.Value, so the parameter still
                        ' carries a database null.
                        value = DBNull.Value
                    End If
                    params(index) = New CmdParameter("@" + campoRef.Campo.Nombre, _
                                                    value)
                End If

                ' AND follows every condition but the last; with three children, index 0 and 1 add
                ' AND, index 2 does not.
                If index < CamposCruce.Count - 1 Then
                    consulta = consulta & "AND "
                End If
                index = index + 1
            Next

            'Buscar en la caché si ya hay ejecutado la consulta con los parámetros dados.
            Dim consultaFull As String = consulta & Com.Alvozo.AccesoDatos.DatabaseLogger.buildParamsString(params)
            If (Campo.Tabla.Ctx.Consultas.ContainsKey(consultaFull)) Then
                Return CStr(Campo.Tabla.Ctx.Consultas(consultaFull))
            Else
                Return EjecutarConsulta(consulta, params)
            End If
        End Function

        Private Function EjecutarConsulta(ByVal query As String, _
                                          ByVal params As CmdParameter()) As String
            Dim db As IDataBase = Campo.Tabla.Ctx.ObtenerDB()
            Dim result As Object = db.ExecuteScalar(query, CommandType.Text, params)
            Dim consulta As String = query & DatabaseLogger.buildParamsString(params)
            ' Stored under the same key shape that ConsultarBase checks; AgregarConsulta
            ' overwrites any existing entry.
            Campo.Tabla.Ctx.AgregarConsulta(consulta, CStr(result))
            Return CStr(result)
        End Function

#End Region

    End Class
End Namespace
