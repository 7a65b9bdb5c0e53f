Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace GestorSGR
''' <summary>
''' Clase que contiene la funcionalidad del componente
''' </summary>
    Public Class GestorEstudioAmenazaEscenario
        Private Shared instance As GestorEstudioAmenazaEscenario = Nothing

        ''' <summary>
        ''' Private so that instances come only from getInstance.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' getInstance
        ''' </summary>
        ''' <returns>Instancia de la clase</returns>
        Public Shared Function getInstance() As GestorEstudioAmenazaEscenario

            ' The instance is created on the first call and reused afterwards. The private
            ' constructor leaves this as the only way to obtain one.
            If IsNothing(instance) = True Then
                instance = New GestorEstudioAmenazaEscenario
            End If
            Return instance

        End Function

        ''' <summary>
        ''' Carga en una pantalla de captura de datos existentes dado dos identificadores
        ''' organizados por escenarios
        ''' </summary>
        ''' <param name="idEstudioAmenaza">idEstudioAmenaza</param>
        ''' <param name="idEstudio">idEstudio</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Function ConsultarEscenariosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario

            ' Read-only lookup with no transaction; the DAO result is returned without change.
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Return daoEstudioAmenazaEscenario.ConsultarEscenariosAmenaza(idEstudioAmenaza, idEstudio)

        End Function

        ''' <summary>
        ''' Inserta ó elimina datos de la relacion de los escenarios y amenazas para un estudio
        ''' </summary>
        ''' <param name="dsEstudioAmenazaEscenario">dsEstudioAmenazaEscenario</param>
        Sub GuardarRelacionAmenazaEscenario(ByVal dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario, ByVal db As IDataBase)

            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = _
                                    LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Dim GestorEstudio As GestorEstudio = GestorEstudio.getInstance
            Dim idResultado As Integer

            ' Each row falls into one of four cases. A selected row with id 0 is a new link and is
            ' inserted. A selected row with an id is already stored and is skipped. An unselected
            ' row with an id is removed with its dependants. An unselected row with id 0 was never
            ' stored, so nothing happens.
            For Each fila As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows
                If fila.seleccionado = True Then
                    If fila.idEstudioAmenazaEscenario = 0 Then
                        ' The insert runs on the caller's db. This method neither begins nor
                        ' commits a transaction, so atomicity across rows depends on the caller.
                        idResultado = daoEstudioAmenazaEscenario.InsertarEstudioAmenazaEscenario(fila, db)
                    End If
                ElseIf fila.seleccionado = False Then
                    If fila.idEstudioAmenazaEscenario <> 0 Then
                        'Llamamos al modulo de eliminacion en cascada
                        GestorEstudio.EliminacionEnCascada("EstudioAmenazaEscenario", "idEstudioAmenazaEscenario", fila.idEstudioAmenazaEscenario, db)
                    End If
                End If
            Next

        End Sub

        ''' <summary>
        ''' Obtiene el identificador de una empresa dado un estudio
        ''' </summary>
        ''' <param name="idEstudio">Identificador de un estudio</param>
        ''' <returns>Identificador de la empresa</returns>
        Private Function ObteneridEmpresaEmpresaPorIdEstudio(ByVal idEstudio As Integer)
            Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
            Dim dsEmpresa As DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEstudio(idEstudio)
            ' Only the first row is read. With no company row for the study, the typed table
            ' indexer throws. Inside ConsultarRiesgoInherentePorEscenario that triggers a
            ' rollback; elsewhere the exception propagates to the caller.
            Dim idEmpresa As Integer = dsEmpresa.tblEmpresa(0).idEmpresa
            Return idEmpresa
        End Function

        ''' <summary>
        ''' Carga en el campo todos los niveles de riesgo inherentes que se asignaron en escenarios
        ''' </summary>
        ''' <param name="idEstudio">identificador del estudio</param>
        ''' <returns>DsEstudioAmenazaEscenario</returns>
        Public Function ConsultarRiesgoInherentePorEscenario(ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario

            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            ' Both DAOs and the database come from the locator. The same db object is used for
            ' begin, update, commit or rollback, and close.
            Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario

            Try

                ' Only the updates issued inside the loop receive db. If any step throws,
                ' including the company lookup, those updates are rolled back and the exception is
                ' rethrown. The connection is closed on both paths.
                db.BeginTran()

                dsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarRiesgoInherentePorEscenario(idEstudio)

                Dim dsCriticidad As New DsCriticidad
                dsCriticidad.TblCriticidad.AddTblCriticidadRow(dsCriticidad.TblCriticidad.NewTblCriticidadRow)

                Dim idEmpresa As Integer = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
                ' The criticality table that supplies meanings, values and colours is taken per
                ' company, so the same inherent value can map to different meanings in different
                ' companies.
                dsCriticidad = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

                ' Each scenario row is compared with every criticality row of the company. On a
                ' match, idRiesgo is set and the update runs before the meaning and colour are
                ' assigned, so the row the update receives carries the new idRiesgo but not the
                ' new meaning or colour. Example: RInherente 12 against criticality values 6, 12
                ' and 20 applies only the row with value 12. If two criticality rows share a
                ' value, the update runs once per match and the last match's meaning and colour
                ' stay. With no match, the row is left as read and nothing is written for it.
                For Each fila1 As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows
                    For Each fila2 As DsCriticidad.TblCriticidadRow In dsCriticidad.TblCriticidad.Rows
                        If fila1.RInherente = fila2.valorRiesgoInherente Then

                            fila1.idRiesgo = fila2.idRiesgo
                            daoEstudioAmenazaEscenario.ActualizarRiesgoInherenteEstudioEscenario(fila1, db)
                            fila1.significadoRiesgo = fila2.significadoRiesgoInherente

                        End If
                        ' This uses the same condition as the block above, so colour and meaning
                        ' always come from the same criticality row.
                        If fila1.RInherente = fila2.valorRiesgoInherente Then
                            fila1.colorNivel = fila2.colorNivel
                        End If
                    Next
                Next

                db.CommitTran()

            Catch ex As Exception

                db.RollbackTran()
                Throw ex

            Finally
                ' Close runs after commit or rollback, so the returned DataSet is detached from
                ' the connection.
                db.Close()
            End Try

            Return dsEstudioAmenazaEscenario


        End Function

        ''' <summary>
        ''' Actualiza el estado del perfil de riesgo inherente a TERMINADO
        ''' </summary>
        ''' <param name="idEstudio"></param>
        Sub ActualizarEstadoPerfilRIEscenario(ByVal idEstudio As Integer)

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                ' leer desde Mentodologia el numero de estado inicial
                ' del menu ConstruccionEstrucuraPRI
                '
                ' leer numero de estado de la fila anterior de la grilla de este ITEM
                Dim daoProceso As New Dao.DaoProceso
                ' e1 holds the value ObtenerMenu returns for "EscenarioPRI". It is used both as
                ' the comparison bound below and as an argument to UltimoEstadoTerminado.
                Dim e1 As Integer = daoProceso.ObtenerMenu("EscenarioPRI")

                ' The lookup is scoped to the study and to the
                ' "MetodologiaSistemaGestionDeRiesgos" process, so other studies do not affect the
                ' check.
                Dim numeroEstadoPRI As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, e1)

                'Evaluar si el componente ESTA TERMINADO y ESTA POSTERIOR
                'a menu "ConstruccionEstructuraPRI"
                If numeroEstadoPRI <= e1 Then

                    ' Diagramado and Terminado are written in that order on the same db, so a
                    ' failure in either leaves neither committed.
                    db.BeginTran()

                    ' si NO esta terminado el componente
                    ' actualizar el estado del componenet a DIAGRAMADO
                    '
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                        "MetodologiaSistemaGestionDeRiesgos", _
                        "EscenarioPRI", EstadoPosible.Diagramado, db)

                    ' y, actualizar el estado del componente a TERMINADO
                    '
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                        "MetodologiaSistemaGestionDeRiesgos", _
                        "EscenarioPRI", EstadoPosible.Terminado, db)

                    db.CommitTran()

                End If

            Catch ex As Exception
                ' Any exception from the lookups or from either state write arrives here and is
                ' rethrown after the rollback.
                db.RollbackTran()
                Throw ex

            Finally
                db.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Carga en una pantalla de captura de datos existentes dado dos identificadores
        ''' </summary>
        ''' <param name="idEstudio">Identificador de un estudio</param>
        ''' <param name="idEscenario">identificador de un escenario</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function ConsultarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Return daoEstudioAmenazaEscenario.ConsultarDatosEscenario(idEstudio, idEscenario)
        End Function

        ''' <summary>
        ''' Carga el nivel de riesgo inherente de una amenaza
        ''' </summary>
        ''' <param name="idEstudio">Identificador de un estudio</param>
        ''' <param name="idEscenario">Identificador de un escenario</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function ConsultarNivelRiesgoInherentePorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Return daoEstudioAmenazaEscenario.ConsultarNivelRiesgoInherentePorEscenarioAndidEmpresa(idEstudio, idEscenario)
        End Function

        ''' <summary>
        ''' Carga los identificadores del estudo y del escenario, dato un identificador de relacion estudio escenario
        ''' </summary>
        ''' <param name="idEstudioAmenazaEscenario">identificador de la relacion de una escenario </param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function CargarIdentificadoresDeEstudioAndEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Return daoEstudioAmenazaEscenario.ConsultarIdentificadoresDeEstudioAndEscenario(idEstudioAmenazaEscenario)
        End Function

        ''' <summary>
        ''' Carga en una pantalla de captura los datos de una amenaza dada las relacion de una amenza 
        ''' y el escenario
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la relacion de un estudio y una amenaza</param>
        ''' <param name="idEstudioEscenario">Identificador de la relacion de un estudio y escenarios</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Return daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(idEstudioAmenaza, idEstudioEscenario)
        End Function

        ''' <summary>
        ''' Carga la distribucion de las amenazas en los diferentes rangos de perdida
        ''' </summary>
        ''' <param name="idEstudio">identificador de un estudio</param>
        ''' <param name="idEscenario">identificador de un escenario</param>
        ''' <param name="idNivel">identificador de un nivel</param>
        ''' <returns>dsRangoPerdidaEstudio</returns>
        Public Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idNivel As Integer)

            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Dim idEmpresa As Integer = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
            ' The ranges are chosen by company, so a study always gets the full range list of its
            ' company even when some ranges have no threats.
            Dim dsRangoPerdidaEstudio As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
            ' idNivel filters only the threat counts. The list of ranges itself does not depend on
            ' it.
            Dim dsRangoPerdidaAmenazas As DsRangoPerdidaAmenazas = daoEstudioAmenazaEscenario.ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario(idEstudio, idEscenario, idNivel)
            Dim posicion As Integer = 0

            ' For each loss range, the count is copied from the first threat-count row with the
            ' same idRango. Exit For ignores any later duplicate. Example: ranges 1, 2 and 3 with
            ' counts only for 1 and 3 leave range 2's totalAmenazasPorNivel as the range query
            ' returned it.
            For Each fila1 As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Rows

                For Each fila2 As DsRangoPerdidaAmenazas.TblRangoPerdidaAmenazasRow In dsRangoPerdidaAmenazas.TblRangoPerdidaAmenazas
                    If fila1.idRango = fila2.idRango Then
                        fila1.totalAmenazasPorNivel = fila2.totalAmenazasPorNivel
                        Exit For
                    End If
                Next
            Next

            Return dsRangoPerdidaEstudio

        End Function

        ''' <summary>
        ''' Carga las amenazas en un rango de perdida
        ''' </summary>
        ''' <param name="idRango">Identificador del rango de perdida</param>
        ''' <param name="idNivel">Identificador del Nivel</param>
        ''' <param name="idEstudio">identificador del estudio</param>
        ''' <param name="idEscenario">Identificador del escenario</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
            ' Rows are filtered by range, level, study and scenario in the query. The loop below
            ' adds only display text.
            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarAmenazasPorRangoPerdidaAndEscenario(idRango, idNivel, idEstudio, idEscenario)

            Dim dsCriticidad As New DsCriticidad
            dsCriticidad.TblCriticidad.AddTblCriticidadRow(dsCriticidad.TblCriticidad.NewTblCriticidadRow)

            Dim idEmpresa As Integer = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
            dsCriticidad = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)


            ' Only the meaning is filled here, matched on RiesgoInherente. No colour is set and
            ' nothing is written to the database. If several criticality rows share a value, the
            ' last one wins.
            For Each fila1 As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows
                For Each fila2 As DsCriticidad.TblCriticidadRow In dsCriticidad.TblCriticidad.Rows
                    If fila1.RiesgoInherente = fila2.valorRiesgoInherente Then
                        fila1.significadoRiesgo = fila2.significadoRiesgoInherente
                    End If
                Next
            Next


            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Obtiene las amenazas asociadas a un estudio dentro de un escenario que no estan asociadas a un objetivo
        ''' </summary>
        ''' <param name="idEstudioEscenario">Identificador del esacenario en el estudio</param>
        ''' <returns>dsEstudioAmenazaEscenario</returns>
        Public Function ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(ByVal idEstudioEscenario As Integer, ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Return daoEstudioAmenazaEscenario.ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(idEstudioEscenario, idEscenarioObjetivoEstudio)

        End Function

        ''' <summary>
        ''' Cuenta cuatas amenazas se relacionaron con el obnjetivo
        ''' </summary>
        ''' <param name="idEstudioEscenario">Identificador del escenario</param>
        ''' <returns>Numero de amenazas que se relacionaron</returns>
        Public Function ConsultarAmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Object) As Integer
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarAmenazasNoRelacionadasConObjetivo(idEstudioEscenario)

            ' The result is the number of rows the query returns, 0 when none. The parameter is
            ' passed to the DAO unchanged as an Object.
            Return dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Count
        End Function

        ''' <summary>
        ''' Carga en una pantalla de captura de datos los escnarios que no estan relacionada con al menos una amenaza
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio</param>
        ''' <returns>True o false si tiene datos</returns>
        Function ConsultarEscenariosNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean

            Dim daoEstudioEscenario As IDaoEstudioEscenario = _
                LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
            Dim dsEstudioEscenario As DsEstudioEscenario = _
                        daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = _
                    LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            ' The result is False as soon as one scenario of the study has zero linked threats. It
            ' is True otherwise, including when the study has no scenarios, because the loop body
            ' never runs.
            Dim tieneDatos = True
            For Each fila1 As DsEstudioEscenario.TblEstudioEscenarioRow _
            In dsEstudioEscenario.TblEstudioEscenario.Rows

                Dim idEstudioEscenario As Integer = fila1.idEstudioEscenario
                ' One count query runs per scenario, stopping at the first scenario with none.
                Dim CuantosHay As Integer = daoEstudioAmenazaEscenario.ContarIdEstudioEscenarioEnEstudioAmenazaEscenario(idEstudioEscenario)
                If CuantosHay = 0 Then
                    tieneDatos = False
                    Exit For
                Else
                    tieneDatos = True
                End If

            Next

            Return tieneDatos

        End Function

        ''' <summary>
        ''' Carga en una grilla las amenazas, sus datos son:
        ''' Estudio, Amenazas Asociadas, Escenarios Asociados, Protección Existente
        ''' </summary>
        ''' <returns>Grilla con los datos</returns>
        Public Function ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

            Dim daoEstudioAmenazaEscenario As _
                    IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio _
                        (LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Return daoEstudioAmenazaEscenario.ConsultarEvaluacionAmenaza(idEstudioAmenaza, _
                                                                         idEstudioEscenario)

        End Function

        ''' <summary>
        ''' Carga en una grilla las amenazas, solo las que tienen escenarios asociados
        ''' </summary>
        ''' <param name="idEstudioEscenario">Identificador de estudio escenario</param>
        ''' <returns>Grilla con los datos</returns>
        Public Function ConsultarAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(idEstudioEscenario)

            ' agregar el contador, para la cantidad de registros
            ' agregar la columna , esta tiene que tener 2 valores verdadero o falso
            Dim retornoProteccion As String = ""
            Dim idEstudioAmenaza As Integer
            Dim numeroDeProteccion As Integer
            Dim resultadoDeProteccion As Integer = 0

            ' A count query runs once per row. Any nonzero count marks the threat as having
            ' existing protection.
            For Each fila As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows

                idEstudioAmenaza = fila.idEstudioAmenaza
                numeroDeProteccion = daoEstudioAmenazaEscenario.ContarProteccionExistenteEnEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)

                If numeroDeProteccion <> 0 Then

                    retornoProteccion = CType(True, String)

                Else

                    retornoProteccion = CType(False, String)

                End If

                ' terminado receives the text form of the Boolean, "True" or "False", not a
                ' Boolean value.
                fila.terminado = retornoProteccion
                resultadoDeProteccion = resultadoDeProteccion + 1

            Next

            Return dsEstudioAmenazaEscenario

        End Function

        ''' <summary>
        ''' Lista los escenarios asociados a una amenaza del estudio
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
        ''' <returns>DsEstudioAmenazaEscenario</returns>
        Function ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Return daoEstudioAmenazaEscenario.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(idEstudioAmenaza)

        End Function

        ''' <summary>
        ''' Carga las escenarios de una amenaza, establece los escenarios asociados a la amenaza y los que 
        ''' tiene protecciones existentes diferentes de cero
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la relacion del estudio y la amenaza</param>
        ''' <returns>DsEstudioAmenazaEscenario</returns>
        Function ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Dim daoEstudioAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
            Dim daoEvaluacionProteccionOfrecida As IDaoEvaluacionProteccionOfrecida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionProteccionOfrecida)

            Dim dsEstudioAmenaza As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)

            ' This throws when no study-threat row exists for idEstudioAmenaza.
            Dim idEmpresa As Integer = dsEstudioAmenaza.TblEstudioAmenaza.Item(0).idEmpresa

            Dim valorProteccion As Integer = 1
            ' The protection id is looked up by company and by the value 1, so it differs per
            ' company. The query below receives the id, not the value.
            Dim idProteccion As Integer = daoEvaluacionProteccionOfrecida.ConsultarIdentificadorDeProteccion(idEmpresa, valorProteccion)

            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(idEstudioAmenaza, idProteccion)

            Return dsEstudioAmenazaEscenario
        End Function

        ''' <summary>
        ''' Carga las observaciones para el plan de mejoramiento dado un identificador 
        ''' del estugio amenza como tambien un identificador del estudio escenario
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador del estudio con la amenaza</param>
        ''' <param name="idEstudioEscenario">Identificador del estudio con el escenario</param>
        ''' <returns>DsEstudioAmenaza Escenario</returns>
        Function ConsultarObservacionesParaPlanMejoramiento(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Return daoEstudioAmenazaEscenario.ConsultarObservacionesParaPlanMejoramiento(idEstudioAmenaza, idEstudioEscenario)

        End Function

        ''' <summary>
        ''' Cuenta cuantas filas tienen la proteccion existente diferente de cero
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de estudio amenza</param>
        ''' <param name="idEstudioEscenario">Identificador de estudio escenario</param>
        ''' <returns>numero de proteccion existente diferente de cero</returns>
        Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Integer
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)

            Return daoEstudioAmenazaEscenario.ContarProteccionExistenteEnEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)

        End Function

        ''' <summary>
        ''' Actualiza la relacion de las amenazas con los controles
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio</param>
        Sub ActualizarRelacionAmenazaControlEnEscenario(ByVal idEstudio As Integer)

            Dim daoEstudioEscenario As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
            Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
            Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


            Dim dsEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudio(idEstudio)
            Dim dsEstudioAmenazaEscenarioEspecifico As DsEstudioAmenazaEscenario
            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
            Dim idEstudioEscenario As Integer
            Dim idEstudioAmenazaEscenario As Integer


            ' Only scenarios whose selection query returns no rows are processed. For each such
            ' scenario, the control links of every stored threat-scenario relation are deleted.
            ' Scenarios with at least one row are left untouched.
            For Each fila1 As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario.Rows
                idEstudioEscenario = fila1.idEstudioEscenario

                ' The same selection query used by ConsultarAmenazasPorEscenarioConSeleccion
                ' decides which scenarios are cleared.
                dsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(idEstudioEscenario)

                If dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Count = 0 Then
                    ' All stored relations of the scenario are read, not just selected ones, so
                    ' every one of them loses its control links.
                    dsEstudioAmenazaEscenarioEspecifico = daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPorIdEstudioEscenario(idEstudioEscenario)

                    For Each fila2 As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenarioEspecifico.TblEstudioAmenazaEscenario
                        idEstudioAmenazaEscenario = fila2.idEstudioAmenazaEscenario

                        ' Each relation is deleted in its own transaction. A failure rethrows and
                        ' stops the loop, while deletions from earlier iterations stay committed.
                        Try

                            db.BeginTran()
                            daoEstudioEscenarioAmenazaControl.EliminarRelacionAmenazaControlEnEscenario(idEstudioAmenazaEscenario, db)
                            db.CommitTran()

                        Catch ex As Exception
                            db.RollbackTran()
                            Throw ex
                        Finally

                            db.Close()

                        End Try
                    Next
                End If
            Next
        End Sub
    End Class
End Namespace
