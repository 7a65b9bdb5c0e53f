' Works out and stores the protection that the chosen controls give against one threat in a risk
' study, using typed DsEvaluacionProteccionOfrecida datasets whose rows each describe one control
' for a study threat and scenario. GuardarProteccionOfrecidaAmenaza opens a transaction and hands
' the shared IDataBase to GuardarProteccionOfrecidaAmenazaConDb. That method runs five steps in a
' fixed order: the scenario-control links and their application frequency, the study-level control
' records, the per-threat selection flags, the evaluation itself, and finally the threat's
' existing protection and residual risk. The evaluation step filters rows with
' DefinirElementosParaEvaluacion and scores them with EvaluarAmenaza, which maps four criteria to
' a protection type from 1 to 5 and looks up the company's protection id for it. Study, threat,
' scenario and user ids and the tieneControl flag are taken from row 0, so the save path needs a
' non-empty table.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
Public Class GestorEvalProteccionOfrecida

#Region "Singleton"
    ''' <summary>
    ''' Shared instance created on the first getInstance call; because the constructor is private,
    ''' getInstance is the only way to obtain the object, and the class keeps no other state.
    ''' </summary>
    Private Shared instance As GestorEvalProteccionOfrecida = Nothing
    Private Sub New()

    End Sub
    Public Shared Function getInstance() As GestorEvalProteccionOfrecida
        If IsNothing(instance) Then
            instance = New GestorEvalProteccionOfrecida()
        End If
        Return instance
    End Function
