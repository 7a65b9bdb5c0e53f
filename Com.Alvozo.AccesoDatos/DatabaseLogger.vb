' Passes executed SQL text and its start and end times to SysLogger.LogBaseDatos. The second
' overload first appends the command's parameters, using buildParamsString, after a single space.
Imports Com.Alvozo.Comunes

Public Class DatabaseLogger

    Public Shared Sub LogExecution(ByVal SQLText As String, ByVal tiempoInicial As Date, ByVal tiempoFinal As Date)
        SysLogger.LogBaseDatos(SQLText, tiempoInicial, tiempoFinal)
    End Sub

    Public Shared Sub LogExecution(ByVal SQLText As String, ByVal params As CmdParameter(), ByVal tiempoInicial As Date, ByVal tiempoFinal As Date)
        Dim SQLAndParams As String
        SQLAndParams = SQLText & " " & buildParamsString(params)
        SysLogger.LogBaseDatos(SQLAndParams, tiempoInicial, tiempoFinal)
    End Sub


    ''' <summary>
    ''' Builds a name=value list joined by ", ", quoting strings and dates only. For example,
    ''' parameters Id=5 and Nombre="ab" give Id=5, Nombre='ab'.
    ''' </summary>
    Public Shared Function buildParamsString(ByVal params As CmdParameter()) As String
        Dim result As New System.Text.StringBuilder
        Dim isStrOrDate, hasMoreParams As Boolean
        Dim auxDate As Date
        Dim counter As Integer = 0
        Dim auxStr As String

        For Each param As CmdParameter In params
            isStrOrDate = False
            hasMoreParams = False
            counter += 1

            If TypeOf (param.Value) Is String Or TypeOf (param.Value) Is Date Then
                isStrOrDate = True
            End If

            If TypeOf (param.Value) Is Date Then
                auxDate = param.Value
                ' This format uses a 12-hour clock with an AM/PM marker, so minutes are kept and
                ' seconds are dropped.
                auxStr = auxDate.ToString("dd/MM/yyyy hh:mm tt")
            Else
                auxStr = param.Value.ToString
            End If

            ' counter is the 1-based position of the current parameter, so no separator follows
            ' the last one and the text never ends in a comma.
            If counter < params.Length Then
                hasMoreParams = True
            End If

            result.Append(param.Name).Append("=")
            If isStrOrDate Then
                result.Append("'")
            End If
            result.Append(auxStr)
            If isStrOrDate Then
                result.Append("'")
            End If

            If hasMoreParams Then
                result.Append(", ")
            End If
        Next
        Return result.ToString
    End Function

End Class
