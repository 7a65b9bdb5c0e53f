' Business logic for treatment actions and their alerts in the risk-management module. Each public
' method gets its data-access services from LocalizadorAccesoDatos, sometimes first checks for
' duplicates through IDaoAccionTratamiento, and then hands the read or write to that DAO. The
' multi-step writes run inside a transaction on an IDataBase service and pass that same connection
' to each DAO call. They commit on success, roll back and rethrow on an exception, and close the
' connection in Finally. Validation failures throw ExceptionLogicaNegocio carrying one
' ErrorLogicaNegocio whose message comes from resources, and this always happens before any
' transaction opens. Saving an action also reopens its study and, for plan types 4 and 7, moves a
' state-machine step to EnProceso.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados

Namespace GestorSGR
''' <summary>
''' Callers reach the class only through getInstance, because the constructor is private. Apart from
''' the shared instance it keeps no state: every method looks up its DAO and database services again
''' on each call.
''' </summary>
Public Class GestorAccionTratamiento

    ''' <summary>
    ''' Holds the single instance. It is Nothing until the first getInstance call creates it, and
    ''' later calls reuse that object.
    ''' </summary>
    Private Shared instance As GestorAccionTratamiento = Nothing

    ' constructor de la clase
    Private Sub New()
    End Sub

    'Retorna la instancia unica del gestor accion de tratamiento

    Public Shared Function getInstance() As GestorAccionTratamiento
        If IsNothing(instance) Then
            instance = New GestorAccionTratamiento
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Returns the DAO's result typed as a plain DataSet. EliminarAccionTratamiento makes the same
    ''' DAO call and reads the result as a DsAccionTratamiento.
    ''' </summary>
    Public Function ConsultarAccionTratamiento(ByVal idAccionTratamiento As Integer) As DataSet
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAccionTratamiento(idAccionTratamiento)
    End Function

    Public Sub EliminarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        Dim dsAccion As DsAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        dsAccion = daoAccionTratamiento.ConsultarAccionTratamiento(idAccionTratamiento)
        Dim exComplex As ExceptionLogicaNegocio
        Dim error1 As ErrorLogicaNegocio
        ' An action can be deleted only while it has no commitment date. If the first row returned
        ' has fechaCompromiso set, the call throws before any transaction opens. The lookup must
        ' return at least one row, because row 0 is indexed directly.
        If Not dsAccion.TblAccionTratamiento(0).IsfechaCompromisoNull() Then
            exComplex = New ExceptionLogicaNegocio
            error1 = New ErrorLogicaNegocio
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEliminarAccion)
            exComplex.agregarError(error1)
            Throw exComplex
        End If
        Try
            ' The delete runs inside a transaction on the same IDataBase that is passed to the
            ' DAO, so a failure can be rolled back below.
            dataBase.BeginTran()
            daoAccionTratamiento.EliminarAccionTratamiento(idAccionTratamiento, dataBase)

            dataBase.CommitTran()

        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            ' Finally closes the connection on both paths: after the commit, and after the
            ' rollback once the exception is rethrown.
            dataBase.Close()
        End Try
    End Sub

    Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
    End Function

    Public Sub GuardarManejabilidadRiesgoDeAmenaza(ByVal dsManejabilidadRiesgo As DsPlanMejoramientoAmenaza)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            dataBase.BeginTran()
            ' Every row of the plan table is updated in one transaction. If any row fails, the
            ' updates already made for earlier rows are rolled back too. An empty table commits a
            ' transaction with no changes.
            For Each dr As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In dsManejabilidadRiesgo.TblPlanMejoramientoAmenaza

                daoAccionTratamiento.ActualizarManejoRiesgoEnPlanMejoramientoAmenaza(dr, dataBase)

            Next

            dataBase.CommitTran()

        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    Public Function ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)
    End Function
    Public Sub GuardarComentarioYEstadoAT(ByVal accionTratamiento As DsAccionTratamiento)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        ' No IDataBase is obtained or passed here, so this layer opens no transaction around the
        ' save. The same holds for GuardarEstadoAccionTratamiento below.
        daoAccionTratamiento.GuardarComentarioYEstadoAT(accionTratamiento)
    End Sub
    Public Function ConsultarMotivosPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarMotivosPorIdAccionTratamiento(idAccionTratamiento)
    End Function
    Public Sub GuardarEstadoAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstadoAccion As Integer)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        daoAccionTratamiento.GuardarEstadoAccionTratamiento(idAccionTratamiento, idEstadoAccion)
    End Sub

    ''' <summary>
    ''' Declared without an As clause, so callers receive the new or saved action id as Object. Only
    ''' row 0 of the input dataset is read or checked by this layer.
    ''' </summary>
    Public Function GuardarAccionTratamiento(ByVal tipoPlan As Integer, ByVal accionTratamiento As DsAccionTratamiento)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim daoEstudio As IDaoEstudio
        Dim dataBase As IDataBase
        Dim idAccionTratamiento As Integer
        Dim dsAccionTratamiento As DsAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        daoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The duplicate check looks for an existing action in the same threat improvement plan
        ' that has the same description. It runs before the transaction, on its own DAO call.
        dsAccionTratamiento = daoAccionTratamiento.ConsultarAccionTratamientoPorDescripcionAccionAndidPlanMejoramientoAmenaza(accionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza, accionTratamiento.TblAccionTratamiento(0).descripcionAccion)

        ' The check rejects a match only when it belongs to a different action. Example: saving id
        ' 0 with description X when action 12 already has X gives 12 <> 0, so it throws. Re-saving
        ' action 12 itself gives 12 = 12, so it passes. Only the first match returned is compared.
        If dsAccionTratamiento.TblAccionTratamiento.Count > 0 AndAlso dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento <> accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento Then
            Dim exComplex As ExceptionLogicaNegocio
            Dim error1 As ErrorLogicaNegocio
            exComplex = New ExceptionLogicaNegocio

            error1 = New ErrorLogicaNegocio
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAccionTratmientolRepetida, accionTratamiento.TblAccionTratamiento(0).descripcionAccion)
            exComplex.agregarError(error1)
            Throw exComplex
        End If

        Try
            dataBase.BeginTran()

            ' The id returned by the DAO is the value this method returns after the commit.
            idAccionTratamiento = daoAccionTratamiento.GuardarAccionTratamiento(accionTratamiento, dataBase)
            ' Actualizar el estado del estudio

            Dim idEstudio As Integer = daoAccionTratamiento.ConsultarIdEstudioPorIdPlanMejoramientoAmenaza(accionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza, dataBase)
            ' Any saved action sets the owning study back to not finished. This happens in the
            ' same transaction, so it rolls back if the save or the state change fails.
            daoEstudio.ActualizarEstudioTerminado(idEstudio, False, dataBase)
            ' Plan type 4 updates step PlanearSeguimiento and type 7 updates PlanearSeguimiento7.
            ' Both set the step to EnProceso on the study's instance of
            ' MetodologiaSistemaGestionDeRiesgos. Any other tipoPlan leaves the state machine
            ' untouched.
            If tipoPlan = 4 Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento", EstadoPosible.EnProceso, dataBase)
            ElseIf tipoPlan = 7 Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", EstadoPosible.EnProceso, dataBase)
            End If


            ' Committing here makes the action save, the study flag and the state-machine change
            ' take effect together.
            dataBase.CommitTran()

        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        ' This is reached only when the commit succeeds. On failure the rethrow leaves the method
        ' without a return value.
        Return idAccionTratamiento

    End Function

    Public Function ConsultarAccionesTratamientoPorEstudio(ByVal idEstudio As Integer) As DsAccionTratamiento
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAccionesTratamientoPorIdEstudio(idEstudio)
    End Function

    Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsAccionTratamiento
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
    End Function

    ''' <summary>
    ''' Passes both ids to the DAO and returns its count, scoped by an action state and a general
    ''' improvement plan.
    ''' </summary>
    Public Function ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Integer
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(idEstadoAccion, idPlanMejoramientoGeneral)
    End Function

    'Alerta---------------------------------------------------------------------------------------------

    Public Function ConsultarAlertasPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAlerta
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAlertasPorAccionTratamiento(idAccionTratamiento)
    End Function
    Public Function ConsultarFuncionariosAlertadosPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarFuncionariosAlertadosPorIdAlerta(idAlerta)
    End Function

    Public Sub GuardarPlaneacionSeguimientoAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()
            daoAccionTratamiento.GuardarPlaneacionSeguimientoAccionTratamiento(accionTratamiento)
            ' A reminder alert is built only when the first action row has crearRecordatorio set.
            ' Otherwise only the follow-up planning is saved.
            If (accionTratamiento.TblAccionTratamiento(0).crearRecordatorio) Then
                Dim idaAlertaAuditor As Integer
                Dim dsAlertaAuditor As DsAlerta
                Dim dsAlertaFuncionarioEjecutor As DsAlerta
                Dim dsAlerta As New DsAlerta
                dsAlerta.TblAlerta.AddTblAlertaRow(dsAlerta.TblAlerta.NewTblAlertaRow)
                ' An idAlerta of 0 marks the alert as new, the same convention that
                ' GuardarAlertaAccionTratamiento tests for.
                dsAlerta.TblAlerta(0).idAlerta = 0
                dsAlerta.TblAlerta(0).idAccionTratamiento = accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento
                dsAlerta.TblAlerta(0).asuntoAlerta = String.Format(My.Resources.DescripcionErrores.AsuntoRecordatorio)
                dsAlerta.TblAlerta(0).mensajeAlerta = String.Format(My.Resources.DescripcionErrores.MensajeRecordatorio, accionTratamiento.TblAccionTratamiento(0).descripcionAccion)
                ' The reminder date is seven days before the planned follow-up date. Example: a
                ' follow-up on day 15 of a month gives an alert dated day 8 of that month.
                dsAlerta.TblAlerta(0).fechaAlerta = DateAdd("d", -7, accionTratamiento.TblAccionTratamiento(0).fechaSeguimiento)
                dsAlerta.TblAlerta(0).idTipoAlerta = 2
                dsAlerta.TblAlerta(0).enviada = False
                ' The id returned for the new alert is then linked to two officials, the
                ' supervisor and the executor, in the same transaction.
                idaAlertaAuditor = daoAccionTratamiento.GuardarAlertaAccionTratamiento(dsAlerta, dataBase)

                ' A separate one-row dataset is built for each link, because
                ' GuardarFuncionariosAlertados takes a single TblAlertaRow.
                dsAlertaAuditor = New DsAlerta
                dsAlertaAuditor.TblAlerta.AddTblAlertaRow(dsAlertaAuditor.TblAlerta.NewTblAlertaRow)
                dsAlertaAuditor.TblAlerta(0).idAlerta = idaAlertaAuditor
                dsAlertaAuditor.TblAlerta(0).idFuncionario = accionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor
                daoAccionTratamiento.GuardarFuncionariosAlertados(dsAlertaAuditor.TblAlerta(0), dataBase)
                dsAlertaFuncionarioEjecutor = New DsAlerta
                dsAlertaFuncionarioEjecutor.TblAlerta.AddTblAlertaRow(dsAlertaFuncionarioEjecutor.TblAlerta.NewTblAlertaRow)
                dsAlertaFuncionarioEjecutor.TblAlerta(0).idAlerta = idaAlertaAuditor
                dsAlertaFuncionarioEjecutor.TblAlerta(0).idFuncionario = accionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor
                daoAccionTratamiento.GuardarFuncionariosAlertados(dsAlertaFuncionarioEjecutor.TblAlerta(0), dataBase)

            End If

            dataBase.CommitTran()



        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Declared without an As clause, so the alert id comes back as Object. Only row 0 of the input
    ''' is used.
    ''' </summary>
    Public Function GuardarAlertaAccionTratamiento(ByVal alerta As DsAlerta)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        Dim idAlerta As Integer
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' A duplicate is an existing alert for the same action with the same alert type and the
        ' same message text.
        Dim dsAlerta As DsAlerta = daoAccionTratamiento.ConsultarExistenciaDeAlerta(alerta.TblAlerta(0).idAccionTratamiento, alerta.TblAlerta(0).idTipoAlerta, alerta.TblAlerta(0).mensajeAlerta)

        ' As with actions, a match is rejected only when its id differs from the input's. Editing
        ' an alert with unchanged text therefore passes, while a new alert (id 0) that matches an
        ' existing one throws.
        If dsAlerta.TblAlerta.Count > 0 AndAlso _
            dsAlerta.TblAlerta(0).idAlerta <> alerta.TblAlerta(0).idAlerta Then
            Dim exComplex As ExceptionLogicaNegocio
            Dim error1 As ErrorLogicaNegocio
            exComplex = New ExceptionLogicaNegocio

            error1 = New ErrorLogicaNegocio
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ExisteAlerta)
            exComplex.agregarError(error1)
            Throw exComplex
        End If
        Try
            dataBase.BeginTran()

            ' A new alert is inserted and then linked at once to the idFuncionario carried on the
            ' input row, inside the same transaction. Saving an existing alert goes to the else
            ' branch and updates only the alert, leaving its official links as they are.
            If alerta.TblAlerta(0).idAlerta = 0 Then
                idAlerta = daoAccionTratamiento.GuardarAlertaAccionTratamiento(alerta, dataBase)

                ' Guarda automaticamente la relacion de la alerta con un tipo de funcionario

                Dim dsalertafun As DsAlerta
                dsalertafun = New DsAlerta
                dsalertafun.TblAlerta.AddTblAlertaRow(dsalertafun.TblAlerta.NewTblAlertaRow)
                dsalertafun.TblAlerta(0).idAlerta = idAlerta
                dsalertafun.TblAlerta(0).idFuncionario = alerta.TblAlerta(0).idFuncionario
                daoAccionTratamiento.GuardarFuncionariosAlertados(dsalertafun.TblAlerta(0), dataBase)

            Else
                idAlerta = daoAccionTratamiento.GuardarAlertaAccionTratamiento(alerta, dataBase)
            End If
            dataBase.CommitTran()


        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        Return idAlerta
    End Function
    ''' <summary>
    ''' Runs the same duplicate check as GuardarAlertaAccionTratamiento. It then saves the alert row
    ''' alone, whatever its idAlerta, and creates no official link.
    ''' </summary>
    Public Function GuardarAlertaAccionTratamientoAuditoria(ByVal alerta As DsAlerta)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        Dim idAlerta As Integer
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dsAlerta As DsAlerta = daoAccionTratamiento.ConsultarExistenciaDeAlerta(alerta.TblAlerta(0).idAccionTratamiento, alerta.TblAlerta(0).idTipoAlerta, alerta.TblAlerta(0).mensajeAlerta)

        If dsAlerta.TblAlerta.Count > 0 AndAlso _
            dsAlerta.TblAlerta(0).idAlerta <> alerta.TblAlerta(0).idAlerta Then
            Dim exComplex As ExceptionLogicaNegocio
            Dim error1 As ErrorLogicaNegocio
            exComplex = New ExceptionLogicaNegocio

            error1 = New ErrorLogicaNegocio
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ExisteAlerta)
            exComplex.agregarError(error1)
            Throw exComplex
        End If
        Try

            idAlerta = daoAccionTratamiento.GuardarAlertaAccionTratamiento(alerta, dataBase)
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        Return idAlerta
    End Function


    Public Function GuardarRelacionAlertaFuncionario(ByVal alertaFuncionario As DsAlerta)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        Dim dataBase As IDataBase
        Dim exComplex As ExceptionLogicaNegocio
        Dim error1 As ErrorLogicaNegocio
        Dim idAlertaFuncionario As Integer
        Dim dsARA As DsAlerta
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The duplicate check covers only the first row's alert and official pair. Later rows in
        ' the input are saved without this check.
        dsARA = daoAccionTratamiento.ConsultarRelacionAlertaFuncionarioPorIdAlertaAndIdFuncionario(alertaFuncionario.TblAlerta(0).idAlerta, alertaFuncionario.TblAlerta(0).idFuncionario)

        ' The check passes when no link exists, or when the existing link has the same
        ' idAlertaFuncionario as the first row, which is the case when that link is being
        ' re-saved.
        If dsARA.TblAlerta.Count > 0 AndAlso _
            dsARA.TblAlerta(0).idAlertaFuncionario <> alertaFuncionario.TblAlerta(0).idAlertaFuncionario Then
            exComplex = New ExceptionLogicaNegocio

            error1 = New ErrorLogicaNegocio
            error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ExisteRelacionAlertaFuncionario)
            exComplex.agregarError(error1)
            Throw exComplex

        End If

        Try
            dataBase.BeginTran()
            For Each dr As DsAlerta.TblAlertaRow In alertaFuncionario.TblAlerta
                ' Only rows marked seleccion are saved, and all of them share one transaction.
                If dr.seleccion Then
                    idAlertaFuncionario = daoAccionTratamiento.GuardarFuncionariosAlertados(dr, dataBase)
                End If
            Next

            dataBase.CommitTran()


        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        ' Returns the id from the last selected row saved. If no row was selected, the Integer
        ' default of 0 is returned.
        Return idAlertaFuncionario

    End Function

    ''' <summary>
    ''' Returns the alert types as a DsAlerta. The method takes no filter argument.
    ''' </summary>
    Public Function ConsultarTipoAlerta() As DsAlerta
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Dim dsAlerta As DsAlerta = daoAccionTratamiento.ConsultarTipoAlerta()
        Return dsAlerta
    End Function

    Public Function ConsultarAlertaPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarAlertaPorIdAlerta(idAlerta)
    End Function

    Public Sub EliminarAlerta(ByVal idAlerta As Integer)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Dim dsalFuncionario As DsAlerta
        ' Any alert–official links that reference the alert are removed before the alert row
        ' itself. There is no transaction, so the two DAO calls are committed separately.
        dsalFuncionario = daoAccionTratamiento.ConsultarIdAlertaEnAlertaFuncionario(idAlerta)
        If dsalFuncionario.TblAlerta.Count > 0 Then
            daoAccionTratamiento.EliminarRelacionAlertaFuncionarioPorIdAlerta(idAlerta)
        End If
        daoAccionTratamiento.EliminarAlerta(idAlerta)
    End Sub

    Public Function ConsultarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) As DsAlerta
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        Return daoAccionTratamiento.ConsultarRelacionAlertaFuncionario(idAlertaFuncionario)
    End Function

    ''' <summary>
    ''' Removes a single link by its own id. The alert and any other links to it are kept, unlike
    ''' the bulk removal by idAlerta in EliminarAlerta.
    ''' </summary>
    Public Sub EliminarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer)
        Dim daoAccionTratamiento As IDaoAccionTratamiento
        daoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        daoAccionTratamiento.EliminarRelacionAlertaFuncionario(idAlertaFuncionario)
    End Sub

End Class
End Namespace