#End Region
    Public Sub GuardarProteccionOfrecidaAmenaza(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida)
        '========================================================================
        'Descripción: Metodo que guarda la evaluación de protección ofrecida
        '   a una amenaza
        '========================================================================
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        ' This IDataBase owns the transaction; every write in
        ' GuardarProteccionOfrecidaAmenazaConDb receives this same object, so all five steps
        ' commit or roll back together.
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            GuardarProteccionOfrecidaAmenazaConDb(dsEsvaluacionAmenaza, db)
            db.CommitTran()
        Catch e As Exception
            ' A failure in any step undoes the work of every step before the exception goes back
            ' to the caller; the Finally then closes the connection on both the success and the
            ' failure path.
            db.RollbackTran()
            Throw e
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The parameter has no declared type, so its members are bound at run time; a
    ''' DsEvaluacionProteccionOfrecida is expected. The method returns a new dataset holding copies
    ''' of the kept rows and does not change the input.
    ''' </summary>
    Public Function DefinirElementosParaEvaluacion(ByVal dsEsvaluacionAmenaza)
        '========================================================================
        'Descripción: Metodo que define los elementos que participan en la
        '   evaluación de protección ofrecida a una amenaza
        '========================================================================
        Dim dsElementosParaEvaluacion As New DsEvaluacionProteccionOfrecida()
        ' i is the index of the row just appended to the new table, which falls behind the source
        ' position whenever rows are skipped; for example, source rows selected False, True, True
        ' land at indexes 0 and 1.
        Dim i As Integer = 0
        For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida.Rows
            ' A row is kept when its control is selected or when its idControl is "0"; such a row
            ' survives even unselected. Only the eight fields set below are copied, so seleccion,
            ' idFrecuenciaAplicacion and the other columns are not carried into the copy.
            If rowControl.seleccion = "True" Or rowControl.idControl = "0" Then
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow)
                Dim idTipoControl, idControl, idCosto, idBeneficio, idEmpresa, idEstudioAmenaza, idEstudioEscenario As Integer
                Dim valorClase As Decimal
                idTipoControl = rowControl.idTipo
                idControl = rowControl.idControl
                valorClase = rowControl.valorClase
                idCosto = rowControl.idCosto
                idBeneficio = rowControl.idBeneficio
                idEmpresa = rowControl.idEmpresa
                idEstudioAmenaza = rowControl.idEstudioAmenaza
                idEstudioEscenario = rowControl.idEstudioEscenario

                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idControl = idControl
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idTipo = idTipoControl
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).valorClase = valorClase
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idCosto = idCosto
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idBeneficio = idBeneficio
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idEmpresa = idEmpresa
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idEstudioEscenario = idEstudioEscenario
                dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(i).idEstudioAmenaza = idEstudioAmenaza
                i = i + 1
            End If
        Next
        Return dsElementosParaEvaluacion

    End Function

    ''' <summary>
    ''' Scores the filtered controls on four criteria and returns a new one-row dataset with the
    ''' criteria flags, the chosen company protection id, the efficiency id and the average class
    ''' value. It needs at least one row, because row 0 supplies cost, benefit and company and the
    ''' average divides by the row count.
    ''' </summary>
    Public Function EvaluarAmenaza(ByVal dsElementosParaEvaluacion As DsEvaluacionProteccionOfrecida)
        '========================================================================
        'Descripción: Metodo que evalúa la protección ofrecida a una amenaza
        '========================================================================
        Dim contadorElementosParaEvaluacion, primeraClaseCtrl, segundaClaseCtrl, terceraClaseCtrl As Integer

        ' By the end of the loop, resultado is the sum of valorClase over all rows, and
        ' sumaValorClase is the running total used to build it.
        Dim resultado, sumaValorClase As Decimal

        'Recorremos la tabla de control para averiguar la clase de control 
        '   y de cada uno
        For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida
            ' Each idTipo value 1, 2 or 3 sets its own flag to 1, so the flags record which types
            ' appear at all, not how often they appear; any other idTipo sets no flag.
            If dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(contadorElementosParaEvaluacion).idTipo = 1 Then
                terceraClaseCtrl = 1
            ElseIf dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(contadorElementosParaEvaluacion).idTipo = 2 Then
                segundaClaseCtrl = 1
            ElseIf dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(contadorElementosParaEvaluacion).idTipo = 3 Then
                primeraClaseCtrl = 1
            End If
            Dim contadorAnterior As Integer = contadorElementosParaEvaluacion - 1
            Dim valorClase, valorClaseAnterior As Decimal
            valorClase = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(contadorElementosParaEvaluacion).valorClase

            ' The first row seeds the running sum with its own valorClase, and resultado takes
            ' that value; each later row adds its valorClase. For values 4, 3 and 5 this gives 4,
            ' then 7, then 12. After the first row, valorClaseAnterior is read but never added.
            If contadorElementosParaEvaluacion = 0 Then
                valorClaseAnterior = 0
                sumaValorClase = valorClase + valorClaseAnterior
            Else
                valorClaseAnterior = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(contadorAnterior).valorClase
            End If

            Dim valorClaseAnteriorConsumido As Decimal

            valorClaseAnteriorConsumido = sumaValorClase

            If contadorElementosParaEvaluacion <> 0 Then
                resultado = sumaValorClase + valorClase
                sumaValorClase = resultado
            Else
                resultado = valorClaseAnteriorConsumido
            End If

            contadorElementosParaEvaluacion = contadorElementosParaEvaluacion + 1
        Next

        ' Number of distinct control types present, from 0 to 3; for example, types 1, 1 and 3
        ' give 2.
        Dim contadorClases As Integer = primeraClaseCtrl + segundaClaseCtrl + terceraClaseCtrl

        Dim dsResultadoEvaluacion As New DsEvaluacionProteccionOfrecida()

        '----- Criterio Uno ----
        Dim criterioUno As Boolean
        ' Criterion one holds only when all three types 1, 2 and 3 appear among the rows.
        If contadorClases = 3 Then
            criterioUno = True
        Else
            criterioUno = False
        End If

        '----- Criterio dos ----
        Dim criterioDos As Boolean
        Dim criterioCuatro As Boolean
        Dim numeroRegistros As Integer = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida.Count
        Dim promedio As Decimal
        ' criterioCuatro records whether there is any row at all to evaluate.
        If numeroRegistros > 0 Then
            criterioCuatro = True
        Else
            criterioCuatro = False
        End If
        ' Average class value is the sum divided by the row count, for example 12 / 3 = 4. With
        ' zero rows, this Decimal division raises an exception.
        promedio = CType((resultado / numeroRegistros), Double)

        ' Criterion two needs an average strictly above 3.5: an average of 4 passes, but exactly
        ' 3.5 does not.
        If Convert.ToDouble(promedio) > 3.5 Then
            criterioDos = True
        Else
            criterioDos = False
        End If

        '------ Criterio tres ----------
        Dim criterioTres As Boolean
        Dim idCosto, idBeneficio As Integer
        ' Cost and benefit for the efficiency lookup come from row 0 only; the other rows' values
        ' are not consulted.
        idCosto = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(0).idCosto
        idBeneficio = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(0).idBeneficio
        Dim daoEvaluacionProteccionOfrecida As IDaoEvaluacionProteccionOfrecida
        daoEvaluacionProteccionOfrecida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionProteccionOfrecida)

        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual
        daoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

        Dim dsEficiencia As DsEvaluacionProteccionOfrecida
        ' The lookup must return at least one row. Its first row gives the efficiency id stored in
        ' the result and the benefit-cost relation tested next.
        dsEficiencia = daoEvaluacionProteccionOfrecida.ConsultarEficienciaPorIdCostoAndIdBeneficio(idCosto, idBeneficio)
        Dim idEficiencia As Integer
        idEficiencia = dsEficiencia.TblEvaluacionProteccionOfrecida(0).idEficiencia

        ' Criterion three holds only when that relation is exactly the string "Razonable".
        If dsEficiencia.TblEvaluacionProteccionOfrecida(0).relacionBeneficioCosto = "Razonable" Then
            criterioTres = True
        Else
            criterioTres = False
        End If

        '--------Datos para la proteccion existente enpresarial ----
        Dim idEmpresa, idTipoProteccion, idProteccionEmpresa As Integer

        idEmpresa = dsElementosParaEvaluacion.TblEvaluacionProteccionOfrecida(0).idEmpresa

        ' The branches are tried in order and together cover every combination, each choosing the
        ' protection type passed to the company query. No rows gives 5; criterion one with two or
        ' three gives 1; criterion one alone gives 2; two and three without one give 3; exactly
        ' one of two or three without one gives 4; none of the three gives 5. For example, all
        ' three types with average 4 and a non-Razonable relation gives 1.
        If criterioCuatro = False Then
            idTipoProteccion = 5
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        ElseIf criterioUno = True And (criterioDos = True Or criterioTres = True) Then
            idTipoProteccion = 1
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        ElseIf criterioUno = True And Not (criterioDos = True Or criterioTres = True) Then
            idTipoProteccion = 2
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        ElseIf criterioDos = True And criterioTres = True And criterioUno = False Then
            idTipoProteccion = 3
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        ElseIf (criterioDos = True Or criterioTres = True) And criterioUno = False Then
            idTipoProteccion = 4
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        ElseIf criterioUno = False Or criterioDos = False Or criterioTres = False Then
            idTipoProteccion = 5
            idProteccionEmpresa = daoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion(idEmpresa, idTipoProteccion)
        End If

        ' The result is a fresh dataset with a single row 0. The threat and scenario ids are not
        ' set here; the caller stamps them on afterwards.
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow)
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioUno = criterioUno
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioDos = criterioDos
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioTres = criterioTres
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).criterioCuatro = criterioCuatro
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idProteccionEmpresa = idProteccionEmpresa
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEficiencia = idEficiencia
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).promedioClaseControl = Convert.ToDouble(promedio)
        Return dsResultadoEvaluacion
    End Function

    ''' <summary>
    ''' Runs the five save steps against the caller's db without opening, committing or closing
    ''' anything, leaving the transaction to whoever passed db in. Order matters here. The
    ''' study-level step queries the scenario-control links that step one has just inserted, updated
    ''' or deleted, and step five reads the threat's protection only after step four has saved the
    ''' new evaluation.
    ''' </summary>
    Public Sub GuardarProteccionOfrecidaAmenazaConDb(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que guarda la evaluación de protección ofrecida
        '   a una amenaza, apoyado con la db
        '========================================================================
        Dim idEstudioAmenaza As Integer
        ' Read before the steps run, because step five receives only this id.
        idEstudioAmenaza = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza

        '1. Actualizar la frecuencia de aplicación del control asociado en la
        'tabla tbm_estudio_escenario_amenaza_control
        ActualizarFrecuanciaAplicacionControl(dsEsvaluacionAmenaza, db)

        '2. Actualizar los controles asociados al estudio
        ActualizarControlesDeEstudio(dsEsvaluacionAmenaza, db)

        '3. Actualizamos todos los controles asociados a la amenaza
        ActualizarControlesPorAmenaza(dsEsvaluacionAmenaza, db)

        '4. Calculamos el riesgo residual asociado a la amenaza
        '   Al finalizar, volvemos a calcular la proteccion existente empresarial
        ActualizacionEvaluacionAmanezaPorEscenario(dsEsvaluacionAmenaza, db)

        '5. Ahora debemos evaluar la proteccion existente asociada al estudio
        'amenaza asociado, para ello actualizamos la proteccion existente del riesgo residual y para empresa
        ActualizacionProteccionExistentePorAmenaza(idEstudioAmenaza, db)
    End Sub

    ''' <summary>
    ''' Brings the scenario-control links of one threat-scenario pair in line with the rows. A
    ''' selected control gets a link inserted or its application frequency updated, and a deselected
    ''' control that has exactly one link loses that link.
    ''' </summary>
    Public Sub ActualizarFrecuanciaAplicacionControl(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que realiza la actualizacion de la tablas de
        '   tbm_estudio_escenario_amenaza_control arecuencia de aplicación
        '   de los controles asociados a una amenaza
        '========================================================================
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
        Dim dsControlEnEstudioEscenarioAmenaza As DsEstudioEscenarioAmenazaControl

        'Averiguamos el identificador del estudio a amenaza a escenario,
        '   para guardar la relación en la tabla tbm_estudio_escenario_amenaza_control
        Dim contador As Integer = 0
        Dim idControl As Integer
        Dim idFrecuenciaAplicacionControl As Integer
        Dim idEstudioAmenaza As Integer
        Dim idEstudioEscenario As Integer
        ' The threat and scenario come from row 0 only, so all rows are treated as belonging to
        ' that pair; the lookup below must return a row for it.
        idEstudioAmenaza = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza
        idEstudioEscenario = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario

        Dim idEstudioAmenazaEscenario As Integer
        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        dsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(idEstudioAmenaza, idEstudioEscenario)
        idEstudioAmenazaEscenario = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario

        '--- Validamos si tiene controles asociados
        If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).idControl <> "0" Then
            ' contador advances once per iteration, so the row read by index is always the current
            ' rowControl.
            For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida
                'Averiguamos el identificador de control 
                idControl = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).idControl
                idFrecuenciaAplicacionControl = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).idFrecuenciaAplicacion

                'validamos si existe la relacion idEstudioAmenaza, idEstudioEscenario e
                '   idControl en la tabla tbm_estudio_escenario_amenaza_control
                dsControlEnEstudioEscenarioAmenaza = daoEstudioEscenarioAmenazaControl.ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(idEstudioAmenazaEscenario, idControl, db)

                ' Rows whose seleccion is neither "True" nor "False" pass through both checks
                ' unchanged, and only the counter advances.
                If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).seleccion = "True" Then
                    Dim dsControlEsenarioAmenazaActualizado As DsEstudioEscenarioAmenazaControl
                    'Se crea el objeto que permite formalizar la relacion de idEstudioAmenaza, idEstudioEscenario e
                    '   idControl en la tabla tbm_estudio_escenario_amenaza_control
                    dsControlEsenarioAmenazaActualizado = New DsEstudioEscenarioAmenazaControl()
                    '--------Validamos la relacion en la tabla tbm_estudio_escenario_amenaza_control
                    If dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count = "0" Then
                        dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl.AddTblEstudioEscenarioAmenazaControlRow(dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl.NewTblEstudioEscenarioAmenazaControlRow)
                        dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl(0).idEstudioAmenazaEscenario = idEstudioAmenazaEscenario
                        dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl(0).idControl = idControl
                        dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl(0).idFrecuenciaAplicacion = idFrecuenciaAplicacionControl
                        daoEstudioEscenarioAmenazaControl.GuardarRelacionEscenarioAmenazaControl(dsControlEsenarioAmenazaActualizado.TblEstudioEscenarioAmenazaControl(0), db)
                    Else
                        ' The link is queried again, and the first returned row's id receives the
                        ' row's idFrecuenciaAplicacion.
                        dsControlEnEstudioEscenarioAmenaza = daoEstudioEscenarioAmenazaControl.ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(idEstudioAmenazaEscenario, idControl, db)
                        Dim idEstudioEscenarioAmenazaControl As Integer
                        idEstudioEscenarioAmenazaControl = dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl(0).idEstudioEscenarioAmenazaControl
                        idFrecuenciaAplicacionControl = rowControl.idFrecuenciaAplicacion
                        daoEstudioEscenarioAmenazaControl.ActualizarRelacionEscenarioAmenazaControl(idEstudioEscenarioAmenazaControl, idFrecuenciaAplicacionControl, db)
                    End If
                End If

                'Validamos que ya no está seleccionado el control 
                If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).seleccion = "False" Then
                    ' A deselected control is unlinked only when exactly one link exists; with two
                    ' or more links, nothing is deleted.
                    If dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count = "1" Then
                        Dim idEstudioEscenarioAmenazaControl As Integer
                        idEstudioEscenarioAmenazaControl = dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl(0).idEstudioEscenarioAmenazaControl
                        daoEstudioEscenarioAmenazaControl.EliminarRelacionEscenarioAmenazaControl(idEstudioEscenarioAmenazaControl, db)
                    End If
                End If
                contador = contador + 1
            Next
        Else 'Hay que eliminar si hay id
            ' contador2 walks the rows in step with rowControl, deleting each row's link whenever
            ' exactly one exists.
            Dim contador2 As Integer = 0
            For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida
                'Averiguamos el identificador de control 
                idControl = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador2).idControl

                'validamos si existe la relacion idEstudioAmenaza, idEstudioEscenario e
                '   idControl en la tabla tbm_estudio_escenario_amenaza_control
                dsControlEnEstudioEscenarioAmenaza = daoEstudioEscenarioAmenazaControl.ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(idEstudioAmenazaEscenario, idControl, db)

                If dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count = "1" Then
                    Dim idAmenazaEscenarioControl As Integer
                    idAmenazaEscenarioControl = dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl(0).idEstudioEscenarioAmenazaControl
                    daoEstudioEscenarioAmenazaControl.EliminarRelacionEscenarioAmenazaControl(idAmenazaEscenarioControl, db)
                End If

                contador2 = contador2 + 1

            Next
        End If
    End Sub

    ''' <summary>
    ''' For each row, a selected control is registered for the study through GestorEstudioControl. A
    ''' deselected control can have its study-control record removed when no other scenario of the
    ''' same threat still links to it. Nothing happens when row 0's idControl is "0".
    ''' </summary>
    Public Sub ActualizarControlesDeEstudio(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que realiza la actualizacion de las tablas:
        '   tbm_estudio_control
        '   tbm_estudio_escenario_amenaza_control
        '========================================================================
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim daoEstudioControl As IDaoEstudioControl
        Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
        daoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
        Dim gestorEstudioControl As GestorEstudioControl = GestorEstudioControl.getInstance()
        Dim dsControlEnEstudioEscenarioAmenaza As DsEstudioEscenarioAmenazaControl
        'Averiguamos el identificador del estudio de los escenarios asociados a la amenaza
        '   para guardar la relación en la tabla tbm_estudio_control
        Dim contador As Integer = 0
        Dim idEstudio As Integer
        Dim idControl As Integer

        Dim idEstudioAmenaza As Integer
        Dim idEstudioEscenario As Integer
        Dim idUsuario As Integer
        idEstudioAmenaza = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza
        idEstudioEscenario = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario
        ' The user id from row 0 is passed to every GuardarEstudioControl call below.
        idUsuario = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idUsuario

        Dim dsEstudioEscenariosAsociados As DsEstudioAmenazaEscenario

        If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).idControl <> "0" Then
            ' Lists all scenarios linked to the threat. The study id is taken from the first of
            ' them, so this list must not be empty.
            dsEstudioEscenariosAsociados = daoEstudioAmenazaEscenario.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(idEstudioAmenaza)
            idEstudio = dsEstudioEscenariosAsociados.TblEstudioAmenazaEscenario(0).idEstudio
            For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida

                Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
                Dim idEstudioAmenazaEscenario As Integer

                ' Every row uses the same threat-scenario pair, so this lookup returns the same id
                ' on each iteration.
                dsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(idEstudioAmenaza, idEstudioEscenario)
                idEstudioAmenazaEscenario = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario

                idControl = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).idControl

                'validamos si existe la relacion idEstudioAmenazaEscenario e
                '   idControl en la tabla tbm_estudio_escenario_amenaza_control
                dsControlEnEstudioEscenarioAmenaza = daoEstudioEscenarioAmenazaControl.ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(idEstudioAmenazaEscenario, idControl, db)

                'Validamos si existe el control seleccionado asociado al estudio primero
                '   si no, lo debemos agregar
                If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).seleccion = "True" Then
                    '--------Validamos la relacion en la tabla tbm_estudio_control
                    gestorEstudioControl.GuardarEstudioControl(idEstudio, idControl, idUsuario, db)
                End If

                'Validamos que ya no está seleccionado el control
                If dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(contador).seleccion = "False" Then
                    ' For a deselected control, each scenario of the threat is checked for a link
                    ' to the same control; contador3 indexes the scenario row matching
                    ' rowEscenariosAsociados.
                    Dim contador3 As Integer = 0
                    Dim contadorRestante As Integer = 0

                    Dim dsControlesAsociados As New DsEstudioEscenarioAmenazaControl()
                    Dim dsEstudioControlPorEstudioEscenario As DsEstudioEscenarioAmenazaControl
                    For Each rowEscenariosAsociados As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioEscenariosAsociados.TblEstudioAmenazaEscenario
                        Dim idEstudioAmenazaEscenarioTemp As Integer

                        idEstudioAmenazaEscenarioTemp = dsEstudioEscenariosAsociados.TblEstudioAmenazaEscenario(contador3).idEstudioAmenazaEscenario

                        dsEstudioControlPorEstudioEscenario = gestorEstudioControl.ObtenerControlesAsociadosAIdEstudioAmenazaEscenario(idEstudioAmenazaEscenarioTemp, db)

                        For Each rowEstudioEscenarioControl As DsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControlRow In dsEstudioControlPorEstudioEscenario.TblEstudioEscenarioAmenazaControl
                            ' A match in the current scenario is ignored, so only other scenarios
                            ' count. Each match appends a row, and only the table's row count is
                            ' read afterwards; writing into row 0 each time does not change that
                            ' count.
                            If idControl = rowEstudioEscenarioControl.idControl And idEstudioAmenazaEscenario <> idEstudioAmenazaEscenarioTemp Then
                                dsControlesAsociados.TblEstudioEscenarioAmenazaControl.AddTblEstudioEscenarioAmenazaControlRow(dsControlesAsociados.TblEstudioEscenarioAmenazaControl.NewTblEstudioEscenarioAmenazaControlRow)
                                dsControlesAsociados.TblEstudioEscenarioAmenazaControl(0).idEstudioAmenazaEscenario = rowEstudioEscenarioControl.idEstudioAmenazaEscenario
                            End If
                        Next
                        contador3 = contador3 + 1
                    Next

                    ' The study-control record is deleted only when no other scenario uses the
                    ' control and the current scenario's link query returned more than one row.
                    If dsControlesAsociados.TblEstudioEscenarioAmenazaControl.Count = 0 Then
                        'El numero de de registros restantes puede mas de uno
                        If dsControlEnEstudioEscenarioAmenaza.TblEstudioEscenarioAmenazaControl.Count > 1 Then
                            daoEstudioControl.EliminarEstudioControlPorIdEstudioAndIdControl(idEstudio, idControl, db)
                        End If
                    End If
                End If

                contador = contador + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sends the seleccion value of every input row, whether True or False, to the per-threat
    ''' control table, keyed by the row's idEstudioAmenazaControl.
    ''' </summary>
    Public Sub ActualizarControlesPorAmenaza(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que realiza la actualizacion de los controles
        '   seleccionados por amenaza
        '========================================================================
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        'Actualizamos todos los controles que fueron seleccionados y los
        '   que se desactivaron por el usuario para la evaluación
        Dim dsEstudioAmenazaControl As DsEstudioAmenazaControl = New DsEstudioAmenazaControl()
        For Each rowControl As DsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecidaRow In dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida
            ' A row is appended on each pass, but row 0 is always the one filled and passed, so
            ' each DAO call carries the current input row's values.
            dsEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow)
            dsEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenazaControl = rowControl.idEstudioAmenazaControl
            dsEstudioAmenazaControl.TblEstudioAmenazaControl(0).seleccion = rowControl.seleccion
            daoEstudioAmenazaControl.ActualizarSeleccionDeControlesPorAmenaza(dsEstudioAmenazaControl.TblEstudioAmenazaControl(0), db)
        Next
    End Sub

    ''' <summary>
    ''' Filters and scores the rows, then saves the resulting evaluation for the threat and
    ''' scenario. When tieneControl is false, it also removes every control link of that scenario.
    ''' </summary>
    Public Sub ActualizacionEvaluacionAmanezaPorEscenario(ByVal dsEsvaluacionAmenaza As DsEvaluacionProteccionOfrecida, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que realiza la actualización de la evaluación 
        '   de protección ofrecida por amenaza
        '========================================================================
        Dim daoEvalProteccionOfrecida As IDaoEvaluacionProteccionOfrecida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEvaluacionProteccionOfrecida)
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
        Dim dsElementosParaEvaluacion
        Dim dsResultadoEvaluacion As DsEvaluacionProteccionOfrecida

        Dim idEstudioAmenaza As Integer = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza
        Dim idEstudioEscenario As Integer = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario
        ' tieneControl is read from row 0 only; it is both saved with the result and used to
        ' decide the cleanup below.
        Dim tieneControlSeleccionado As Boolean = dsEsvaluacionAmenaza.TblEvaluacionProteccionOfrecida(0).tieneControl

        ' Because rows with idControl "0" pass this filter even when unselected, a table holding
        ' such a row never hands EvaluarAmenaza an empty set.
        dsElementosParaEvaluacion = DefinirElementosParaEvaluacion(dsEsvaluacionAmenaza)

        'Calculamos el nivel de riesgo residual
        dsResultadoEvaluacion = EvaluarAmenaza(dsElementosParaEvaluacion)
        ' EvaluarAmenaza does not fill these fields, so they are copied onto its result row before
        ' saving.
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEstudioAmenaza = idEstudioAmenaza
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).idEstudioEscenario = idEstudioEscenario
        dsResultadoEvaluacion.TblEvaluacionProteccionOfrecida(0).tieneControl = tieneControlSeleccionado
        'Guardamos la evaluación
        daoEvalProteccionOfrecida.GuardarEvaluacionAmenaza(dsResultadoEvaluacion, db)


        ' This cleanup runs after step one of the save path, so it removes every link of the
        ' scenario, including any that step one has just written.
        If tieneControlSeleccionado = False Then
            '-----Obtenemos el id de estudio amenaza escenario
            Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
            ' This lookup is the variant that goes through db, unlike the pair lookups in the
            ' earlier steps.
            dsEstudioAmenazaEscenario = daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenarioConDb(idEstudioAmenaza, idEstudioEscenario, db)
            Dim idEstudioAmenazaEscenario As Integer = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario

            '-------Eliminamos todos los controles asociados al escenario
            '   porque ya no hay controles asociados
            daoEstudioEscenarioAmenazaControl.EliminarRelacionAmenazaControlEnEscenario(idEstudioAmenazaEscenario, db)
        End If
    End Sub

    ''' <summary>
    ''' Reads the existing protection and residual risk for the threat through db and writes the
    ''' first returned row back to the threat record; the query must return at least one row.
    ''' </summary>
    Public Sub ActualizacionProteccionExistentePorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
        '========================================================================
        'Descripción: Metodo que realiza la actualización de la protección 
        '   existente asociada al riesgo residual y a nivel empresarial
        'Parámetros:
        ' 1. idEstudioAmenaza: Identificador del estudio a amenaza
        '========================================================================
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        daoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        Dim dsEvaluacionProteccionOfrecida As New DsEvaluacionProteccionOfrecida()
        dsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(dsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow)

        '---Averiguamos la protección existente asociada al estudio a amenaza
        '   para poder ser actualizada en la tabla tbm_estudio_amenaza
        dsEvaluacionProteccionOfrecida = daoEstudioAmenazaEscenario.ConsultarProteccionExistenteAndRiesgoResidualPorEstudioAmenaza(idEstudioAmenaza, db)
        '---- Actualizamos la proteccion existente asociada al estudio a amenaza
        '   para poder ser actualizada en la tabla tbm_estudio_amenaza
        daoEstudioAmenaza.ActualizarProteccionExistenteAndRiesgoResidualEstudioAmenaza(dsEvaluacionProteccionOfrecida.TblEvaluacionProteccionOfrecida(0), db)
    End Sub
End Class
End Namespace
