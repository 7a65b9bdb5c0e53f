' Handles business operations on risk-management studies. It creates or updates a study while
' enforcing name uniqueness and starting its state machine, forwards several reads to the study
' data access object, deletes a study under guard checks, and runs a table-driven cascading
' delete. GuardarEstudio and EliminarEstudio each open their own transaction on an IDataBase from
' the locator, roll back and rethrow on any exception, and close the handle in Finally.
' EliminacionEnCascada works instead on an IDataBase supplied by the caller and leaves transaction
' control to that caller. All data access goes through LocalizadorAccesoDatos services, and
' callers use the class as a single lazily created instance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorSGR
    Public Class GestorEstudio
        'total encapsulado
        Shared instance As GestorEstudio = Nothing
        Private Sub New()
        End Sub
        ''' <summary>
        ''' Creates the instance on the first call and returns that same object afterwards.
        ''' </summary>
        Public Shared Function getInstance() As GestorEstudio
            If IsNothing(instance) Then
                instance = New GestorEstudio
            End If
            Return instance
        End Function
#Region "Verificar"
        ''' <summary>
        ''' Saves the study in the first row and returns the id that the data access object reports.
        ''' Before any write, it throws ExceptionLogicaNegocio if another study of the same company
        ''' already has this name.
        ''' </summary>
        Public Function GuardarEstudio(ByVal estudio As DsEstudio)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim daoProcesoEmpresa As IDaoProcesoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProcesoEmpresa)
            Dim objProceso As DsProcesoEmpresa

            Dim estudioReturn As DsEstudio = daoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudioParavalidarNombre(estudio.TblEstudio.Item(0).idEmpresa, estudio.TblEstudio.Item(0).nombreEstudio) 'VALIDAR EL NOMBRE DEL ESTUDIO
            ' The name lookup can return the study being saved, so the id comparison lets a study
            ' keep its own name when it is saved again.
            If estudioReturn.TblEstudio.Count > 0 AndAlso estudioReturn.TblEstudio.Item(0).idEstudio <> estudio.TblEstudio.Item(0).idEstudio Then
                Dim exception As New ExceptionLogicaNegocio
                Dim Mierror As ErrorLogicaNegocio
                Mierror = New ErrorLogicaNegocio
                Mierror.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEstudioRepetido, estudio.TblEstudio.Item(0).nombreEstudio)
                exception.agregarError(Mierror)
                Throw exception
            End If

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim idEstudioCreado As Integer
            ' This is decided before saving, because after GuardarEstudio the row may carry an id;
            ' a null or non-positive id means the study is new.
            Dim esNuevo As Boolean = estudio.TblEstudio(0).IsidEstudioNull OrElse estudio.TblEstudio(0).idEstudio <= 0
            Try
                db.BeginTran()

                ' For an Integer, Nothing equals 0, so this runs only when a process is set. The
                ' study then takes that process's macroprocess type before it is saved, and the
                ' process lookup must return at least one row.
                If (estudio.TblEstudio.Item(0).idProcesoEmpresa <> Nothing) Then
                    Dim id As Integer = estudio.TblEstudio.Item(0).idProcesoEmpresa
                    objProceso = daoProcesoEmpresa.ConsultarProcesoPorIdProcesoEmpresa(id)
                    Dim idTipoMacroProces As Integer = objProceso.TblProcesoEmpresa.Item(0).idTipoMacroproceso
                    estudio.TblEstudio.Item(0).idTipoMacroproceso = idTipoMacroProces

                End If


                idEstudioCreado = daoEstudio.GuardarEstudio(estudio, db)

                ' Every save, whether new or an update, marks the study as not finished.
                daoEstudio.ActualizarEstudioTerminado(idEstudioCreado, False, db)
                ' A new study starts its methodology case in the same transaction.
                If esNuevo Then ProcesadorMaquinaDeEstados.CrearInstancia(idEstudioCreado, "MetodologiaSistemaGestionDeRiesgos", db)

                ' Nothing is committed before this point, so a failure in any earlier step,
                ' including creating the state-machine instance, undoes the save as well.
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
            Return idEstudioCreado
        End Function
        Public Function ConsultarEstudios(ByVal idEmpresa As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudioPorIdEmpresa(idEmpresa)
        End Function
        Public Function ConsultarEstudioParaCreacion(ByVal idEstudio As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudioParaCreacion(idEstudio)
        End Function
        Public Function ConsultarEstudioPoridEstudio(ByVal idEstudio As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudioPoridEstudio(idEstudio)
        End Function
        ''' <summary>
        ''' Uses the same data access query as ConsultarEstudioPoridEmpresaAndnombreEstudio below.
        ''' </summary>
        Public Function BuscarEstudioPorNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

            Return daoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudio(idEmpresa, nombreEstudio)
        End Function

        Public Function ConsultarEstudioPoridEmpresaAndnombreEstudio(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudioPoridEmpresaAndnombreEstudio(idEmpresa, nombreEstudio)
        End Function

        Public Function ConsultarEstudioPoridMacroproceso(ByVal idMacroproceso As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudioPoridMacroproceso(idMacroproceso)
        End Function

        ''' <summary>
        ''' Deletes a study only when both usage counts are zero. ContarEstudioEnAplicacion is
        ''' checked first, then ContarEstudioEnProceso, and either count being positive throws the
        ''' same EstudioTieneCaracterizacion message formatted with the id.
        ''' </summary>
        Public Sub EliminarEstudio(ByVal id As Integer)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Dim resultado As Integer = daoEstudio.ContarEstudioEnAplicacion(id)
            If resultado > 0 Then
                Dim exception As New ExceptionLogicaNegocio
                Dim Mierror As ErrorLogicaNegocio
                Mierror = New ErrorLogicaNegocio
                Mierror.Descripcion = String.Format(My.Resources.DescripcionErrores.EstudioTieneCaracterizacion, id)
                exception.agregarError(Mierror)
                Throw exception
            Else
                resultado = daoEstudio.ContarEstudioEnProceso(id)
                If resultado > 0 Then
                    Dim exception As New ExceptionLogicaNegocio
                    Dim Mierror As ErrorLogicaNegocio
                    Mierror = New ErrorLogicaNegocio
                    Mierror.Descripcion = String.Format(My.Resources.DescripcionErrores.EstudioTieneCaracterizacion, id)
                    exception.agregarError(Mierror)
                    Throw exception
                Else
                    ' The delete itself runs in its own transaction and is rolled back if it
                    ' throws.
                    Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
                    Try
                        db.BeginTran()
                        daoEstudio.EliminarEstudio(id, db)
                        db.CommitTran()
                    Catch ex As Exception
                        db.RollbackTran()
                        Throw ex
                    Finally
                        db.Close()
                    End Try
                End If
            End If
        End Sub

        ''' <summary>
        ''' Writes directly through the data access object, with no transaction of its own.
        ''' </summary>
        Public Sub AdicionarNumeroParticipante(ByVal idEstudio As Integer, ByVal numeroParticipante As Integer)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            daoEstudio.AdicionarNumeroParticipante(idEstudio, numeroParticipante)
        End Sub

        Public Function ConsultarEstudiosParaEvaluador(ByVal idArea As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudiosParaEvaluador(idArea)
        End Function

        Public Function ConsultarEstudiosPorUsuario(ByVal idUsuario As Integer) As DsEstudio
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            Return daoEstudio.ConsultarEstudiosPorUsuario(idUsuario)
        End Function

        ''' <summary>
        ''' Deletes rows matching columna = criterioEliminacion from nombreTabla and from up to
        ''' three levels of tables that ConsultarTablasEliminacionCascada lists beneath it, deepest
        ''' level first, so that dependent rows go before the rows they hang from. Every call shares
        ''' db, and no transaction is begun, committed or rolled back here, so the caller must own
        ''' it. Exceptions are rethrown unchanged.
        ''' </summary>
        Public Sub EliminacionEnCascada(ByVal nombreTabla As String, ByVal columna As String, ByVal criterioEliminacion As String, ByVal db As IDataBase)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

            Try

                ' First level: the tables listed for the root table.
                Dim dsTablaPrimeraFila As DsTablasEliminacionCascada = daoEstudio.ConsultarTablasEliminacionCascada(nombreTabla, db)

                For Each filaTablaPrimeraFila As DsTablasEliminacionCascada.TblTablasEliminacionCascadaRow In dsTablaPrimeraFila.TblTablasEliminacionCascada

                    ' Second level: the tables listed for this first-level table.
                    Dim dsTablaSegundaFila As DsTablasEliminacionCascada = daoEstudio.ConsultarTablasEliminacionCascada(filaTablaPrimeraFila.nombreTabla, db)

                    ' A first-level table's listed dependents are cleared first; the table itself is
                    ' then deleted by columna and the criterion.
                    If dsTablaSegundaFila.TblTablasEliminacionCascada.Count > 0 Then

                        For Each filaTablaSegundaFila As DsTablasEliminacionCascada.TblTablasEliminacionCascadaRow In dsTablaSegundaFila.TblTablasEliminacionCascada

                            ' A second-level table that has columna can be deleted by the
                            ' criterion directly; one that lacks it is reached through the keys of
                            ' the first-level table.
                            Dim dsExistenciaColumnaTercerNivel As DsTablasEliminacionCascada = daoEstudio.ConsultarExistenciaColumnaEnTabla(filaTablaSegundaFila.nombreTabla, columna, db)

                            If dsExistenciaColumnaTercerNivel.TblTablasEliminacionCascada.Count = 0 Then

                                Dim dsTablaTerceraFila As DsTablasEliminacionCascada = daoEstudio.ConsultarTablasEliminacionCascada(filaTablaSegundaFila.nombreTabla, db)

                                Dim contadorTablasTerceraFila As Integer = 0

                                For Each filaTablaTerceraFila As DsTablasEliminacionCascada.TblTablasEliminacionCascadaRow In dsTablaTerceraFila.TblTablasEliminacionCascada

                                    ' Reset for each third-level table, so that the counter
                                    ' indexes the same row the inner loop is visiting.
                                    contadorTablasTerceraFila = 0

                                    ' The primary key name of the second-level table is the column
                                    ' passed for deleting from the third-level table.
                                    Dim nombreClavePrimaria As String = daoEstudio.ConsultarNombreClavePrimaria(filaTablaSegundaFila.nombreTabla, db)

                                    ' Fetches the rows of the first-level table that match the
                                    ' criterion; column index 1 of each row supplies a key value.
                                    ' For example, with root T, first-level A, second-level B
                                    ' lacking columna and third-level C, a matching A row holding
                                    ' 42 in column 1 leads to a delete on C with B's primary key
                                    ' name and "42".
                                    Dim dsIdentificadoresTerceraFila As DsTablasEliminacionCascada = daoEstudio.ConsultarIdentidicadoresTablasNietas(filaTablaPrimeraFila.nombreTabla, columna, criterioEliminacion, db)

                                    For Each filaIdentidicadoresTablasNietas As DsTablasEliminacionCascada.TblTablasEliminacionCascadaRow In dsIdentificadoresTerceraFila.TblTablasEliminacionCascada

                                        Dim columnaNombre As DataColumn = dsIdentificadoresTerceraFila.TblTablasEliminacionCascada.Columns.Item(1)
                                        Dim nombreColumna As String = columnaNombre.ColumnName

                                        Dim filaActualTablaTerceraFila As DataRow = dsIdentificadoresTerceraFila.TblTablasEliminacionCascada.Rows.Item(contadorTablasTerceraFila)
                                        Dim valor As Object = filaActualTablaTerceraFila.Item(1).ToString

                                        daoEstudio.EliminacionEnCascada(filaTablaTerceraFila.nombreTabla, nombreClavePrimaria, CStr(valor), db)

                                        contadorTablasTerceraFila = contadorTablasTerceraFila + 1

                                    Next

                                Next

                            Else
                                ' The second-level table has columna, so its rows are deleted by
                                ' the same criterion as the root.
                                daoEstudio.EliminacionEnCascada(filaTablaSegundaFila.nombreTabla, columna, criterioEliminacion, db)
                            End If


                        Next

                    End If
                    ' Each first-level table is deleted only after the levels beneath it, and the
                    ' root table is deleted last of all.
                    daoEstudio.EliminacionEnCascada(filaTablaPrimeraFila.nombreTabla, columna, criterioEliminacion, db)

                Next
                daoEstudio.EliminacionEnCascada(nombreTabla, columna, criterioEliminacion, db)

            Catch ex As Exception
                Throw ex
            Finally

            End Try

        End Sub


#End Region
    End Class
End Namespace
