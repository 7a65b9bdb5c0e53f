Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.EnvioDeAlertas

Namespace EnvioDeAlertas

    ''' <summary>
    ''' Implementación dao que accesa al servicio SQL Server 2005
    ''' </summary>
    Public Class DaoEnvioAlertas
        Implements IDaoEnvioAlertas

        ''' <summary>
        ''' Implementacion del método que se usa para consultar las alertas de la fecha actual
        ''' </summary>
        ''' <returns>DataSet tipado de alertas</returns>
        ''' <remarks></remarks>
        Function ConsultarAlertasSegunFechaActual(ByVal fecha As Date) As DsEnvioAlertas Implements IDaoEnvioAlertas.ConsultarAlertasSegunFechaActual

            ' Returns one row per unsent alert due on fecha and per recipient, ordered by alert
            ' and then staff member, so the rows of one alert are consecutive. fechaAlerta is
            ' compared for equality, so any time part in fecha must match the stored value
            ' exactly. An alert is left out if it has no recipient or is not reached through a
            ' treatment action, improvement plan and study threat.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsEnvioAlertas

            cmdBuilder = "SELECT a.idAlerta, a.asuntoAlerta as asunto, a.mensajeAlerta as mensaje, a.fechaAlerta, af.idFuncionario " & _
                        "FROM PlanMejoramientoAmenaza pma, EstudioAmenaza ea, AccionTratamiento at, Alerta a, AlertaFuncionario af, Funcionario f " & _
                        "WHERE a.fechaAlerta = @fecha AND " & _
                        "a.enviada = 0 AND " & _
                        "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
                        "at.idAccionTratamiento = a.idAccionTratamiento AND a.idAlerta = af.idAlerta AND af.idFuncionario = f.idFuncionario ORDER BY a.idAlerta, af.idFuncionario"

            result = New DsEnvioAlertas
            resultDb = New DataSet
            ' CmdParameter(0) holds a single parameter, index 0.
            parameters = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@fecha", fecha)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblEnvioAlertas.Merge(resultDb.Tables(0))

            Return result

        End Function

        ''' <summary>
        ''' Implementación dao que se usa para consultar el correo electronico de un 
        ''' Funcionario
        ''' </summary>
        ''' <param name="idFuncionario">Identificador del Funcionario</param>
        ''' <returns>Dataset tipado del correo electronico</returns>
        ''' <remarks></remarks>
        Public Function ConsultarCorreosDeFuncionario(ByVal idFuncionario As Integer) As DsEnvioAlertas Implements IDaoEnvioAlertas.ConsultarCorreosDeFuncionario

            ' The addresses go into TblEnvioAlertas, the same table the alerts use, so it needs
            ' idCorreo and direccionCorreo columns. A staff member with no address gives an empty
            ' table.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsEnvioAlertas

            cmdBuilder = "SELECT idFuncionario, idCorreo, direccionCorreo FROM Correo WHERE idFuncionario = @idFuncionario ORDER BY idCorreo"

            result = New DsEnvioAlertas
            resultDb = New DataSet
            parameters = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idFuncionario", idFuncionario)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblEnvioAlertas.Merge(resultDb.Tables(0))

            Return result

        End Function

        ''' <summary>
        ''' Implementación dao que actualiza el estado de la alerta segun su id y estado
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la alerta</param>
        ''' <param name="enviada">esta o no enviada la alerta</param>
        ''' <remarks></remarks>
        Public Sub ActualizacionDeAlesrtaEnviada(ByVal idAlerta As Integer, ByVal enviada As Boolean) Implements IDaoEnvioAlertas.ActualizacionDeAlesrtaEnviada
            ' Passing False makes the alert match enviada = 0 again, so the next date query reads
            ' it. An unknown idAlerta changes no rows, and nothing here reports it.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim parameters() As CmdParameter

            cmdBuilder = "UPDATE Alerta SET enviada = @enviada WHERE idAlerta = @idAlerta"
            parameters = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idAlerta", idAlerta)
            parameters(1) = New CmdParameter("@enviada", enviada)

            'Ejecuta update
            db.ExecuteCommand(cmdBuilder, CommandType.Text, parameters)
        End Sub

    End Class
End Namespace
