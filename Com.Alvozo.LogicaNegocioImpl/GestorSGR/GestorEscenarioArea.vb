' Manages the rows that link a study scenario to an organisational area: reading them, inserting
' or updating them, deleting them with their dependants, and recomputing the existing protection
' of each. Inserts, updates, deletes and the ManejarEstados state changes run inside a transaction
' on an IDataBase from LocalizadorAccesoDatos; on error it is rolled back and the exception
' rethrown, and it is closed in Finally. Reads resolve a DAO on each call.
' ConsultarEscenariosEtapaCuatroPorIdEstudio loads the scenarios past stage three and hands each
' one's linked areas to AsignarProteccionExistenteAndRiesgoResidualToAreaOrganizacional, which
' averages threat protection values and stores the matching protection id. Step states of the
' MetodologiaSistemaGestionDeRiesgos machine change only when the DaoProceso finished-state query
' returns an id no greater than the step's menu id.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
    Public Class GestorEscenarioArea

#Region "14-EscenarioArea"

#Region "singleton"

        ''' <summary>
        ''' Created by the first getInstance call and shared afterwards; the private constructor
        ''' leaves getInstance as the only way to get one.
        ''' </summary>
        Private Shared instance As GestorEscenarioArea = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorEscenarioArea
            If IsNothing(instance) Then
                instance = New GestorEscenarioArea
            End If
            Return instance
        End Function

