' Links risk scenarios to control objectives within a study and moves the study's workflow steps
' forward as that work is done. It reads objective rows and marks them, saves or deletes
' scenario–objective links, and averages the existing protection of each objective's threats. All
' data access goes through LocalizadorAccesoDatos. The save, delete and Fijar methods each open an
' IDataBase and begin a transaction, then either commit, or roll back and rethrow, and close the
' connection in Finally. ConsultarObjetivosPorIdEstudioEscenario supplies the selection flags used
' to decide whether each scenario is finished.
' ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo runs the private averaging routine
' for every qualifying scenario.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSMS
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionSeguridad
Imports Com.Alvozo.Core.MaquinaDeEstados


Namespace GestorSGR
    ''' <summary>
    ''' Singleton business service. It holds no state other than the shared instance, so every
    ''' caller works through the same object.
    ''' </summary>
    Public Class GestorEscenarioObjetivoEstudio

        ''' <summary>
        ''' Lazily created in getInstance and kept for the life of the application domain.
        ''' </summary>
        Shared instance As GestorEscenarioObjetivoEstudio = Nothing

        ''' <summary>
        ''' Private so that instances can be obtained only through getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorEscenarioObjetivoEstudio
            ' Created on the first call; every later call returns the same object.
            If IsNothing(instance) Then instance = New GestorEscenarioObjetivoEstudio
            Return instance
        End Function

        ''' <summary>
        ''' Passes the query straight to the DAO and returns its dataset unchanged.
        ''' </summary>
        Public Function ConsultarRelacionEscenarioObjetivoYNoEstudio(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivo
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            Return daoEscenarioObjetivoEstudio.ConsultarRelacionEscenarioObjetivoYNoEstudio(idEscenario, idEstudioEscenario)
        End Function

        ''' <summary>
        ''' Returns the objectives of one study scenario. Each row's seleccionado flag is recomputed
        ''' from whether the objective already has threat links.
        ''' </summary>
        Public Function ConsultarObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            Dim DaoEstudioAmenazaObjetivo As IDaoEstudioAmenazaObjetivo

            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            DaoEstudioAmenazaObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaObjetivo)
            Dim ds As DsEscenarioObjetivoEstudio = daoEscenarioObjetivoEstudio.ConsultarObjetivosPorIdEstudioEscenario(idEstudioEscenario)
            Dim dr As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow
            Dim exist As Integer
            For Each dr In ds.TblEscenarioObjetivoEstudio.Rows
                ' The number of threat-study rows that reference this scenario-objective link;
                ' zero means no threat has been related to it yet.
                exist = DaoEstudioAmenazaObjetivo.ContarEscenariosObjetivosEstudiosEnEstudioAmenazaObjetivo(dr.idEscenarioObjetivoEstudio)

                ' The flag is overwritten for every row, so whatever value the DAO loaded never
                ' survives. For example, a count of 3 gives True and a count of 0 gives False.
                If exist <> 0 Then
                    dr.seleccionado = True
                Else
                    dr.seleccionado = False
                End If
            Next

            Return ds
        End Function

        ''' <summary>
        ''' Inserts every row as a link, marks the study as not finished, and sets the
        ''' scenario-objective step to in process, all inside one transaction.
        ''' </summary>
        Public Sub GuardarRelacionEscenarioObjetivoEnEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio)
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

            Dim dataBase As IDataBase
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                ' The transaction must begin before the inserts so that the inserts, the study
                ' flag and the state change commit or roll back together.
                dataBase.BeginTran()
                Dim drEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow
                For Each drEscenarioObjetivoEstudio In dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Rows
                    daoEscenarioObjetivoEstudio.InsertarRelacionEscenarioObjetivoEstudio(drEscenarioObjetivoEstudio, dataBase)
                Next

                Dim DaoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
                ' Only the first row's idEstudio is used for the whole batch. An empty dataset
                ' throws here after any inserts, and the Catch then rolls everything back.
                DaoEstudio.ActualizarEstudioTerminado(CInt(dsEscenarioObjetivoEstudio.Tables(0).Rows(0).Item("idEstudio")), False, dataBase)
                ' Passing dataBase puts the workflow state change in the same transaction as the
                ' inserts.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(dsEscenarioObjetivoEstudio.Tables(0).Rows(0).Item("idEstudio")), "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConEscenarios", EstadoPosible.enProceso, dataBase)

                dataBase.CommitTran()
            Catch ex As Exception
                ' Undoes the inserts and any partial state update before the exception goes back
                ' to the caller.
                dataBase.RollbackTran()
                Throw ex
            Finally
                ' Runs on both success and failure, so the connection is released either way.
                dataBase.Close()
            End Try
        End Sub


        ''' <summary>
        ''' Deletes each listed link and its dependent rows. It then reopens the study and sets the
        ''' scenario-objective step to in process, all in one transaction.
        ''' </summary>
        Public Sub EliminarObjetivosEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio)
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

            Dim dataBase As IDataBase
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The cascade delete is delegated to GestorEstudio's shared instance and runs on the
            ' same dataBase.
            Dim gestorEstudio As GestorEstudio = GestorEstudio.getInstance

            Try
                dataBase.BeginTran()
                Dim pk As String
                Dim drEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow
                For Each drEscenarioObjetivoEstudio In dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Rows
                    pk = drEscenarioObjetivoEstudio.idEscenarioObjetivoEstudio
                    ' Table name and key column identify what to delete. The integer id is carried
                    ' as text in pk, and passing dataBase keeps each cascade inside this
                    ' transaction.
                    gestorEstudio.EliminacionEnCascada("EscenarioObjetivoEstudio", "idEscenarioObjetivoEstudio", pk, dataBase)
                Next

                Dim DaoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
                ' As in the save path, the first row supplies idEstudio; an empty dataset throws
                ' here and the transaction rolls back.
                DaoEstudio.ActualizarEstudioTerminado(CInt(dsEscenarioObjetivoEstudio.Tables(0).Rows(0).Item("idEstudio")), False, dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(CInt(dsEscenarioObjetivoEstudio.Tables(0).Rows(0).Item("idEstudio")), "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConEscenarios", EstadoPosible.enProceso, dataBase)

                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Passes the single-link lookup straight through to the DAO.
        ''' </summary>
        Public Function ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEscenarioObjetivoEstudio
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

            Return daoEscenarioObjetivoEstudio.ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)
        End Function

        ''' <summary>
        ''' Reads the stored protection and residual-risk values; nothing is recalculated here.
        ''' Those values are written by
        ''' AsignarProteccionExistenteAndRiesgoResidualToObjetivoControl.
        ''' </summary>
        Public Function ConsultarPEyRRDeObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            Dim dsEstudioObjetivo As DsEscenarioObjetivoEstudio

            dsEstudioObjetivo = daoEscenarioObjetivoEstudio.ConsultarPEyRRDeObjetivosAsociadosAIdEstudioEscenario(idEstudioEscenario)

            Return dsEstudioObjetivo
        End Function

        ''' <summary>
        ''' Processes each scenario-objective link. It averages the protection values of the link's
        ''' threats, rounds the average to a whole number, maps that number to the company's
        ''' protection id, and stores the id on the link.
        ''' </summary>
        Private Sub AsignarProteccionExistenteAndRiesgoResidualToObjetivoControl(ByVal escenarioObjetivoEstudio As DsEscenarioObjetivoEstudio, ByVal idEmpresa As Integer)
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            Dim daoEstudioAmenazaObjetivo As IDaoEstudioAmenazaObjetivo
            Dim daoEvaluacionAmenazas As IDaoEvaluacionAmenazas
            Dim dsEstudioAmenazas As DsEstudioAmenaza

            For Each drEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow In escenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Rows
                daoEstudioAmenazaObjetivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaObjetivo)
                ' Threat rows, with their protection values, that are related to this one
                ' scenario-objective link.
                dsEstudioAmenazas = daoEstudioAmenazaObjetivo.ConsultarPEAndRRDeAmenazasPorEscenarioYObjetivo(drEscenarioObjetivoEstudio.idEscenarioObjetivoEstudio)
                Dim cantidadAmenazas As Decimal = Convert.ToDecimal(dsEstudioAmenazas.TblEstudioAmenaza.Count)

                ' A link with no threats is skipped. Its stored protection stays as it was, and
                ' the division below never sees zero.
                If cantidadAmenazas = 0 Then Continue For
                Dim total As Decimal = 0
                Dim promedioPE As Decimal = 0
                Dim promedioPESinDecimales As Integer = 0

                For Each drEstudioAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenazas.TblEstudioAmenaza.Rows
                    ' Sums the protection values as Decimal so that the average keeps its
                    ' fraction.
                    total = total + Convert.ToDecimal(drEstudioAmenaza.valorProteccion)
                Next

                promedioPE = total / cantidadAmenazas
                ' Decimal.Round rounds halves to even, so exact averages of 2.5 and 4.5 are pushed
                ' up by one. For example, values 2 and 3 give total 5 and average 2.5; Round gives
                ' 2, and adding 1 gives 3. A 1.5 or 3.5 average already rounds up to 2 or 4.
                If Convert.ToDouble(promedioPE) = 2.5 Or Convert.ToDouble(promedioPE) = 4.5 Then
                    promedioPESinDecimales = Convert.ToInt32(Decimal.Round(total / cantidadAmenazas) + 1)
                Else
                    promedioPESinDecimales = Convert.ToInt32(Decimal.Round(total / cantidadAmenazas))
                End If
                daoEvaluacionAmenazas = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionAmenazas)
                ' Converts the whole-number protection level into the matching protection id for
                ' this company.
                Dim idProteccionAmenaza As Integer = daoEvaluacionAmenazas.ObtenerIdProteccionPorValorProteccion(promedioPESinDecimales, idEmpresa)

                daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
                ' Writes the protection id onto the link. This call receives no IDataBase, so it
                ' is not part of any transaction opened in this class.
                daoEscenarioObjetivoEstudio.AsignarPEAndRRToObjetivoControl(drEscenarioObjetivoEstudio.idEscenarioObjetivoEstudio, idProteccionAmenaza)
            Next
        End Sub

        ''' <summary>
        ''' Passes the lookup of controls tied to one scenario-objective link straight through to
        ''' the DAO.
        ''' </summary>
        Public Function ConsultarControlesRelacionadosConObjetivos(ByVal idEscenarioObjetivoEstudio As Integer) As DsControl
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            Return daoEscenarioObjetivoEstudio.ConsultarControlesRelacionadosConObjetivos(idEscenarioObjetivoEstudio)
        End Function

        ''' <summary>
        ''' Sets the scenario-objective step to in process in its own short transaction.
        ''' </summary>
        Public Sub FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer)
            Dim dataBase As IDataBase
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                dataBase.BeginTran()
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConEscenarios", EstadoPosible.enProceso, dataBase)
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Marks the scenario-objective step as finished, but only when the study's workflow has
        ''' not already moved past it.
        ''' </summary>
        Public Sub FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer)
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try

                Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                ' The menu id of this step, used both as a filter and as the comparison bound
                ' below.
                Dim menu As Integer = daoProceso.ObtenerMenu("EstablecerRelacionObjetivosControlConEscenarios")

                'verificar el estado del proceso en el estudio
                Dim ultimoIdEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.terminado, menu)

                ' The state is written only when the returned id is at most this step's menu id.
                ' Otherwise nothing is written and no transaction is begun.
                If ultimoIdEstado <= menu Then
                    dataBase.BeginTran()
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConEscenarios", EstadoPosible.terminado, dataBase)
                    dataBase.CommitTran()
                End If

            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Labels each scenario of the study as finished or in study. When actualizarEstado is set
        ''' and every scenario is finished, it also updates the objectives-with-threats step.
        ''' </summary>
        Public Function ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
            Dim escenariosTerminados As Integer
            Dim objetivosSeleccionados As Integer
            Dim cantObjetivos As Integer
            Dim DaoEstudioEscenario As IDaoEstudioEscenario
            Dim SiError As Integer

            DaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
            ' Only scenarios that have passed stage three are considered here.
            Dim ds As DsEstudioEscenario = DaoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

            'verifica si hay escenarios terminados
            Dim objetivos As DsEscenarioObjetivoEstudio
            For Each dr As DsEstudioEscenario.TblEstudioEscenarioRow In ds.TblEstudioEscenario.Rows
                ' Reuses the public method so that seleccionado reflects the current threat links
                ' for each objective.
                objetivos = ConsultarObjetivosPorIdEstudioEscenario(dr.idEstudioEscenario)
                For Each drObj As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow In objetivos.TblEscenarioObjetivoEstudio.Rows
                    If drObj.seleccionado = True Then
                        objetivosSeleccionados = objetivosSeleccionados + 1
                        SiError = 1
                    End If
                Next

                ' A scenario counts as finished when all of its objectives are selected. A
                ' scenario with no objectives compares 0 with 0 and is marked finished as well.
                If objetivosSeleccionados = objetivos.TblEscenarioObjetivoEstudio.Count Then
                    dr.seleccionado = True
                End If
                ' Reset so that the count for the next scenario starts from zero.
                objetivosSeleccionados = 0
            Next

            For Each dr As DsEstudioEscenario.TblEstudioEscenarioRow In ds.TblEstudioEscenario.Rows
                If dr.seleccionado Then
                    escenariosTerminados = escenariosTerminados + 1
                    ' Builds the display text as id, description and a resource label. For
                    ' example, scenario 12 becomes "12 - description - " followed by the finished
                    ' label text.
                    dr.estado_descripcionEscenario = dr.idEscenario & " - " & dr.descripcionEscenario & " - " & String.Format(My.Resources.DescripcionErrores.lblTerminado)
                Else
                    dr.estado_descripcionEscenario = dr.idEscenario & " - " & dr.descripcionEscenario & " - " & String.Format(My.Resources.DescripcionErrores.lblEnEstudio)
                End If
            Next

            'si todos los escenarios estan terminados
            If actualizarEstado AndAlso escenariosTerminados = ds.TblEstudioEscenario.Count Then

                ' Reached only when all listed scenarios are finished. Every state update below
                ' passes this connection, which is closed in Finally.
                Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                Try
                    Dim daoEstudioAmenazaEscenario As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenazaEscenario
                    Dim Siterminado As Boolean = True
                    ' Each scenario row's first column is passed as the key. The loop stops at the
                    ' first scenario that still has threats not related to an objective.
                    For Each rowEstudio As DataRow In ds.Tables(0).Rows
                        Dim DsamenazasNoRelacionadas As DataSet = daoEstudioAmenazaEscenario.AmenazasNoRelacionadasConObjetivo(CInt(rowEstudio(0)))
                        If DsamenazasNoRelacionadas.Tables(0).Rows.Count > 0 Then
                            Siterminado = False
                            Exit For
                        End If
                    Next

                    'si hay amenazas sin relacionar con el objetivo del estudio el estado del proceso se pone en proceso de lo contrario se 
                    'pone en terminado
                    If Siterminado Then

                        Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                        ' This branch concerns the objectives-with-threats step, which is a
                        ' different step from the one FijarEstado... methods update.
                        Dim menu As Integer = daoProceso.ObtenerMenu("EstablecerRelacionObjetivosControlConAmenazas")

                        'verificar el estado del estudio si ya esta terminado ya no se cambia el estado
                        Dim ultimoIdEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.terminado, menu)

                        ' A finished state is written only if the workflow has not progressed
                        ' beyond this step; otherwise the stored state is kept.
                        If ultimoIdEstado <= menu Then
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConAmenazas", EstadoPosible.terminado, dataBase)
                        End If
                    Else
                        ' Any unrelated threat leaves the step in process, whatever its previous
                        ' state was.
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionObjetivosControlConAmenazas", EstadoPosible.enProceso, dataBase)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If

            Return ds

        End Function

        ''' <summary>
        ''' Recomputes protection and residual risk for every objective of each qualifying scenario.
        ''' When actualizarEstado is set, it brackets that work by setting the control distribution
        ''' step to in process before and to finished after.
        ''' </summary>
        Public Function ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
            Dim daoEscenarioObjetivoEstudio As IDaoEscenarioObjetivoEstudio
            Dim daoEstudioEscenario As IDaoEstudioEscenario
            Dim dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio
            Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The in-process mark is written before the recalculation starts. It is guarded by the
            ' same menu comparison used for the finished mark.
            If actualizarEstado Then
                Try
                    Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                    Dim menu As Integer = daoProceso.ObtenerMenu("DistribucionDeControlesEnObjetivosDeControl")

                    'verificar el estado del proceso en el estudio
                    Dim ultimoIdEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.terminado, menu)

                    ' Skipped when the study's last finished step lies beyond the control
                    ' distribution step, so a later stage is not set back.
                    If ultimoIdEstado <= menu Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DistribucionDeControlesEnObjetivosDeControl", EstadoPosible.enProceso, dataBase)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If


            daoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
            Dim dsEstudioEscenario As DsEstudioEscenario = daoEstudioEscenario.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
            daoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)

            ' Objectives are read directly from the DAO here, so the seleccionado recalculation is
            ' not performed.
            For Each drEstudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEstudioEscenario.TblEstudioEscenario.Rows
                dsEscenarioObjetivoEstudio = daoEscenarioObjetivoEstudio.ConsultarObjetivosPorIdEstudioEscenario(drEstudioEscenario.idEstudioEscenario)
                ' Scenarios without objectives are skipped; the private routine also skips any
                ' objective that has no threats.
                If dsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudio.Count > 0 Then
                    AsignarProteccionExistenteAndRiesgoResidualToObjetivoControl(dsEscenarioObjetivoEstudio, idEmpresa)
                End If
            Next

            ' After all links are recalculated, the control distribution step is marked finished
            ' under the same menu guard.
            If actualizarEstado Then
                Try
                    Dim daoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
                    Dim menu As Integer = daoProceso.ObtenerMenu("DistribucionDeControlesEnObjetivosDeControl")

                    'verificar el estado del proceso en el estudio
                    Dim ultimoIdEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.terminado, menu)

                    If ultimoIdEstado <= menu Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DistribucionDeControlesEnObjetivosDeControl", EstadoPosible.terminado, dataBase)
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    dataBase.Close()
                End Try
            End If


            ' Returns the scenario list as read; the recalculated values live in the database, not
            ' in this dataset.
            Return dsEstudioEscenario


        End Function
    End Class
End Namespace
