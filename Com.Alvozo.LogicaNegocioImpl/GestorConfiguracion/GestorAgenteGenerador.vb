Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos

Namespace GestorConfiguracion
''' <summary>
''' Business rules for threat-generating agents of each company. It is reached only through
''' getInstance, because the constructor is private.
''' </summary>
Public Class GestorAgenteGenerador

    ''' <summary>
    ''' Instancia al gestor de agentes generadores
    ''' </summary>
    Private Shared instance As GestorAgenteGenerador = Nothing


    ''' <summary>
    ''' Methodo Constructor
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Retorna la instancia actual del gestor
    ''' </summary>
    ''' <returns>instancia al gestor</returns>
    Public Shared Function getInstance() As GestorAgenteGenerador
        ' The instance is created on the first call and reused. The methods look up their DAO and
        ' database on every call.
        If IsNothing(instance) Then
            instance = New GestorAgenteGenerador()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Retorna el Agente Generador dado un codigo de empresa
    ''' </summary>
    ''' <param name="idEmpresa">identificador de empresa</param>
    ''' <returns>Agente Generador</returns>
    ''' <remarks>
    ''' -Utilizado para:
    ''' CU: HU050 - Parametrizar Agentes Generadores
    ''' </remarks>
    Public Function ConsultarAgenteGeneradorPoridEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador
        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        Return daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Retorna el Agente Generador dado un identificador de agente
    ''' </summary>
    ''' <param name="idAgente">identificador de agente generador</param>
    ''' <returns>Agente Generador</returns>
    Public Function ConsultarAgenteGeneradorPoridAgente(ByVal idAgente As Integer) As DsAgenteGenerador
        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        Return daoAgenteGenerador.ConsultarAgenteGeneradorPoridAgente(idAgente)
    End Function

    ''' <summary>
    ''' Retorna el Agente Generador dado un identificador de agente y un codigo de empresa
    ''' </summary>
    ''' <param name="idAgente">identificador de agente generador</param>
    ''' <param name="idEmpresa">identificador de empresa</param>
    ''' <returns>Agente Generador</returns>
    Public Function ConsultarAgenteGeneradorPoridAgenteAndidEmpresa(ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsAgenteGenerador
        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        Return daoAgenteGenerador.ConsultarAgenteGeneradorPoridAgenteAndidEmpresa(idAgente, idEmpresa)
    End Function

    ''' <summary>
    ''' Retorna una lista de Agente Generador filtrada por la descripcion que tenga
    ''' una empresa dada
    ''' </summary>
    ''' <param name="idEmpresa">identificador de empresa</param>
    ''' <param name="descripcion">descripcion del Agente Generador</param>
    ''' <remarks>
    ''' -Utilizado para:
    ''' CU: HU050 - Parametrizar Agentes Generadores
    ''' </remarks>
    Public Function ConsultarAgenteGeneradorPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsAgenteGenerador

        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        Return daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAnddescripcion(idEmpresa, descripcion)

    End Function

    ''' <summary>
    ''' Almacena un Agente Generador
    ''' </summary>
    ''' <param name="agenteGenerador">Agente generador</param>
    ''' <remarks>
    ''' - Utilizado para: 
    ''' CU: HU050 - Parametrizar Agentes Generadores
    ''' </remarks>
    Public Function GuardarAgenteGenerador(ByVal agenteGenerador As DsAgenteGenerador)

        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        ' The name is validated first, then the code. Only the first row of the incoming dataset
        ' is checked and saved.
        Dim obtenerAgente = daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAnddescripcionValidarNombre(agenteGenerador.TblAgenteGenerador(0).idEmpresa, agenteGenerador.TblAgenteGenerador(0).nombreAgente)

        If obtenerAgente.TblAgenteGenerador.Count > 0 Then
            ' A match with the same idAgente is the agent being edited, which may keep its name.
            ' Any other id makes the name a duplicate within the company.
            If obtenerAgente.TblAgenteGenerador(0).idAgente <> agenteGenerador.TblAgenteGenerador(0).idAgente Then
                Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                Dim errorLogicaNegocio As New ErrorLogicaNegocio
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAgenteRepetido, agenteGenerador.TblAgenteGenerador(0).nombreAgente)
                exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw exceptionLogicaNegocio
            End If
        End If

        ' The code is optional. An empty code, or Nothing, which VB compares as equal to "", skips
        ' the code check, so many agents in a company may have no code.
        If agenteGenerador.TblAgenteGenerador(0).codigo <> "" Then
            ' The code must be unique per company. This follows the same edit rule as the name
            ' check.
            obtenerAgente = daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAndcodigo(agenteGenerador.TblAgenteGenerador(0).idEmpresa, agenteGenerador.TblAgenteGenerador(0).codigo)
            If obtenerAgente.TblAgenteGenerador.Count > 0 Then
                If obtenerAgente.TblAgenteGenerador(0).idAgente <> agenteGenerador.TblAgenteGenerador(0).idAgente Then
                    Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim errorLogicaNegocio As New ErrorLogicaNegocio
                    errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoAgenteRepetido, agenteGenerador.TblAgenteGenerador(0).codigo)
                    exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                    Throw exceptionLogicaNegocio
                End If
            End If
        End If


        ' The connection is opened only after both checks pass.
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dataBase.BeginTran()
            Dim nuevoAgenteGeneradorId As Integer = daoAgenteGenerador.GuardarAgenteGenerador(agenteGenerador, dataBase)
            dataBase.CommitTran()
            ' The return sits inside Try, and Finally still closes the database after the commit.
            Return nuevoAgenteGeneradorId
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Function

    ''' <summary>
    ''' Elimina un agente
    ''' </summary>
    ''' <param name="id">identificador del agente</param>
    Public Sub EliminarAgente(ByVal id As Integer)
        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)

        ' Uses are checked in a fixed order: first segments, then threat studies. The first one
        ' found throws, so the exception carries a single error even though it can hold more.
        Dim cant As Integer = daoAgenteGenerador.ContarAgenteGeneradorEnSegmento(id)
        If cant > 0 Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio
            ' The message receives the agent id.
            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AgenteGeneradorExistenteEnSegmento, id)
            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            Throw exceptionLogicaNegocio
        End If

        cant = daoAgenteGenerador.ContarAgenteGeneradorEnEstudioAmenazaAgente(id)
        If cant > 0 Then
            Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
            Dim errorLogicaNegocio As New ErrorLogicaNegocio
            errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AgenteGeneradorExistenteEnEstudioAmenazaAgente, id)
            exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
            Throw exceptionLogicaNegocio
        End If

        ' The delete runs only when the agent has no segment and no study use.
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dataBase.BeginTran()
            daoAgenteGenerador.EliminarAgente(id, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Consulta los Agentes Generadores que posea un Segmento, seguido del ID del Segmento asignado.
    ''' </summary>
    ''' <param name="idSegmento">Id del Segmento</param>
    ''' <returns>DsAgenteGenerador</returns>
    Public Function CargarNombreAgenteGeneradorPorIdSegmento(ByVal idSegmento As Integer) As DsAgenteGenerador
        Dim daoAgenteGenerador As IDaoAgenteGenerador = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador), IDaoAgenteGenerador)
        ' This returns agents through the segment they are assigned to.
        Return daoAgenteGenerador.ObtenerNombreAgentePorIdSegmento(idSegmento)
    End Function

End Class
End Namespace
