Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Namespace GestorBCP
    ''' <summary>
    ''' Clase q gestioniza los servicios de negocio relacionados las acciones de mejoramiento
    ''' </summary>
    Public Class GestorAccionMejoramientoBcp

        ''' <summary>
        ''' Holds the one shared instance; it stays Nothing until the first getInstance call creates
        ''' it.
        ''' </summary>
        Private Shared instance As GestorAccionMejoramientoBcp = Nothing

        ''' <summary>
        ''' Private, so the only way to get a manager is through getInstance.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Metodo que obtiene la instancia del GestorAccionMejoramiento
        ''' </summary>
        ''' <returns>Retorna la instancia del GestorAccionMejoramiento</returns>
        Public Shared Function getInstance() As GestorAccionMejoramientoBcp
            ' Created on the first call; every later call returns that same object.
            If (IsNothing(instance)) Then
                instance = New GestorAccionMejoramientoBcp
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Metodo que consulta las acciones de mejoramiento asociadas a la actividad
        ''' </summary>
        ''' <param name="idPlanMejoramientoBcp">Identificador de la actividad</param>
        ''' <returns>La tabla con las acciones de mejoramiento encontradas</returns>
        Public Function ConsultarAccionesDeMejoramientoAsociadasActividad(ByVal idPlanMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorActividad(idPlanMejoramientoBcp)
        End Function

        ''' <summary>
        ''' Metodo que consulta los datos de la accion de mejoramiento a aprtir del identificador
        ''' </summary>
        ''' <param name="idAccionMejoramientoBcp">Identificador de la accion</param>
        ''' <returns>La tabla con los datos de la accion</returns>
        Public Function ConsultaAccionMejoramientoBcpPorId(ByVal idAccionMejoramientoBcp As Integer) As DsAccionMejoramientoBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultaAccionMejoramientoBcpPorId(idAccionMejoramientoBcp)
        End Function

        ''' <summary>
        ''' Metodo que guarda la accion de mejoramiento
        ''' </summary>
        ''' <param name="accionMejoramiento">La accion de mejoramiento a guardar</param>
        Public Function GuardarAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp)
            ' The database service is resolved here, before the duplicate check. The transaction
            ' still only starts once the check passes.
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            'validaciones adicionales

            'Debe ser única la accion para una actividad
            Dim dsValidacion As DsAccionMejoramientoBcp = daoAccionMejoramiento.ConsultarAccionPorDescripcionAndActividadParaGuardarAccionMejoramiento(accionMejoramiento.TblAccionMejoramientoBcp(0).idPlanMejoramientoBcp, accionMejoramiento.TblAccionMejoramientoBcp(0).descripcionAccion)
            ' Uniqueness is per idPlanMejoramientoBcp, so the same description may exist under
            ' another plan. A match with the same action id is the action being edited and is
            ' accepted. Only the first row of each dataset is compared.
            If (dsValidacion.TblAccionMejoramientoBcp.Count > 0 AndAlso dsValidacion.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp <> accionMejoramiento.TblAccionMejoramientoBcp(0).idAccionMejoramientoBcp) Then
                Dim exc As ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                Dim err As ErrorLogicaNegocio = New ErrorLogicaNegocio

                err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAccionBcpRepetida, accionMejoramiento.TblAccionMejoramientoBcp(0).descripcionAccion)

                exc.agregarError(err)

                ' Thrown outside the Try, so no transaction has begun and nothing is rolled back.
                Throw exc
            End If

            Try
                db.BeginTran()

                Dim idAccionMejoramiento As Integer = daoAccionMejoramiento.GuardarAccionMejoramientoBcp(accionMejoramiento, db)

                db.CommitTran()
                ' Declared without a return type, so the id comes back as Object. Finally closes
                ' the connection after the commit.
                Return idAccionMejoramiento
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        End Function

        ''' <summary>
        ''' Metodo que consulta los motivos de incumplimiento asociados a la actividad a partir de un monitoreo
        ''' </summary>
        ''' <param name="idPlanMejoramientoBcp">Identificador de la actividad</param>
        ''' <param name="idMonitoreoBcp">Identificador del monitoreo </param>
        ''' <returns>La tabla con los motivos registrados</returns>
        Public Function ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(ByVal idPlanMejoramientoBcp As Integer, ByVal idMonitoreoBcp As Integer) As DsMotivoIncumplimientoBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultarMotivosIncumplimientoPorActividadEnMonitoreoActual(idPlanMejoramientoBcp, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' Metodo que consulta todas las acciones de mejoramiento de los planes de la empresa 
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idMonitoreoBcp">identificador del monitoreo</param>
        ''' <returns> las acciones de mejoramiento</returns>
        Public Function ConsultarAccionesDeMejoramientoPorEmpresa(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultarAccionesDeMejoramientoPorEmpresa(idEmpresa, idMonitoreoBcp)
        End Function

        ''' <summary>
        ''' metodo que consulta las alertas asociadas a una accion de mejoramiento
        ''' </summary>
        ''' <param name="idAccionMejoramientoBcp"> identificador de la accion de mejoramiento</param>
        ''' <returns>Las alertas asociadas</returns>
        Public Function ConsultarAlertasAsociadasAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer) As DsRecordatorioBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultarAlertasAsociadasAccionMejoramiento(idAccionMejoramientoBcp)
        End Function

        ''' <summary>
        ''' Metodo que guarda la planeacion de seguimiento en la accion de mejoramiento y si se indica crear una alerta
        ''' </summary>
        ''' <param name="accionMejoramiento"> la accion de mejoramiento a guardar</param>
        Public Sub GuardarPlaneacionSeguimientoAccionMejoramientoBcp(ByVal accionMejoramiento As DsAccionMejoramientoBcp)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim daoRecordatorio As IDaoRecordatorioBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRecordatorioBcp)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The planning save and the optional reminder share this one transaction. If creating
            ' the reminder or linking either staff member fails, the planning change is rolled
            ' back too.
            Try
                db.BeginTran()

                ' Se guarda la planeacion  de seguimiento
                daoAccionMejoramiento.GuardarPlaneacionSeguimientoAccionMejoramientoBcp(accionMejoramiento, db)

                ' Si se debe crear una alerta, se crea
                If (accionMejoramiento.TblAccionMejoramientoBcp(0).crearRecordatorio) Then
                    ' The reminder uses the action id already present in the input row. The action
                    ' must therefore be stored beforehand, because this method does not create
                    ' one.
                    Dim dsRecordatorio As DsRecordatorioBcp = New DsRecordatorioBcp
                    dsRecordatorio.TblRecordatorioBcp.AddTblRecordatorioBcpRow(dsRecordatorio.TblRecordatorioBcp.NewTblRecordatorioBcpRow)
                    ' Zero is sent as the id before saving. The DAO returns the id that is then
                    ' used for the staff links.
                    dsRecordatorio.TblRecordatorioBcp(0).idAlertaBcp = 0
                    dsRecordatorio.TblRecordatorioBcp(0).idAccionMejoramientoBcp = accionMejoramiento.TblAccionMejoramientoBcp.Item(0).idAccionMejoramientoBcp
                    dsRecordatorio.TblRecordatorioBcp(0).asuntoAlerta = String.Format(My.Resources.DescripcionErrores.AsuntoRecordatorio)
                    dsRecordatorio.TblRecordatorioBcp(0).mensajeAlerta = String.Format(My.Resources.DescripcionErrores.MensajeRecordatorio, accionMejoramiento.TblAccionMejoramientoBcp(0).descripcionAccion)
                    ' The reminder falls seven days before the follow-up date; a follow-up on the
                    ' 20th gives a reminder on the 13th. DateAdd rolls back into the previous
                    ' month when needed.
                    dsRecordatorio.TblRecordatorioBcp(0).fechaAlerta = DateAdd("d", -7, accionMejoramiento.TblAccionMejoramientoBcp.Item(0).fechaSeguimiento)

                    ' Stored as not yet sent.
                    dsRecordatorio.TblRecordatorioBcp(0).enviada = False

                    ' The id returned here, not the zero set above, is the one used to link staff.
                    Dim idRecordatorio As Integer = daoRecordatorio.GuardarRecordatorioBcp(dsRecordatorio, db)
                    ' Both the supervisor and the executor are linked to the same reminder, in
                    ' this order and in the same transaction.
                    daoRecordatorio.GuardarFuncionarioAlertado(idRecordatorio, accionMejoramiento.TblAccionMejoramientoBcp.Item(0).idFuncionarioSupervisor, db)
                    daoRecordatorio.GuardarFuncionarioAlertado(idRecordatorio, accionMejoramiento.TblAccionMejoramientoBcp.Item(0).idFuncionarioEjecutor, db)
                End If

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Metodo que actualiza el estado de una accion de mejoramiento
        ''' </summary>
        ''' <param name="idAccionMejoramientoBcp">identificador de la accion de mejoramiento</param>
        ''' <param name="idEstadoAccion">identificadro del nuevo estado</param>
        ''' <param name="comentario">comentarios sobre el nuevo estado</param>
        Public Sub GuardarEstadoDeAccionMejoramiento(ByVal idAccionMejoramientoBcp As Integer, ByVal idEstadoAccion As Integer, ByVal comentario As String)
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Dim daoEstadoRecomendacion As IDaoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Try
                db.BeginTran()

                ' The state lookup runs inside the transaction. An empty result makes Item(0)
                ' throw, which rolls back before anything is changed.
                Dim dsEstadoRecomendacion As DsEstadoRecomendacion = daoEstadoRecomendacion.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccion)

                ' Si el estado es cumplida, la accion ya no debe estar relacionada a ninguna razón de incumplimiento
                ' en caso de que esto pase
                Dim tipoRecomendacion As Integer = dsEstadoRecomendacion.TblEstadoRecomendacion.Item(0).valorRecomendacion
                ' The comparison is against the state's valorRecomendacion, not against
                ' idEstadoAccion itself.
                If (tipoRecomendacion = 5) Then
                    ' The motive links are removed before the state is updated, so both changes
                    ' commit or roll back together.
                    daoAccionMejoramiento.EliminarRelacionAccionConMotivosEstado(idAccionMejoramientoBcp, db)
                End If

                daoAccionMejoramiento.ActualizarEstadoAccionAndComentario(idAccionMejoramientoBcp, idEstadoAccion, comentario, db)

                db.CommitTran()

            Catch ex As Exception
                ' Any failure in the lookup, removal or update undoes all of them, and the
                ' exception is raised again to the caller.
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        End Sub

        ''' <summary>
        ''' metodo que consulta las acciones de meoramiento de el monitoreo anterior
        ''' </summary>
        ''' <param name="idMonitoreoBcp">identificador del monitoreo</param>
        ''' <returns>las acciones de mejoramiento</returns>
        Public Function ConsultarAccionesMejDeMonitoreoAnterior(ByVal idMonitoreoBcp As Integer) As DsAccionMejoramientoBcp
            Dim daoAccionMejoramiento As IDaoAccionMejoramientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp)
            Return daoAccionMejoramiento.ConsultarAccionesMejDeMonitoreoAnterior(idMonitoreoBcp)
        End Function
    End Class
End Namespace
