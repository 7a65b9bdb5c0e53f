' Serves as a single shared business-logic entry point for scenario-category records in risk
' management studies. Read methods fetch a DAO from LocalizadorAccesoDatos and return its data set
' unchanged. Insert, update and cascade delete each run their DAO call inside one transaction on a
' database service from the same locator. They roll back and rethrow on error, and always close
' the connection in Finally. Two further methods move a study's workflow state machine forward,
' but only when the stored progress does not pass the relevant menu item.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace GestorSGR

    Public Class GestorEscenarioCategoria

        ''' <summary>
        ''' Holds the one shared instance. It stays Nothing until getInstance is first called.
        ''' </summary>
        Private Shared instance As GestorEscenarioCategoria = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Builds the instance lazily on the first call and returns that same object on every later
        ''' call; the private constructor stops any other way of creating one.
        ''' </summary>
        Public Shared Function getInstance() As GestorEscenarioCategoria
            If IsNothing(instance) Then
                instance = New GestorEscenarioCategoria
            End If
            Return instance
        End Function


        ''' <summary>
        ''' Pass-through query. The DAO is looked up again on every call rather than cached, and the
        ''' data set comes back without any processing here.
        ''' </summary>
        Public Function ConsultarAmenazasEnEscenarioAndCategoria(ByVal idEstudioEscenario As Integer, _
                                                                 ByVal idEstudioCategoria As Integer) As  _
                                                                 LogicaNegocio.DsEscenarioCategoria
            Dim daoEscenarioCategoria As IDaoEscenarioCategoria = _
                CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria), _
                      IDaoEscenarioCategoria)

            Return daoEscenarioCategoria.ConsultarAmenazasEnEscenarioAndCategoria(idEstudioEscenario, _
                                                                                  idEstudioCategoria)
        End Function


        Public Function ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria( _
           ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As _
        LogicaNegocio.DsEscenarioCategoria
            Dim daoEscenarioCategoria As IDaoEscenarioCategoria = _
               CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria), _
                     IDaoEscenarioCategoria)

            Return daoEscenarioCategoria.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria( _
            idEstudioEscenario, idEstudioCategoria)
        End Function

        ''' <summary>
        ''' Inserts the record inside its own transaction. The id returned by the DAO is not passed
        ''' back to the caller.
        ''' </summary>
        Public Sub GuardarEscenarioCategoria(ByVal escenarioCategoria As LogicaNegocio.DsEscenarioCategoria)
            Dim daoEscenarioCategoria As IDaoEscenarioCategoria = _
                CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria), _
                      IDaoEscenarioCategoria)

            ' The same db object is handed to the DAO, so the insert runs inside the transaction
            ' opened below and is undone by the rollback.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                db.BeginTran()

                Dim idEscenarioCategoria As Long = daoEscenarioCategoria.InsertarEscenarioCategoria(escenarioCategoria, db)

                db.CommitTran()
            Catch ex As Exception
                ' Any failure in the insert or the commit rolls back and rethrows the exception,
                ' so the caller sees the error.
                db.RollbackTran()
                Throw ex
            Finally
                ' Runs on success and on failure, so the connection is closed on every path.
                db.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Saves changes to an existing record through ActualizarEscenarioCategoria, using the same
        ''' begin, commit or rollback, and close pattern as GuardarEscenarioCategoria.
        ''' </summary>
        Public Sub GuardarOcurrenciaEscenarioCategoria(ByVal escenarioCategoria As LogicaNegocio.DsEscenarioCategoria)
            Dim daoEscenarioCategoria As IDaoEscenarioCategoria = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria), IDaoEscenarioCategoria)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                db.BeginTran()

                Dim idEscenarioCategoria As Long
                idEscenarioCategoria = daoEscenarioCategoria.ActualizarEscenarioCategoria(escenarioCategoria, db)

                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Read-only lookup that opens no transaction.
        ''' </summary>
        Public Function ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(ByVal idEstudioAmenazaEscenario As Integer) As LogicaNegocio.DsCategoriaRiesgo

            Dim daoEscenarioCategoria As IDaoEscenarioCategoria = _
                CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria), _
                      IDaoEscenarioCategoria)

            Return daoEscenarioCategoria.ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(idEstudioAmenazaEscenario)
        End Function

        ''' <summary>
        ''' Marks the "MatrizEscenariosVsCategoriasRiesgo" step of the study's
        ''' "MetodologiaSistemaGestionDeRiesgos" process as started and then completed.
        ''' </summary>
        Public Sub ManejarEstadosMatrizEscenariosCategorias(ByVal idEstudio As Integer)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try

                Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                Dim idMenuItem As Integer = daoProceso.ObtenerMenu("MatrizEscenariosVsCategoriasRiesgo")

                ' The value is compared against the menu item id. For example, menu id 7 with a
                ' result of 5 or 7 writes the states, while a result of 9 skips them.
                Dim ultimoEstadoIniciado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, _
                "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Completado, idMenuItem)

                ' When the condition is false, no transaction is opened and nothing is written,
                ' but Finally still closes db.
                If ultimoEstadoIniciado <= idMenuItem Then
                    db.BeginTran()
                    ' Iniciado is written before Completado, and both writes share db. Either both
                    ' are committed or both are rolled back.
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsCategoriasRiesgo", Core.MaquinaDeEstados.EstadoPosible.Iniciado, db)
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsCategoriasRiesgo", Core.MaquinaDeEstados.EstadoPosible.Completado, db)
                    db.CommitTran()
                End If
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Works like ManejarEstadosMatrizEscenariosCategorias but is keyed on the
        ''' "EscenariosRiesgos" menu item, and it completes more than one step.
        ''' </summary>
        Public Sub ManejarEstadosVerMatrizAmenazasEscenariosCategorias(idEstudio As Integer)
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try

                Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                Dim idMenuItem As Integer = daoProceso.ObtenerMenu("EscenariosRiesgos")

                Dim ultimoEstadoIniciado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, _
                "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Completado, idMenuItem)

                If ultimoEstadoIniciado <= idMenuItem Then
                    db.BeginTran()
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosRiesgos", Core.MaquinaDeEstados.EstadoPosible.Iniciado, db)
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosRiesgos", Core.MaquinaDeEstados.EstadoPosible.Completado, db)
                    ' Inside the same transaction, also marks "EscenariosDependencias" and
                    ' "DependenciasRiesgos" as Completado. These two steps get no Iniciado entry
                    ' here.
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosDependencias", Core.MaquinaDeEstados.EstadoPosible.Completado, db)
                    Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                    idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciasRiesgos", Core.MaquinaDeEstados.EstadoPosible.Completado, db)
                    db.CommitTran()
                End If
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the record and its dependent rows through GestorEstudio's cascade routine, all
        ''' inside one transaction.
        ''' </summary>
        Public Sub EliminarEscenarioCategoria(idEscenarioCategoria As Integer)
            Dim gestor As GestorEstudio
            gestor = GestorEstudio.getInstance()

            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Try
                db.BeginTran()
                ' Passes the table name, key column and key value as strings. The integer id is
                ' converted with CStr, so 42 becomes "42".
                gestor.EliminacionEnCascada("EscenarioCategoria", "idEscenarioCategoria", CStr(idEscenarioCategoria), db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub
    End Class

End Namespace