#End Region
        'end singleton

        Public Function ConsultarAmenazasEnEscenarioAndDependencia(idEstudioEscenario As Integer, idEstudioArea As Integer) As DsEscenarioArea
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            Return _DaoEscenarioArea.ConsultarAmenazasEnEscenarioAndDependencia(idEstudioEscenario, idEstudioArea)
        End Function

        Public Function ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(idEstudioEscenario As Integer, idEstudioArea As Integer) As DsEscenarioArea
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            Return _DaoEscenarioArea.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(idEstudioEscenario, idEstudioArea)
        End Function

        ''' <summary>
        ''' Inserts escenarioArea through the DAO inside one transaction. A failure rolls the insert
        ''' back and rethrows to the caller, and the connection is closed either way.
        ''' </summary>
        Public Sub GuardarEscenarioArea(escenarioArea As DsEscenarioArea)
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            Dim _Transaccion As IDataBase
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            _Transaccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                _Transaccion.BeginTran()
                Dim numReg As Long
                numReg = _DaoEscenarioArea.InsertarEscenarioArea(escenarioArea, _Transaccion)
                _Transaccion.CommitTran()
            Catch ex As Exception
                _Transaccion.RollbackTran()
                Throw ex
            Finally
                _Transaccion.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Same transaction pattern as GuardarEscenarioArea, but it calls ActualizarEscenarioArea,
        ''' so it changes existing scenario-area rows instead of adding new ones.
        ''' </summary>
        Public Sub GuardarOcurrenciaEscenarioArea(escenarioArea As DsEscenarioArea)
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            Dim _Transaccion As IDataBase
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            _Transaccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                _Transaccion.BeginTran()
                Dim numReg As Long
                numReg = _DaoEscenarioArea.ActualizarEscenarioArea(escenarioArea, _Transaccion)
                _Transaccion.CommitTran()
            Catch ex As Exception
                _Transaccion.RollbackTran()
                Throw ex
            Finally
                _Transaccion.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Recomputes existing protection for every area linked to each scenario past stage three,
        ''' then returns those scenarios. With actualizarEstado,
        ''' DistribucionDeControlesPorDependencias is set to NoAplica before the recomputation and
        ''' to Terminado after it. The step therefore ends as finished only when every area with
        ''' evaluated threats was written.
        ''' </summary>
        Public Function ConsultarEscenariosEtapaCuatroPorIdEstudio(idEstudio As Integer, idEmpresa As Integer, actualizarEstado As Boolean) As DsEstudioEscenario
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            Dim _DaoEstudioEscenario As IDaoEstudioEscenario

            'Se actualiza estado
            Dim _Transaccion As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            If actualizarEstado Then
                Try
                    Dim _DaoProcesoMaquinas As New DaoProceso
                    Dim idEstado As Integer = _DaoProcesoMaquinas.ObtenerMenu("DistribucionDeControlesPorDependencias")
                    Dim idUltimoTerminado As Integer = _DaoProcesoMaquinas.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idEstado)
                    ' A state is written only when the id that UltimoEstadoTerminado returns for
                    ' this step is no greater than the step's menu id. When it is greater, the
                    ' step's state is left as it is.
                    If idUltimoTerminado <= idEstado Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DistribucionDeControlesPorDependencias", EstadoPosible.NoAplica, _Transaccion)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    _Transaccion.Close()
                End Try
            End If

            _DaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
            ' Only scenarios past stage three are loaded. This dataset is returned unchanged to
            ' the caller, because the recomputed values are written to the database, not to these
            ' rows.
            Dim escenario As DsEstudioEscenario = _DaoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
            Dim escenarioArea As DsEscenarioArea
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            For Each escenarioRow As DsEstudioEscenario.TblEstudioEscenarioRow In escenario.TblEstudioEscenario.Rows
                ' Areas linked to this scenario. A scenario with no linked area is skipped and
                ' causes no write.
                escenarioArea = _DaoEscenarioArea.ConsultarAreasAsociadasAIdEstudioEscenario(escenarioRow.idEstudioEscenario)
                If escenarioArea.TblEscenarioArea.Count > 0 Then
                    AsignarProteccionExistenteAndRiesgoResidualToAreaOrganizacional(escenarioArea, idEmpresa)
                End If
            Next
            'Actualizo estado
            If actualizarEstado Then
                ' The gate is queried again instead of reusing the first result, so this block
                ' compares against the finished state as it stands after the recomputation.
                Try
                    Dim _DaoProcesoMaquinas As New DaoProceso
                    Dim idEstado As Integer = _DaoProcesoMaquinas.ObtenerMenu("DistribucionDeControlesPorDependencias")
                    Dim idUltimoTerminado As Integer = _DaoProcesoMaquinas.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idEstado)
                    If idUltimoTerminado <= idEstado Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DistribucionDeControlesPorDependencias", EstadoPosible.Terminado, _Transaccion)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    _Transaccion.Close()
                End Try
            End If

            Return escenario
        End Function

        ''' <summary>
        ''' Calls the DAO's ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario, not the DAO's
        ''' ConsultarAreasAsociadasAIdEstudioEscenario that
        ''' ConsultarEscenariosEtapaCuatroPorIdEstudio uses to pick areas, even though this method
        ''' has the latter's name.
        ''' </summary>
        Public Function ConsultarAreasAsociadasAIdEstudioEscenario(idEstudioEscenario As Integer) As DsEscenarioArea
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            Dim escenarioArea As DsEscenarioArea = _DaoEscenarioArea.ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario(idEstudioEscenario)
            Return escenarioArea
        End Function

        'Calula para varias areas ya asociadas a un escenario su proteccion existente y su riesgo residual
        Private Sub AsignarProteccionExistenteAndRiesgoResidualToAreaOrganizacional(escenarioArea As DsEscenarioArea, idEmpresa As Integer)
            Dim _row As DsEscenarioArea.TblEscenarioAreaRow
            ' Each area row gets its own threat query and, when it has threats, its own write. The writes take no
            ' transaction, so rows already written stay written if a later row fails.
            For Each _row In escenarioArea.TblEscenarioArea
                'Calculo proteccion existente                    
                'Consulto valor de proteccion 1 a 4 de cada amenaza de acuerdo al escenario y al area
                Dim _DaoEscenarioArea As IDaoEscenarioArea
                ' The DAO is resolved again for each row. The same reference serves the threat
                ' query and the write at the end of the iteration.
                _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
                Dim _dsPEyRRDeAmenazasEnEscenario As DsEscenarioArea
                ' One row per threat evaluated for this scenario and area; the valorProteccion of
                ' each row is summed below.
                _dsPEyRRDeAmenazasEnEscenario = _DaoEscenarioArea.ConsultarPEAndRRDeAmenazasEnEscenarioAndDependencia(_row.idEstudioEscenario, _row.idEstudioArea)

                Dim _idProteccionExistente As Integer

                ' Held as Decimal so the division below is done in Decimal, and an average such as
                ' 5 / 2 is exactly 2.5, the value the midpoint test compares against.
                Dim _TotalAmenazas As Decimal = _dsPEyRRDeAmenazasEnEscenario.TblEscenarioArea.Count
                ' An area with no evaluated threats is skipped: the division by zero is never
                ' reached, nothing is written and its stored protection stays as it was.
                If _TotalAmenazas = 0 Then Continue For

                'cuando hay amenazas asociadas al eescenario area
                Dim _TotalProteccionPromedio As Decimal = 0
                Dim _nuevoProtecionExistente As Decimal = 0
                Dim _totalAPromediar As Integer = 0
                For Each _ProteccionPromedio As DsEscenarioArea.TblEscenarioAreaRow In _dsPEyRRDeAmenazasEnEscenario.TblEscenarioArea
                    _TotalProteccionPromedio += _ProteccionPromedio.valorProteccion
                Next

                ' Mean protection of the area's threats; _TotalAmenazas is at least 1 here.
                _nuevoProtecionExistente = (_TotalProteccionPromedio / _TotalAmenazas)


                ' Math.Round on a Decimal sends midpoints to the even neighbour, so 2.5 would give
                ' 2 and 4.5 would give 4; adding 1 makes them 3 and 5. With 1.5 and 3.5 already
                ' rounding up to 2 and 4 under that rule, these half-way averages all end rounded
                ' upward. Example: values 2 and 3 sum to 5 over 2 threats, giving 2.5; Math.Round
                ' gives 2, and plus 1 gives 3.
                If _nuevoProtecionExistente = 2.5 Or _nuevoProtecionExistente = 4.5 Then
                    _totalAPromediar = Math.Round(_TotalProteccionPromedio / _TotalAmenazas) + 1
                Else
                    ' Other averages round to the nearest integer: for example, values 2, 2 and 3
                    ' give 7 / 3 = 2.33, stored as 2.
                    _totalAPromediar = Math.Round(_TotalProteccionPromedio / _TotalAmenazas)
                End If
                'consultar idProteccion a partir del valor de proteccion 1 a 4 promedio
                Dim _daoProteccion As IDaoEvaluacionAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionAmenazas)
                ' Turns the rounded protection value into the matching protection record id for
                ' this company. That id is what the area row receives.
                _idProteccionExistente = _daoProteccion.ObtenerIdProteccionPorValorProteccion(_totalAPromediar, idEmpresa)
                'Se actualiza idProteccionExistente de unla fila de la tabla ESCENARIOAREA 
                _DaoEscenarioArea.AsignarPEAndRRToAreaOrganizacional(_row.idEscenarioArea, _idProteccionExistente)
            Next

        End Sub

        ''' <summary>
        ''' Looks the controls up by one scenario-area row's idEscenarioArea, not by scenario and
        ''' area ids.
        ''' </summary>
        Public Function ConsultarControlesRelacionadosConAreas(idEscenarioArea As Integer) As DsControl
            Dim _DaoEscenarioArea As IDaoEscenarioArea
            _DaoEscenarioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)
            Return _DaoEscenarioArea.ConsultarControlesRelacionadosConAreas(idEscenarioArea)
        End Function

        ''' <summary>
        ''' Sets MatrizEscenariosVsAreasOrganizacionales to NoAplica and then to Terminado in one
        ''' transaction, so both writes commit or neither does. When the returned finished id is
        ''' greater than the step's menu id, no transaction is begun and nothing is written,
        ''' although the connection is still closed.
        ''' </summary>
        Public Sub ManejarEstadosMatrizEscenariosAreas(idEstudio As Integer)
            Dim _Transaccion As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                Dim _DaoProcesoMaquinas As New DaoProceso
                Dim idEstado As Integer = _DaoProcesoMaquinas.ObtenerMenu("MatrizEscenariosVsAreasOrganizacionales")
                Dim idUltimoTerminado As Integer = _DaoProcesoMaquinas.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idEstado)
                If idUltimoTerminado <= idEstado Then
                    _Transaccion.BeginTran()
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsAreasOrganizacionales", EstadoPosible.NoAplica, _Transaccion)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsAreasOrganizacionales", EstadoPosible.Terminado, _Transaccion)
                    _Transaccion.CommitTran()
                End If
            Catch ex As Exception
                _Transaccion.RollbackTran()
                Throw ex
            Finally
                _Transaccion.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Uses the same gate and transaction as ManejarEstadosMatrizEscenariosAreas and checks
        ''' only EscenariosDependencias, yet the commit also marks EscenariosRiesgos and
        ''' DependenciasRiesgos Terminado. When the gate fails, none of the four writes happens.
        ''' </summary>
        Public Sub ManejarEstadosVerMatrizAmenazasEscenariosAreas(idEstudio As Integer)
            Dim _Transaccion As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                Dim _DaoProcesoMaquinas As New DaoProceso
                Dim idEstado As Integer = _DaoProcesoMaquinas.ObtenerMenu("EscenariosDependencias")
                Dim idUltimoTerminado As Integer = _DaoProcesoMaquinas.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idEstado)
                If idUltimoTerminado <= idEstado Then
                    _Transaccion.BeginTran()
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosDependencias", EstadoPosible.NoAplica, _Transaccion)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosDependencias", EstadoPosible.Terminado, _Transaccion)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EscenariosRiesgos", EstadoPosible.Terminado, _Transaccion)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciasRiesgos", EstadoPosible.Terminado, _Transaccion)
                    _Transaccion.CommitTran()
                End If
            Catch ex As Exception
                _Transaccion.RollbackTran()
                Throw ex
            Finally
                _Transaccion.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Passes the deletion to GestorEstudio.EliminacionEnCascada with the table name, key
        ''' column and id, inside this method's own transaction. The row and whatever that cascade
        ''' removes therefore commit or roll back together.
        ''' </summary>
        Public Sub EliminarEscenarioArea(idEscenarioArea As Integer)
            Dim _GestorEstudio As GestorEstudio
            Dim _Transaccion As IDataBase

            _GestorEstudio = GestorEstudio.getInstance
            _Transaccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                _Transaccion.BeginTran()
                _GestorEstudio.EliminacionEnCascada("EscenarioArea", "idEscenarioArea", idEscenarioArea, _Transaccion)
                _Transaccion.CommitTran()
            Catch ex As Exception
                _Transaccion.RollbackTran()
                Throw ex
            Finally
                _Transaccion.Close()
            End Try

        End Sub


#End Region

    End Class
End Namespace
