' Manages area–category records of a risk management study. Reads go straight to the data-access
' object that LocalizadorAccesoDatos returns. Writes, cascade deletion and workflow-state updates
' each run inside their own transaction on a separate database service. Each write method begins a
' transaction, passes that same database object to the work and commits; any exception rolls back
' and is rethrown, and Finally closes the connection either way. The state methods compare the
' last completed state with a menu number and, when it does not exceed that number, mark one
' workflow step in progress and then completed.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core
Imports System.Data
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace GestorSGR

Public Class GestorAreaCategoria


#Region "Singleton Method"

    ''' <summary>
    ''' Shared lazily created instance; getInstance builds it on the first call and returns the same
    ''' object afterward, and the private constructor leaves getInstance as the only way to obtain
    ''' one.
    ''' </summary>
    Private Shared instance As GestorAreaCategoria = Nothing
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorAreaCategoria
        If IsNothing(instance) Then
            instance = New GestorAreaCategoria()
        End If

        Return instance
    End Function
#End Region

#Region "Service Methods"

    Public Function ConsultarAmenazasEnAreaAndCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        ' The DAO is looked up on every call, and no transaction is opened because this only
        ' reads.
        Dim daoAreaCategoria As IDaoAreaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaCategoria)
        Return daoAreaCategoria.ConsultarAmenazasEnAreaAndCategoria(idEstudioArea, idEstudioCategoria)

    End Function

    Public Function ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        Dim daoAreaCategoria As IDaoAreaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaCategoria)
        Return daoAreaCategoria.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(idEstudioArea, idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Guarda una areaCategoria y una amenaza categoria simultaneamente y ligadas por un id
    ''' </summary>
    ''' <param name="areaCategoria">DataSet con los atributos de la areaCategoria y la amenazaCategoria</param>
    Public Sub GuardarAreaCategoria(ByVal areaCategoria As DsAreaCategoria)

        Dim daoAreaCategoria As IDaoAreaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaCategoria)
        ' The database object is obtained separately and handed to the DAO so the insert runs
        ' inside the transaction opened below.
        Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            database.BeginTran()
            Dim resultado As Long = daoAreaCategoria.InsertarAreaCategoria(areaCategoria, database)
            database.CommitTran()
        Catch ex As Exception
            ' Rollback undoes whatever the insert wrote before the exception is rethrown to the
            ' caller.
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Actualiza una areaCategoria 
    ''' </summary>
    ''' <param name="areaCategoria">DataSet con los atributos de la areaCategoria</param>
    Public Sub GuardarOcurrenciaAreaCategoria(ByVal areaCategoria As DsAreaCategoria)

        Dim daoAreaCategoria As IDaoAreaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaCategoria)
        Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            database.BeginTran()
            ' The update also receives the database object, so it commits or rolls back together
            ' with this transaction.
            Dim resultado As Long = daoAreaCategoria.ActualizarAreaCategoria(areaCategoria, database)
            database.CommitTran()
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try

    End Sub

    Public Sub ManejarEstadosMatrizAreasCategorias(ByVal idEstudio As Integer)

        Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            Dim daoProceso As New DaoProceso
            ' The step name is resolved to a menu number, which is then used as the limit for the
            ' last completed state.
            Dim menu As Integer = daoProceso.ObtenerMenu("MatrizAreasOrganizacionalesVsCategoriasRiesgo")
            Dim estado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Completada, menu)
            ' For example, with menu 5 a returned state of 3 applies the transitions, while 7
            ' changes nothing and no transaction is begun.
            If estado <= menu Then
                database.BeginTran()
                ' Both transitions share one transaction, so the step is never left recorded as in
                ' progress without also being recorded as completed.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizAreasOrganizacionalesVsCategoriasRiesgo", EstadoPosible.EnProgreso, database)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizAreasOrganizacionalesVsCategoriasRiesgo", EstadoPosible.Completada, database)
                database.CommitTran()
            End If
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try
    End Sub

    Public Sub ManejarEstadosVerMatrizAmenazasAreasCategorias(ByVal idEstudio As Integer)

        Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' Here the transaction is opened before the menu lookup, and it is committed only
            ' inside the If branch.
            database.BeginTran()
            Dim daoProceso As New DaoProceso
            Dim menu As Integer = daoProceso.ObtenerMenu("DependenciasRiesgos")
            Dim estado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Completada, menu)
            If estado <= menu Then
                ' Same in-progress-then-completed sequence as the matrix step, applied to the
                ' DependenciasRiesgos step.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciasRiesgos", EstadoPosible.EnProgreso, database)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciasRiesgos", EstadoPosible.Completada, database)
                database.CommitTran()
            End If
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Elimina en cascada una areaCategoria del estudio
    ''' </summary>
    ''' <param name="idAreaCategoria">llave de la areaCategoria que se va a eliminar</param>
    Public Sub EliminarAreaCategoria(ByVal idAreaCategoria As Integer)
        ' Deletion is delegated to the shared GestorEstudio instance rather than to the
        ' area–category DAO.
        Dim gestor As GestorEstudio = GestorEstudio.getInstance

        Dim database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            database.BeginTran()
            ' Passes the table name, key column and key value as a string; because the cascade
            ' runs inside this transaction, a failure part-way rolls back every row already
            ' deleted.
            gestor.EliminacionEnCascada("AreaCategoria", "idAreaCategoria", CStr(idAreaCategoria), database)
            database.CommitTran()
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try

    End Sub
#End Region

End Class
End Namespace
