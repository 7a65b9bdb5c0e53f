' Validates and saves risk-management controls, links each saved control to threats, studies and
' scenarios, and offers lookups and a guarded delete, all through a single shared instance.
' GuardarControl first rejects a control whose description or code is already used by a different
' control of the same company. It then opens one transaction, obtained from
' LocalizadorAccesoDatos, and passes that db to every private helper so the control and all its
' links commit or roll back together. The fields of the first control row choose the linking path:
' a study scenario, a treatment action, or nothing beyond the control itself. The treatment-action
' path also creates protection-evaluation rows for the matching scenarios and moves the study's
' state machine step, all inside the same transaction.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

Namespace GestorConfiguracion
Public Class GestorControl

#Region "Atributos"

    ''' <summary>
    ''' Created on the first call to getInstance and reused afterwards; the class keeps no other
    ''' state, so every method works only from its arguments and the DAOs it resolves.
    ''' </summary>
    Private Shared instance As GestorControl = Nothing

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Private so callers must go through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorControl
        If (IsNothing(instance)) Then
            instance = New GestorControl
        End If
        Return instance
    End Function

#End Region

    ''' <summary>
    ''' Only row 0 of control.TblControl is read. No return type is declared, so the method returns
    ''' Object holding the id from DaoControl.GuardarControl. Both duplicate checks run before the
    ''' transaction opens, so a rejected control writes nothing.
    ''' </summary>
    Public Function GuardarControl(ByVal control As DsControl, ByVal tipoPlan As Integer)
        'Validar que no exista un control con el mismo codigo en la misma empresa
        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)
        ' A match carrying the same idControl is the control being edited and passes. For example,
        ' editing control 7 and finding its description on row 7 passes, while finding it on
        ' control 9 throws.
        Dim dsControlRepetido As DsControl = DaoControl.ConsultarControlPordescripcionControlAndidEmpresaValidarNombre(control.TblControl(0).idEmpresa, control.TblControl(0).descripcionControl)
        If (dsControlRepetido.TblControl.Count > 0 AndAlso dsControlRepetido.TblControl(0).idControl <> control.TblControl(0).idControl) Then
            Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio
            errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorControlRepetido, control.TblControl(0).descripcionControl)
            excepcionALogicaNegocio.agregarerror(errorNegocio)
            Throw excepcionALogicaNegocio
        End If

        ' A blank code skips the uniqueness check, so any number of controls may have no code. A
        ' non-blank code follows the same same-id rule as the description.
        If (control.TblControl(0).codigo <> "") Then
            Dim dsControlRepetidoPorCodigo As DsControl = DaoControl.ConsultarControlPorcodigoAndidEmpresa(control.TblControl(0).idEmpresa, control.TblControl(0).codigo)
            If (dsControlRepetidoPorCodigo.TblControl.Count > 0 AndAlso dsControlRepetidoPorCodigo.TblControl(0).idControl <> control.TblControl(0).idControl) Then
                Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
                Dim errorNegocio As ErrorLogicaNegocio
                errorNegocio = New ErrorLogicaNegocio()
                errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoControlRepetido, control.TblControl(0).codigo)
                excepcionALogicaNegocio.agregarerror(errorNegocio)
                Throw excepcionALogicaNegocio
            End If
        End If

        'Transaccion para que al guardar se guarden amenaza control estudio control estudio amenaza control estudio escenario amenaza control 
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idAmenaza As Integer
        Dim idControl As Integer
        Dim idEstudio As Integer
        Dim idEstudioAmenaza As Integer
        Dim idUsuario As Integer
        Dim idEstudioAmenazaEscenario As Integer
        Try
            db.BeginTran()
            ' Any error raised while saving reaches the outer Catch, which rolls back the
            ' transaction.
            Try
                idControl = DaoControl.GuardarControl(control, db)
            Catch ex As Exception
                Throw ex
            End Try

            ' The branches are tested in order, so a non-zero idEstudioEscenario wins over a
            ' non-zero idAccionTratamiento. When both are 0, only the control row is saved; the
            ' idEstudioAmenaza branch adds nothing.
            If control.TblControl(0).idEstudioEscenario <> 0 Then
                idAmenaza = control.TblControl(0).idAmenaza
                idEstudio = control.TblControl(0).idEstudio
                idEstudioAmenaza = control.TblControl(0).idEstudioAmenaza
                idEstudioAmenazaEscenario = control.TblControl(0).idEstudioAmenazaEscenario
                ' Each step needs the previous one: the threat-control id feeds the study-threat
                ' link for this scenario. Only after that link exists is the study threat flagged
                ' as having a control.
                Dim idAmenazaControl As Integer = GuardarRelacionAmenazaControl(idAmenaza, idControl, db)
                GuardarRelacionEstudioAmenazaControl(idAmenazaControl, idEstudioAmenaza, control.TblControl(0).idEstudioEscenario, db)
                ActualizarEstudioAmenazaTieneControl(idEstudioAmenaza, db)
            ElseIf control.TblControl(0).idAccionTratamiento <> 0 Then
                'Se reclasifica por userAdmin
                idAmenaza = control.TblControl(0).idAmenaza
                idEstudio = control.TblControl(0).idEstudio
                idEstudioAmenaza = control.TblControl(0).idEstudioAmenaza
                idUsuario = control.TblControl(0).idUsuario
                ' The threat-control link and the study-control link are each created only when
                ' missing. This lets a reclassified control that is already linked pass through
                ' without duplicates.
                Dim idAmenazaControl As Integer = GuardarRelacionAmenazaControl(idAmenaza, idControl, db)
                Dim idEstudioControl As Integer = GuardarRelacionEstudioControl(idControl, idEstudio, idUsuario, db)
                Dim idEstudioAmenazaControl As Integer
                Dim DaoEstudioAmenazaControl As New DaoEstudioAmenazaControl()
                Dim dsEstudioEscenarioAAT As DataSet = DaoEstudioAmenazaControl.EstudioEscenarioEnAccionTratamiento(control.TblControl(0).idAccionTratamiento)

                Dim DaoPlanManejoRiesgo As New DaoPlanManejoRiesgo
                ' idEstudioEscenario is 0 on this path, since otherwise the first branch would
                ' have run. The scenario is therefore looked up from the risk plan that holds this
                ' treatment action.
                Dim idEstudioEscenarioPlan As Integer = DaoPlanManejoRiesgo.ConsultarEstudioEncenarioEnPlanPorAccionTratamiento(control.TblControl(0).idAccionTratamiento)
                'Consultar el escenario que el usuario creador del control selecciono en la accion de tratamiento
                'Crear la relacion estudio amenaza control y registros en evaluacion proteccion ofrecida y estudio escenario amenaza control
                'por todos los escenarios selecionados en el estudio

                idEstudioAmenazaControl = GuardarRelacionEstudioAmenazaControl(idAmenazaControl, idEstudioAmenaza, idEstudioEscenarioPlan, db)
                ' Needs idEstudioAmenazaControl from the call just above, because the new
                ' control's evaluation rows point to that link.
                ObtenerEscenariosAsociadosAmenaza(idEstudioAmenaza, idControl, idEstudioAmenazaControl, idEstudioEscenarioPlan, idUsuario, db)
                'Asignar estado estudio = Editando para retroceder en la maquina de estados trabajada con el usuario planificador y provocar
                'que al reclasificar se ponga en estado de Editando que es donde debe estar cuando el control tambien ha sido reclasificado por administrador
                'Por este control
                Dim DaoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
                ' Runs on the open db, so a later failure also undoes this change to the study.
                DaoEstudio.ActualizarEstudioTerminado(idEstudio, False, db)
                ' Called twice in this order, first with EstadoCompleto and then with Inicial, for
                ' the same step and study, both inside the transaction.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", EstadoPosible.EstadoCompleto, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", EstadoPosible.Inicial, db)
            ElseIf control.TblControl(0).idEstudioAmenaza <> 0 Then
            End If

            ' Commits only after the chosen branch has written every link, so callers never see a
            ' control with half its relationships.
            db.CommitTran()
        Catch ex As Exception
            ' The rollback also removes the control row saved at the start, so a failed link
            ' leaves no stray control.
            db.RollbackTran()
            Throw ex
        Finally
            ' Runs after either the commit or the rollback.
            db.Close()
        End Try

        Return idControl

    End Function

    ''' <summary>
    ''' The lookups from here to ConsultarTipoControl resolve their DAO from the locator on each
    ''' call and return its dataset unchanged, with no transaction.
    ''' </summary>
    Public Function ConsultarControlPoridControlAndidEmpresa(ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPoridControlAndPoridEmpresa(idControl, idEmpresa)

    End Function

    Public Function ConsultarControlPoridControl(ByVal idControl As Integer) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPoridControl(idControl)

    End Function

    Public Function ConsultarControlPoridClase(ByVal idClase As Integer) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPoridClase(idClase)

    End Function

    Public Function ConsultarControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPoridEfectividadControl(idEfectividadControl)

    End Function

    Public Function ConsultarControlPoridEmpresa(ByVal idEmpresa As Integer) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPoridEmpresa(idEmpresa)

    End Function

    ''' <summary>
    ''' This lookup is separate from the ValidarNombre variant that GuardarControl uses for its
    ''' duplicate check.
    ''' </summary>
    Public Function ConsultarControlPordescripcionControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)

        Return DaoControl.ConsultarControlPordescripcionControlAndidEmpresa(idEmpresa, descripcion)

    End Function


    Public Function ConsultarTipoControl() As DsTipoControl

        Dim daoTipoControl As IDaoTipoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoControl)

        Return daoTipoControl.ConsultarTipoControl()

    End Function

    ''' <summary>
    ''' Refuses deletion while the control appears in any threat-control link or any study, checking
    ''' both counts before changing anything. The id is formatted into each error message.
    ''' </summary>
    Public Sub EliminarControl(ByVal id As Integer, ByVal idUsuario As Integer)

        Dim DaoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)
        Dim cantidadControles As Integer = DaoControl.ContarControlEnAmenazaControl(id)

        If (cantidadControles > 0) Then
            Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio
            errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.AmenazaTieneControl, id)
            excepcionALogicaNegocio.agregarError(errorNegocio)
            Throw excepcionALogicaNegocio
        End If

        cantidadControles = DaoControl.ContarControlEnEstudio(id)

        If (cantidadControles > 0) Then
            Dim excepcionALogicaNegocio As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio
            errorNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.EstudioTieneControl, id)
            excepcionALogicaNegocio.agregarError(errorNegocio)
            Throw excepcionALogicaNegocio
        End If
        ' Runs before and outside the transaction, so a delete that fails and rolls back does not
        ' undo this update.
        DaoControl.ActualizarUsuarioParaEliminacionDeControl(id, idUsuario)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            DaoControl.EliminarControl(id, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try


    End Sub


#Region "Guardar dependencias"

    ''' <summary>
    ''' Get-or-create: returns the existing threat-control link id for the pair, or inserts one on
    ''' db and returns the new id. Called twice with the same pair, the second call returns the
    ''' first id.
    ''' </summary>
    Private Function GuardarRelacionAmenazaControl(ByVal idAmenaza As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As Integer
        Dim DaoAmenazaControl As IDaoAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl)
        Dim dsAmenazaControl As New DsAmenazaControl()
        Dim dsResultadoBusqueda As DsAmenazaControl
        Dim idAmenazaControl As Integer

        dsResultadoBusqueda = DaoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControl(idAmenaza, idControl)

        If (dsResultadoBusqueda.TblAmenazaControl.Count = 0) Then
            ' The dataset starts empty, so the added row is always at index 0 and the lines below
            ' fill it.
            dsAmenazaControl.TblAmenazaControl.AddTblAmenazaControlRow(dsAmenazaControl.TblAmenazaControl.NewTblAmenazaControlRow())
            dsAmenazaControl.TblAmenazaControl(0).idAmenaza = idAmenaza
            dsAmenazaControl.TblAmenazaControl(0).idControl = idControl

            idAmenazaControl = DaoAmenazaControl.GuardarAmenazaControl(dsAmenazaControl, db)
        Else
            ' When several links match, the first row's id is used.
            idAmenazaControl = dsResultadoBusqueda.TblAmenazaControl(0).idAmenazaControl
        End If

        Return idAmenazaControl
    End Function


    ''' <summary>
    ''' No return type is declared, so it returns Object, the same idEstudioAmenaza it was given.
    ''' The flag is set to True whatever it was before.
    ''' </summary>
    Private Function ActualizarEstudioAmenazaTieneControl(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
        Dim DaoEstudioAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        Dim hayControl As Boolean = True
        DaoEstudioAmenaza.ActualizarHayControl(idEstudioAmenaza, hayControl, db)
        Return idEstudioAmenaza
    End Function

    ''' <summary>
    ''' The row is built first, but it is inserted only when the lookup on db finds no study-control
    ''' link for this study and control. When the link already exists, the function ends without a
    ''' Return, so VB yields 0 for Integer.
    ''' </summary>
    Private Function GuardarRelacionEstudioControl(ByVal idControl As Integer, ByVal idEstudio As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase) As Integer
        Dim DaoEstudioControl As IDaoEstudioControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl)
        Dim DsEstudioControl As New DsEstudioControl()
        Dim DsConsultaEstudioControl As DsEstudioControl
        DsEstudioControl.TblEstudioControl.AddTblEstudioControlRow(DsEstudioControl.TblEstudioControl.NewTblEstudioControlRow())
        DsEstudioControl.TblEstudioControl(0).idControl = idControl
        DsEstudioControl.TblEstudioControl(0).idEstudio = idEstudio
        DsEstudioControl.TblEstudioControl(0).idUsuario = idUsuario
        DsConsultaEstudioControl = DaoEstudioControl.ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb(idEstudio, idControl, db)
        If (DsConsultaEstudioControl.TblEstudioControl.Count = 0) Then
            Return DaoEstudioControl.GuardarRelacionEstudioControl(DsEstudioControl.TblEstudioControl(0), db)
        End If
    End Function

    ''' <summary>
    ''' Get-or-create keyed by study threat, threat-control link and study scenario. It returns the
    ''' existing link id or the id of the newly inserted one.
    ''' </summary>
    Private Function GuardarRelacionEstudioAmenazaControl(ByVal idAmenazaControl As Integer, ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer, ByVal db As IDataBase) As Integer

        Dim DaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim DsEstudioAmenazaControl As New DsEstudioAmenazaControl()
        Dim DsConsultaEstudioAmenazaControl As DsEstudioAmenazaControl
        DsConsultaEstudioAmenazaControl = DaoEstudioAmenazaControl.ConsultarExistenciaDeRelacionEntreEstudioAmenazaAndAmenazaControl(idEstudioAmenaza, idAmenazaControl, idEstudioEscenario, db)
        If (DsConsultaEstudioAmenazaControl.TblEstudioAmenazaControl.Count = 0) Then
            DsEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(DsEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
            DsEstudioAmenazaControl.TblEstudioAmenazaControl(0).idAmenazaControl = idAmenazaControl
            DsEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenaza = idEstudioAmenaza
            DsEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioEscenario = idEstudioEscenario
            Return DaoEstudioAmenazaControl.GuardarRelacionEstudioAmenazaControl(DsEstudioAmenazaControl.TblEstudioAmenazaControl(0), db)
        Else
            Return DsConsultaEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenazaControl
        End If
    End Function

    ''' <summary>
    ''' For each study-threat-scenario row matching idEstudioAmenaza and EstudioEscenario, it builds
    ''' one evaluation dataset: a row for each control already on that scenario, plus a row for the
    ''' new control. Each dataset is saved through GestorEvalProteccionOfrecida on the same db.
    ''' </summary>
    Private Sub ObtenerEscenariosAsociadosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer, ByVal idEstudioAmenazaControl As Integer, ByVal EstudioEscenario As Integer, _
                                                  ByVal idUsuario As Integer, ByVal db As IDataBase)

        'Crear los registros en EvalProteccionOfrecida y EstudioEscenarioAmenazaControl
        'por toda relación existente entre estudio amenaza y estudio escenario

        Dim daoControl As IDaoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoControl)
        ' Passes db so the read runs inside the open transaction that inserted this control; row 0
        ' supplies the company, type and class.
        Dim dsControl As DsControl = daoControl.ConsultarControlPoridControlconDb(idControl, db)

        Dim DaoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario)
        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario = DaoEstudioAmenazaEscenario.ConsultarEscenariosPorAmenazaYEscenario(idEstudioAmenaza, EstudioEscenario)

        For Each dtRow As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario

            Dim idEscenario As Integer = dtRow.idEscenario
            Dim idEstudioEscenario As Integer = dtRow.idEstudioEscenario
            Dim idEstudioAmenazaEscenario As Integer = dtRow.idEstudioAmenazaEscenario
            'Consulto si existe relaciones entre el escenario y control para generar 
            'registros en evaluacion  proteccion ofrecida por estos controles
            Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl)
            ' Controls already on this scenario, read on db so links created earlier in this
            ' transaction are included.
            Dim dsEstudioEscenarioAmenazaControl As DsEstudioEscenarioAmenazaControl = daoEstudioEscenarioAmenazaControl.ConsultarControlesPorIdEstudioAmenazaEscenarioConDb(idEstudioAmenazaEscenario, db)

            'Consulto los valores de costo y beneficio en la evaluacion de probabilidad para copiar 
            'esos mismos valores para estos escenarios del control existentes a crear
            Dim DsEvaluaciones As DsEstudioAmenazaEscenario = DaoEstudioAmenazaEscenario.ConsultarEvaluacionAmenaza(idEstudioAmenaza, idEstudioEscenario)
            Dim DsEvalPOControles As New DsEvaluacionProteccionOfrecida()
            ' A blank row is added before the loop. Each pass fills row contadorRow, appends a new
            ' blank row and increments. With 2 existing controls, rows 0 and 1 are filled in the
            ' loop and row 2 is left for the new control below.
            DsEvalPOControles.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(DsEvalPOControles.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow())
            Dim contadorRow As Integer = 0
            For Each dtRowDsEstudioEscenarioAmenazaControl As DsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControlRow In dsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControl
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioAmenaza = idEstudioAmenaza
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioEscenario = idEstudioEscenario
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idControl = dtRowDsEstudioEscenarioAmenazaControl.idControl
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idFrecuenciaAplicacion = dtRowDsEstudioEscenarioAmenazaControl.idFrecuenciaAplicacion
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).seleccion = True
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idTipo = dtRowDsEstudioEscenarioAmenazaControl.idTipo
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).valorClase = dtRowDsEstudioEscenarioAmenazaControl.valorClase
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idCosto = DsEvaluaciones.TblEstudioAmenazaEscenario(0).idCosto
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idBeneficio = DsEvaluaciones.TblEstudioAmenazaEscenario(0).idBeneficio
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEmpresa = dsControl.TblControl(0).idEmpresa
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioAmenazaControl = dtRowDsEstudioEscenarioAmenazaControl.idEstudioAmenazaControl
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).tieneControl = True
                DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idUsuario = idUsuario
                DsEvalPOControles.TblEvaluacionProteccionOfrecida.AddTblEvaluacionProteccionOfrecidaRow(DsEvalPOControles.TblEvaluacionProteccionOfrecida.NewTblEvaluacionProteccionOfrecidaRow())
                contadorRow += 1
            Next
            ' contadorRow now equals the number of existing controls, which is the index of the
            ' last blank row.
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioAmenaza = idEstudioAmenaza
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioEscenario = idEstudioEscenario
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idControl = dsControl.TblControl(0).idControl
            ' The new control starts with frequency 0, and its valorClase comes from the control's
            ' idClase. Existing rows instead copy both values from their scenario link.
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idFrecuenciaAplicacion = 0
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).seleccion = True
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idTipo = dsControl.TblControl(0).idTipo
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).valorClase = dsControl.TblControl(0).idClase
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idCosto = DsEvaluaciones.TblEstudioAmenazaEscenario(0).idCosto
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idBeneficio = DsEvaluaciones.TblEstudioAmenazaEscenario(0).idBeneficio
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEmpresa = dsControl.TblControl(0).idEmpresa
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idEstudioAmenazaControl = idEstudioAmenazaControl
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).tieneControl = True
            DsEvalPOControles.TblEvaluacionProteccionOfrecida(contadorRow).idUsuario = idUsuario
            Dim GestorEvalProteccionOfrecida As GestorEvalProteccionOfrecida = GestorEvalProteccionOfrecida.getInstance()
            ' Passing db keeps these evaluation rows in the caller's transaction.
            GestorEvalProteccionOfrecida.GuardarProteccionOfrecidaAmenazaConDb(DsEvalPOControles, db)

        Next
    End Sub

#End Region


End Class
End Namespace
