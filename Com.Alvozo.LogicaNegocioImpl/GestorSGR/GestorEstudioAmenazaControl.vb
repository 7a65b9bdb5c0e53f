Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionNegocio
Imports Com.Alvozo.LogicaNegocio.ConfiguracionNegocio
Imports Com.Alvozo.LogicaNegocio.ConfiguracionElementoSGR
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao

Namespace GestorSGR

''' <summary>
''' Holds no per-call state, so one instance serves every caller and each method reads or writes
''' only through the DAOs it resolves.
''' </summary>
Public Class GestorEstudioAmenazaControl

    ''' <summary>
    ''' Created lazily by getInstance on its first call and reused afterwards.
    ''' </summary>
    Private Shared instance As GestorEstudioAmenazaControl = Nothing
    ''' <summary>
    ''' Private so that getInstance is the only way to obtain an object.
    ''' </summary>
    Private Sub New()
        'Se esconde constructor
    End Sub

    ''' <summary>
    ''' Returns the shared instance, building it the first time this is called.
    ''' </summary>
    Public Shared Function getInstance() As GestorEstudioAmenazaControl
        If IsNothing(instance) Then
            instance = New GestorEstudioAmenazaControl()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Saves a batch of control selections for one study threat inside a single transaction. Rows
    ''' with seleccionado True and idEstudioAmenazaControl 0 are new links to create. Rows with
    ''' seleccionado False and a nonzero id are existing links to remove. Selected rows that already
    ''' have an id only refresh the has-control flag, and unselected rows with id 0 are ignored. Any
    ''' failure rolls back every change and rethrows, and the connection is closed in every case.
    ''' </summary>
    Public Sub GuardarEstudioAmenazaControl(ByVal estudioAmenazaControl As DsEstudioAmenazaControl)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = _
                    CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim daoEstudio As IDaoEstudio = _
                    CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio), IDaoEstudio)
        Dim gestorDeEstudio As GestorEstudio = GestorEstudio.getInstance()
        Dim gestorDeEstudioControl As GestorEstudioControl = GestorEstudioControl.getInstance()
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = _
                    CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        ' An empty batch returns before a transaction is opened, so nothing is written and the
        ' workflow state is not touched.
        If estudioAmenazaControl.TblEstudioAmenazaControl.Count = 0 Then
            Exit Sub
        End If
        Try
            db.BeginTran()
            ' The study and threat ids are read from the first row only, so every row in the batch
            ' is expected to belong to the same study threat. A lookup with no rows makes the
            ' index below throw, which rolls the transaction back.
            Dim estudioAmenazaModificado As DsEstudioAmenaza = _
                daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(estudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenaza, db)
            Dim idEstudio As Integer = estudioAmenazaModificado.TblEstudioAmenaza(0).idEstudio
            Dim idAmenaza As Integer = estudioAmenazaModificado.TblEstudioAmenaza(0).idAmenaza
            Dim daoAmenazaControl As IDaoAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl), IDaoAmenazaControl)
            ' This placeholder is replaced by each catalog lookup inside the loop, so it carries
            ' nothing between rows.
            Dim amenazaControl As New DsAmenazaControl
            For Each filaControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In estudioAmenazaControl.TblEstudioAmenazaControl.Rows
                If filaControl.seleccionado = True Then
                    If filaControl.idEstudioAmenazaControl = 0 Then
                        ' The study-level control record is saved before the threat link is
                        ' resolved, so the control is registered in the study even if the catalog
                        ' step yields no id.
                        gestorDeEstudioControl.GuardarEstudioControl(idEstudio, filaControl.idControl, filaControl.idUsuario, db)
                        ' Looks for an existing catalog pairing of this threat and control, so a
                        ' pairing already in the catalog is reused and not duplicated.
                        amenazaControl = daoAmenazaControl.ConsultarAmenazaControlPoridAmenazaAndidControlConDb(idAmenaza, filaControl.idControl, db)
                        Dim idAmenazaControl As Integer
                        If amenazaControl.TblAmenazaControl.Count = 0 Then
                            ' When the catalog has no pairing, one row is built with id 0 and
                            ' inserted. The DAO's return value becomes the new catalog id.
                            amenazaControl.TblAmenazaControl.AddTblAmenazaControlRow(amenazaControl.TblAmenazaControl.NewTblAmenazaControlRow())
                            amenazaControl.TblAmenazaControl(0).idAmenazaControl = 0
                            amenazaControl.TblAmenazaControl(0).idAmenaza = idAmenaza
                            amenazaControl.TblAmenazaControl(0).idControl = filaControl.idControl
                            idAmenazaControl = daoAmenazaControl.GuardarAmenazaControl(amenazaControl, db)
                        Else
                            idAmenazaControl = amenazaControl.TblAmenazaControl(0).idAmenazaControl
                        End If
                        ' The relation is only written when a catalog id was obtained, so a zero
                        ' from the insert leaves the study without a threat-control relation for
                        ' this control.
                        If idAmenazaControl <> 0 Then
                            ' The catalog id is copied onto the incoming row so that the row
                            ' itself can be passed to the DAO as the relation to insert.
                            filaControl.idAmenazaControl = idAmenazaControl
                            Dim idEstudioAmenazaControl As Integer = daoEstudioAmenazaControl.GuardarRelacionEstudioAmenazaControl(filaControl, db)
                        End If

                    End If
                    ' Runs for every selected row, new or existing, so the threat is flagged as
                    ' having a control whenever at least one row in the batch is selected.
                    ActualizarTieneControl(filaControl.idEstudioAmenaza, True, db)
                ElseIf filaControl.seleccionado = False AndAlso filaControl.idEstudioAmenazaControl <> 0 Then
                    ' Scenario links for this control are removed first, while the study-threat
                    ' relation still exists, and only then is the relation itself deleted.
                    Me.EliminarRelacionEstudioEscenarioAmenazaControl(filaControl, db)
                    daoEstudioAmenazaControl.EliminarRelacionEstudioAmenazaControl(filaControl.idEstudioAmenazaControl, db)
                    ' Re-reads the relations left for this study threat after the delete. When
                    ' none remain, the threat's has-control flag is cleared. For example, removing
                    ' the last of two controls clears it, while removing one of two leaves it set.
                    Dim relacionesAmenaza As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlPorIdEstudioAmenazaAndIdAmenazaControlconDb(filaControl.idEstudioAmenaza, db)
                    If relacionesAmenaza.TblEstudioAmenazaControl.Count = 0 Then
                        Me.ActualizarTieneControl(filaControl.idEstudioAmenaza, False, db)
                    End If

                    'Pregunto si la Amenaza posee el Control Asociado en otras Amenazas
                    Dim otrasRelaciones As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarOtrasRelacionesDelControlConOtrasAmenazas(idEstudio, filaControl.idControl, db)
                    If otrasRelaciones.TblEstudioAmenazaControl.Count = 0 Then
                        'Debe eliminar el control de las demas tablas asociadas
                        Dim daoEstudioControl As IDaoEstudioControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl), IDaoEstudioControl)
                        Dim estudioControlDataset As DsEstudioControl = daoEstudioControl.ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb(idEstudio, filaControl.idControl, db)
                        ' Takes the first study-control row without checking the count. A control
                        ' reaching this branch is therefore expected to have a study-control
                        ' record, otherwise the index throws and the whole batch rolls back.
                        Dim idEstudioControl As Integer = estudioControlDataset.TblEstudioControl(0).idEstudioControl
                        ' The user id is stamped on the study-control record before it is
                        ' cascade-deleted, inside the same batch.
                        daoEstudioControl.ActualizarIdUsuarioEnEstudioControl(idEstudioControl, filaControl.idUsuario)
                        ' Removes the study-control record and its dependent rows through the
                        ' study manager's generic cascade, keyed by table name, key column and the
                        ' id as text.
                        Call gestorDeEstudio.EliminacionEnCascada("EstudioControl", "idEstudioControl", CStr(idEstudioControl), db)
                    End If

                End If
            Next
            ' Any change to the control selection marks the study as not finished, so it has to be
            ' completed again later.
            daoEstudio.ActualizarEstudioTerminado(idEstudio, False, db)
            db.CommitTran()
            ' The workflow step is moved only after the commit. The has-control check runs its own
            ' query without this db, so it sees the saved rows. The step is always set to
            ' EN_CURSO, and advances to TERMINADO only when every threat of the study has at least
            ' one control.
            If AmenazaTieneControles(idEstudio) = True Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", EstadoPosible.EN_CURSO, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", EstadoPosible.TERMINADO, db)
            Else
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IdentificarControlesNecesarios", EstadoPosible.EN_CURSO, db)
            End If
        Catch ex As Exception
            ' Undoes every insert, delete and flag change made for the batch before the exception
            ' is passed on to the caller.
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Detaches one control from every scenario of the row's study threat, using the caller's db
    ''' and transaction. For each scenario only the first matching link is deleted. The scenario's
    ''' PE evaluation fields are recalculated for every scenario, whether or not a link was found,
    ''' so they always reflect the reduced control set.
    ''' </summary>
    Public Sub EliminarRelacionEstudioEscenarioAmenazaControl(ByVal filaControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow, ByVal db As IDataBase)
        Dim daoEstudioAmenazaEscenario As IDaoEstudioAmenazaEscenario = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaEscenario), IDaoEstudioAmenazaEscenario)
        Dim dsEscenarios As DsEstudioAmenazaEscenario
        dsEscenarios = daoEstudioAmenazaEscenario.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaConDB(filaControl.idEstudioAmenaza, db)
        Dim daoEstudioEscenarioAmenazaControl As IDaoEstudioEscenarioAmenazaControl
        daoEstudioEscenarioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenarioAmenazaControl), IDaoEstudioEscenarioAmenazaControl)
        For Each escenario As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEscenarios.TblEstudioAmenazaEscenario.Rows
            Dim dsRelacionEscenario As DsEstudioEscenarioAmenazaControl = daoEstudioEscenarioAmenazaControl.ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(escenario.idEstudioAmenazaEscenario, filaControl.idControl, db)
            If dsRelacionEscenario.TblEstudioEscenarioAmenazaControl.Count <> 0 Then
                daoEstudioEscenarioAmenazaControl.EliminarRelacionEscenarioAmenazaControl(dsRelacionEscenario.TblEstudioEscenarioAmenazaControl(0).idEstudioEscenarioAmenazaControl, db)
            End If
            daoEstudioAmenazaEscenario.ActualizarCamposDeEvaluacionPE(escenario.idEstudioAmenazaEscenario, db)
        Next
    End Sub

    ''' <summary>
    ''' Copies every control that the catalog pairs with the threat into the study, for one newly
    ''' added study threat, inside the caller's transaction. With no catalog pairings, the threat is
    ''' just flagged as having no control.
    ''' </summary>
    Public Sub GuardarRelacionEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim datosEstudioAmenaza As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(idEstudioAmenaza, db)
        Dim idEstudio As Integer = datosEstudioAmenaza.TblEstudioAmenaza(0).idEstudio
        Dim idAmenaza As Integer = datosEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza

        Dim daoAmenazaControl As IDaoAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAmenazaControl), IDaoAmenazaControl)
        ' The catalog is read without the caller's db, so this query does not see uncommitted
        ' catalog rows from the caller's transaction.
        Dim dsControlesAmenaza As DsAmenazaControl = daoAmenazaControl.ConsultarAmenazaControlPoridAmenaza(idAmenaza)
        If dsControlesAmenaza.TblAmenazaControl.Count <> 0 Then
            ' The flag is set to True before the loop, because at least one pairing exists and
            ' each pairing is linked below.
            Me.ActualizarTieneControl(idEstudioAmenaza, True, db)
            Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
            Dim gestorDeEstudioControl As GestorEstudioControl = GestorEstudioControl.getInstance()
            For Each filaAmenazaControl As DsAmenazaControl.TblAmenazaControlRow In dsControlesAmenaza.TblAmenazaControl.Rows
                ' A fresh one-row dataset is built for each pairing, so that row 0 is always the
                ' relation being inserted.
                Dim datosEstudioAmenazaControl As New DsEstudioAmenazaControl
                datosEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(datosEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
                datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenaza = idEstudioAmenaza
                datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idAmenazaControl = filaAmenazaControl.idAmenazaControl
                Dim idEstudioAmenazaControl As Integer = daoEstudioAmenazaControl.GuardarRelacionEstudioAmenazaControl(datosEstudioAmenazaControl.TblEstudioAmenazaControl(0), db)
                ' The saved relation is read back by its new id to obtain the control id, which
                ' the catalog pairing row is not used for here. That control is then registered at
                ' study level.
                datosEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlConIdEstudioAmenazaControlConDb(idEstudioAmenazaControl, db)
                Dim idControl As Integer = datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idControl
                gestorDeEstudioControl.GuardarEstudioControl(idEstudio, idControl, idUsuario, db)
            Next
        Else
            Me.ActualizarTieneControl(idEstudioAmenaza, False, db)
        End If
    End Sub

    ''' <summary>
    ''' Writes the has-control flag of one study threat through the caller's db, without committing
    ''' it.
    ''' </summary>
    Public Sub ActualizarTieneControl(ByVal idEstudioAmenaza As Integer, ByVal tieneControl As Boolean, ByVal db As IDataBase)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        daoEstudioAmenaza.ActualizarHayControl(idEstudioAmenaza, tieneControl, db)
    End Sub

    ''' <summary>
    ''' Removes every control relation of one study threat inside the caller's transaction. It also
    ''' cascade-deletes each study-level control that no other threat of the study still uses. It
    ''' does not change the threat's has-control flag or its scenario links. Callers that need those
    ''' consistent must update them separately.
    ''' </summary>
    Public Sub EliminarRelacionEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)

        Dim gestorDeEstudio As GestorEstudio = GestorEstudio.getInstance()
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim datosEstudioAmenaza As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAmenazaConDb(idEstudioAmenaza, db)
        Dim idEstudio As Integer = datosEstudioAmenaza.TblEstudioAmenaza(0).idEstudio

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim datosEstudioAmenazaControl As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlPorIdEstudioAmenazaConDb(idEstudioAmenaza, db)

        If datosEstudioAmenazaControl.TblEstudioAmenazaControl.Count <> 0 Then
            For Each filaEstudioAmenazaControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In datosEstudioAmenazaControl.TblEstudioAmenazaControl.Rows
                Dim idEstudioAmenazaControl As Integer = filaEstudioAmenazaControl.idEstudioAmenazaControl
                Dim idControl As Integer = filaEstudioAmenazaControl.idControl
                Dim idAmenazaControl As Integer = filaEstudioAmenazaControl.idAmenazaControl

                ' The relation is deleted before the other-threats query, so that this threat's
                ' own link is not counted as a remaining use of the control.
                daoEstudioAmenazaControl.EliminarRelacionEstudioAmenazaControl(idEstudioAmenazaControl, db)

                Dim otrasRelaciones As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarOtrasRelacionesDelControlConOtrasAmenazas(idEstudio, idControl, db)
                If otrasRelaciones.TblEstudioAmenazaControl.Count = 0 Then
                    'Debe eliminar el control de las demas tablas asociadas
                    Dim daoEstudioControl As IDaoEstudioControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl), IDaoEstudioControl)
                    Dim estudioControlDataset As DsEstudioControl = daoEstudioControl.ConsultarEstudioControlPorIdEstudioAndPorIdControlconDb(idEstudio, idControl, db)
                    ' Unlike the batch save, a missing study-control record is tolerated here and
                    ' simply skipped.
                    If estudioControlDataset.TblEstudioControl.Count <> 0 Then
                        Dim idEstudioControl As Integer = estudioControlDataset.TblEstudioControl(0).idEstudioControl
                        daoEstudioControl.ActualizarIdUsuarioEnEstudioControl(idEstudioControl, idUsuario)
                        gestorDeEstudio.EliminacionEnCascada("EstudioControl", "idEstudioControl", CStr(idEstudioControl), db)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the control relations of one study threat, read without a transaction.
    ''' </summary>
    Public Function ConsultarControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)

        Return daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlPorIdEstudioAmenaza(idEstudioAmenaza)

    End Function

    ''' <summary>
    ''' Returns the result of the company-and-threat query unchanged. Which controls it includes is
    ''' decided by the DAO.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenaza(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dsEstudioAmenazaControlesDisponiblesInsertar As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesDeEmpresaAndEstudioAmenaza(idEmpresa, idEstudioAmenaza)
        Return dsEstudioAmenazaControlesDisponiblesInsertar
    End Function

    ''' <summary>
    ''' Builds a one-row view of a single study-threat-control relation, adding the display name of
    ''' its application frequency. The relation must exist, otherwise reading row 0 throws.
    ''' </summary>
    Public Function ConsultarControlPorIdEstudioAmenazaControl(ByVal idEstudioAmenazaControl As Integer) As DsEstudioAmenazaControl

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim daoFrecuenciaAplicacionControl As IDaoFrecuenciaAplicacionControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoFrecuenciaAplicacionControl), IDaoFrecuenciaAplicacionControl)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datosEstudioAmenazaControl As New DsEstudioAmenazaControl()

        Dim datosEstudioAmenaza As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlConIdEstudioAmenazaControlConDb(idEstudioAmenazaControl, db)
        Dim idEstudioAmenaza As Integer = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idEstudioAmenaza

        Dim idControl As Integer = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idControl

        ' The frequency name is found in two steps. First, the frequency stored for this threat
        ' and control gives a numeric value and a company id. Then the company's frequency catalog
        ' maps that value to a name. If either step finds nothing, the name is an empty string.
        Dim datosFrecuencia As DsFrecuenciaAplicacionControl = daoFrecuenciaAplicacionControl.ConsultarFrecuenciaAplicacionControlPorAmenaza(idEstudioAmenaza, idControl, db)
        Dim nombreFrecuencia As String
        If datosFrecuencia.TblFrecuenciaAplicacionControl.Count > 0 Then
            Dim valorFrecuencia As Integer = datosFrecuencia.TblFrecuenciaAplicacionControl(0).valorFrecuencia
            Dim idEmpresa As Integer = datosFrecuencia.TblFrecuenciaAplicacionControl(0).idEmpresa
            Dim dsResultado As DsFrecuenciaAplicacionControl = daoFrecuenciaAplicacionControl.ConsultarDatosFrecuenciaAplicacionControlPorIdEmpresaAndValorFrecuencia(idEmpresa, valorFrecuencia)
            If dsResultado.TblFrecuenciaAplicacionControl.Count = 0 Then
                nombreFrecuencia = ""
            Else
                nombreFrecuencia = dsResultado.TblFrecuenciaAplicacionControl(0).nombreFrecuencia
            End If
        Else
            nombreFrecuencia = ""
        End If


        ' A new dataset is filled field by field, so the returned row carries the copied relation
        ' fields plus frecuenciaAplicacion, and callers do not receive the DAO's own result
        ' object.
        datosEstudioAmenazaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(datosEstudioAmenazaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).descripcionControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).descripcionControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).detalleControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).detalleControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenazaControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idEstudioAmenazaControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idEstudioAmenaza = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idEstudioAmenaza
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).idAmenazaControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).idAmenazaControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).seleccion = datosEstudioAmenaza.TblEstudioAmenazaControl(0).seleccion
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).costoAdquisicion = datosEstudioAmenaza.TblEstudioAmenazaControl(0).costoAdquisicion
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).costoOperacional = datosEstudioAmenaza.TblEstudioAmenazaControl(0).costoOperacional
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).costoInstalacion = datosEstudioAmenaza.TblEstudioAmenazaControl(0).costoInstalacion
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).costoMantenimiento = datosEstudioAmenaza.TblEstudioAmenazaControl(0).costoMantenimiento
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).aporteControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).aporteControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).costoTotControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).costoTotControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).factorRedControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).factorRedControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).claseControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).claseControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).tipoControl = datosEstudioAmenaza.TblEstudioAmenazaControl(0).tipoControl
        datosEstudioAmenazaControl.TblEstudioAmenazaControl(0).frecuenciaAplicacion = nombreFrecuencia
        Return datosEstudioAmenazaControl
    End Function

    ''' <summary>
    ''' Reads the selected controls of one study threat, passing a db handle obtained here to the
    ''' DAO.
    ''' </summary>
    Public Function ConsultarControlesSeleccionadosPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Return daoEstudioAmenazaControl.ConsultarControlesSeleccionadosPorIdEstudioAmenaza(idEstudioAmenaza, db)
    End Function

    ''' <summary>
    ''' Persists the cost fields of the given rows in one transaction. On any error the write is
    ''' rolled back and the exception rethrown, and the connection is always closed.
    ''' </summary>
    Public Sub GuardarCostosControl(ByVal costosControl As DsEstudioAmenazaControl)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim idEstudioAmenaza As Integer = costosControl.TblEstudioAmenazaControl(0).idEstudioAmenaza
        Dim costoTotalControles As Decimal = costosControl.TblEstudioAmenazaControl(0).costoTotControl


        Try
            db.BeginTran()
            daoEstudioAmenazaControl.GuardarCostosControl(costosControl, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes and stores a study threat's total control cost inside the caller's transaction.
    ''' The total is the sum of costoTotControl over the controls the cost-benefit query returns.
    ''' For example, controls costing 150 and 250 store 400, and no controls store 0, because the
    ''' Decimal starts at zero.
    ''' </summary>
    Public Sub ActualizarCostoTotaldeControlesPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim datosEstudioAmenazaControl As DsEstudioAmenazaControl
        Dim costoTotalControles As Decimal
        Dim registro As Integer = 0
        datosEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(idEstudioAmenaza)
        For Each control As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In datosEstudioAmenazaControl.TblEstudioAmenazaControl
            costoTotalControles = costoTotalControles + control.costoTotControl
        Next
        daoEstudioAmenaza.ActualizarCostoTotalControlesEnEstudioAmenaza(idEstudioAmenaza, costoTotalControles, db)
    End Sub

    ''' <summary>
    ''' Checks whether adding a candidate cost to a threat's currently selected controls stays under
    ''' the allowed limit. When it does, the new total is stored. The result comes from
    ''' validarRelacionPorcentajeActivos, so an over-limit total surfaces as an exception rather
    ''' than as False.
    ''' </summary>
    Public Function calcularCostosControlesAsociadosAAmenaza(ByVal idEstudioAmenaza As Integer, ByVal costo As Decimal, ByVal db As IDataBase)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim datosEstudioAmenazaControl As DsEstudioAmenazaControl
        Dim costoTotal As Decimal
        Dim esMenor As Boolean
        datosEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesSeleccionadosPorIdEstudioAmenaza(idEstudioAmenaza, db)
        ' costoTotal ends as the sum of every row. For example, costs 100, 200 and 300 leave 600, and
        ' no rows leave 0. The candidate costo is then added on top.
        For Each control As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In datosEstudioAmenazaControl.TblEstudioAmenazaControl
            costoTotal = costoTotal + control.costoTotControl
        Next

        ' Validates the existing sum plus the candidate. With 600 already selected and a candidate
        ' of 150, the total checked is 750.
        esMenor = validarRelacionPorcentajeActivos(idEstudioAmenaza, costoTotal + costo, db)
        Return esMenor
    End Function

    ''' <summary>
    ''' Enforces that a threat's control total stays below ten percent of its asset value. Within
    ''' the limit, the total is written to the study threat and True is returned. At or above the
    ''' limit, a business-logic exception carrying the resource message is thrown and nothing is
    ''' written, so a caller never actually receives False.
    ''' </summary>
    Public Function validarRelacionPorcentajeActivos(ByVal idEstudioAmenaza As Integer, ByVal costoTotalControles As Decimal, ByVal db As IDataBase)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim datosEstudioAmenaza As DsEstudioAmenaza = daoEstudioAmenaza.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(idEstudioAmenaza, db)

        Dim valorTotalActivo As Decimal = datosEstudioAmenaza.TblEstudioAmenaza(0).valorTotalActivo
        ' Decimal times the Double literal is computed as a Double and converted back to Decimal.
        ' With an asset value of 50000, the limit is 5000.
        Dim costosControlesDe10 As Decimal = Convert.ToDecimal(valorTotalActivo * 0.1)

        ' The comparison is inclusive, so a total equal to the limit is rejected. With a limit of
        ' 5000, a total of 5000 throws and 4999.99 passes.
        If costoTotalControles >= costosControlesDe10 Then
            validarRelacionPorcentajeActivos = False
            Dim excep As New ExceptionLogicaNegocio
            Dim errorNegocio As ErrorLogicaNegocio = New ErrorLogicaNegocio()
            errorNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCostoControles)
            excep.agregarError(errorNegocio)
            Throw excep
        Else
            validarRelacionPorcentajeActivos = True
            daoEstudioAmenaza.ActualizarCostoTotalControlesEnEstudioAmenaza(idEstudioAmenaza, costoTotalControles, db)
        End If

    End Function

    ''' <summary>
    ''' Splits a threat's reduction among its controls in proportion to their effectiveness, stores
    ''' each control's share and reduction factor, and returns the re-read rows. For example,
    ''' effectiveness values 2 and 3 sum to 5. With a reduction of 40, the shares are 0.4 and 0.6
    ''' and the factors are 16 and 24.
    ''' </summary>
    Public Function CalcularEfectividadDeControlesPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dsResultado As DsEstudioAmenazaControl = New DsEstudioAmenazaControl()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim idEstudioAmenazaControl As Integer
        Dim valorEfectividad As Decimal
        Dim aporteControl As Decimal
        Dim factorReduccion As Decimal
        Dim dsControlParaReduccionPorAmenaza As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesParaCalcularAporteControlPorIdEstudioAmenaza(idEstudioAmenaza)
        ' The reduction and the effectiveness sum are read from row 0 before the transaction
        ' starts. A threat with no controls therefore fails here, before anything is written.
        Dim reduccionAmenaza As Integer = dsControlParaReduccionPorAmenaza.TblEstudioAmenazaControl(0).reduccionAmenaza
        Dim dsSumatoria As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarSumatoriaDeEfectividadControlPorAmenaza(idEstudioAmenaza)
        Dim sumaEfectividadControles As Decimal = dsSumatoria.TblEstudioAmenazaControl(0).sumaEfectividadControles
        Try
            db.BeginTran()
            ' Row 0 of the result dataset is the one handed to the DAO on every pass, carrying the
            ' current control's id, share and factor.
            For Each sumarFilas As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In dsControlParaReduccionPorAmenaza.TblEstudioAmenazaControl
                dsResultado.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsResultado.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
                idEstudioAmenazaControl = sumarFilas.idEstudioAmenazaControl
                valorEfectividad = sumarFilas.valorEfectividad
                ' The division is in Decimal, so an effectiveness sum of zero throws
                ' DivideByZeroException. The transaction then rolls back all updates already made.
                aporteControl = valorEfectividad / sumaEfectividadControles
                factorReduccion = aporteControl * reduccionAmenaza
                dsResultado.TblEstudioAmenazaControl(0).idEstudioAmenazaControl = idEstudioAmenazaControl
                dsResultado.TblEstudioAmenazaControl(0).aporteControl = aporteControl
                dsResultado.TblEstudioAmenazaControl(0).factorRedControl = factorReduccion
                daoEstudioAmenazaControl.ActualizarAporteAndReduccionControl(dsResultado.TblEstudioAmenazaControl(0), db)
            Next
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
        ' The rows are read again after the commit, so the caller sees the stored share and factor
        ' values.
        Return daoEstudioAmenazaControl.ConsultarControlesParaCalcularAporteControlPorIdEstudioAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Copies the display fields of a threat's controls (description, effectiveness, share,
    ''' reduction factor and total cost) into a new dataset, keeping the DAO's row order.
    ''' </summary>
    Public Function ArmarDatosDelControl(ByVal idEstudioAmenaza As Integer)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dsRegistros As DsEstudioAmenazaControl = New DsEstudioAmenazaControl()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim control As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesParaCalcularAporteControlPorIdEstudioAmenaza(idEstudioAmenaza)
        Dim idAmenazaControl As Integer
        ' Starts at zero and follows the row just added, so the index used for each copy always
        ' matches the newly added row.
        Dim posicion As Integer
        For Each resultadosControl As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In control.TblEstudioAmenazaControl
            dsRegistros.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsRegistros.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
            idAmenazaControl = resultadosControl.idControl
            dsRegistros.TblEstudioAmenazaControl(posicion).idControl = resultadosControl.idControl
            dsRegistros.TblEstudioAmenazaControl(posicion).descripcionControl = resultadosControl.descripcionControl
            dsRegistros.TblEstudioAmenazaControl(posicion).descripcionEfectividad = resultadosControl.descripcionEfectividad
            dsRegistros.TblEstudioAmenazaControl(posicion).aporteControl = resultadosControl.aporteControl
            dsRegistros.TblEstudioAmenazaControl(posicion).factorRedControl = resultadosControl.factorRedControl
            dsRegistros.TblEstudioAmenazaControl(posicion).costoTotalControl = resultadosControl.costoTotalControl
            posicion = posicion + 1
        Next
        Return dsRegistros
    End Function

    Public Function ConsultarControlesPorIdEstudioAmenazaParaFactorCosto(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Return daoEstudioAmenazaControl.ConsultarEstudioAmenazaControlPorIdEstudioAmenazaParaCalcularFactorCosto(idEstudioAmenaza)
    End Function


    ''' <summary>
    ''' Refreshes control selection and has-control flags for the threats returned by
    ''' ConsultarAmenazasPorIdEstudioQuePasanACuatro, using the caller's db without a transaction of
    ''' its own. The first pass marks existing relations as selected. The second pass re-queries the
    ''' same threats and sets each threat's has-control flag from whether a relation exists.
    ''' </summary>
    Public Sub ActualizacionDeTieneControlPorAmenaza(ByVal idEstudio As Integer, ByVal db As IDataBase)
        Dim existenciaControles As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim datosEstudioAmenazaControl As DsEstudioAmenazaControl
        Dim gestorDeEstudioAmenaza As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance()
        Dim dsEstudioAmenazaQuePasanACuatro As DsEstudioAmenaza
        Dim idControl, idEstudioAmenaza, idEstudioAmenazaControl As Integer
        Dim tieneElControl As Boolean
        'Cargo el Dataset con los valores para enviar al Dao
        Dim dsActualizaControl As DsEstudioAmenazaControl = New DsEstudioAmenazaControl()
        Dim tieneControl As Boolean

        Try
            dsEstudioAmenazaQuePasanACuatro = gestorDeEstudioAmenaza.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)
            For Each amenazasConCuatro As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenazaQuePasanACuatro.TblEstudioAmenaza
                idEstudioAmenaza = amenazasConCuatro.idEstudioAmenaza
                ' A threat with no controls from this query is skipped in the first pass, but it
                ' is still visited and flagged in the second pass.
                datosEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesDeAmenazaPorIdEstudioAmenazaConDb(idEstudioAmenaza, db)
                If datosEstudioAmenazaControl.TblEstudioAmenazaControl.Count > 0 Then
                    For Each Control As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In datosEstudioAmenazaControl.TblEstudioAmenazaControl
                        idControl = Control.idControl
                        'Consulto si existe la relacion del Control con la Amenaza
                        existenciaControles = daoEstudioAmenazaControl.ConsultarExistenciaDeControlesPorAmenaza(idEstudioAmenaza, idControl, db)
                        ' Only relations that already exist are updated. A control with no
                        ' relation to this threat is not created here.
                        If existenciaControles.TblEstudioAmenazaControl.Count > 0 Then
                            'Si existe la relacion se modifica el campo Tiene Control
                            idEstudioAmenazaControl = existenciaControles.TblEstudioAmenazaControl(0).idEstudioAmenazaControl
                            tieneElControl = True
                            ' A row is appended on each update, but row 0 is the one filled and
                            ' sent to the DAO, so every call writes the current relation with
                            ' seleccion set to True.
                            dsActualizaControl.TblEstudioAmenazaControl.AddTblEstudioAmenazaControlRow(dsActualizaControl.TblEstudioAmenazaControl.NewTblEstudioAmenazaControlRow())
                            dsActualizaControl.TblEstudioAmenazaControl(0).idEstudioAmenazaControl = idEstudioAmenazaControl
                            dsActualizaControl.TblEstudioAmenazaControl(0).seleccion = tieneElControl
                            daoEstudioAmenazaControl.ActualizarSeleccionDeControlesPorAmenaza(dsActualizaControl.TblEstudioAmenazaControl(0), db)
                        End If
                    Next
                Else
                    'Si no posee Control no tiene que hacer nada
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
        End Try

        ' The threat list is fetched again after the first pass, and each threat's flag is set to
        ' True or False, so threats that lost all relations are cleared as well.
        dsEstudioAmenazaQuePasanACuatro = gestorDeEstudioAmenaza.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)
        For Each amenazasConCuatro As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenazaQuePasanACuatro.TblEstudioAmenaza
            idEstudioAmenaza = amenazasConCuatro.idEstudioAmenaza
            'Plantilla de control donde verifica si existe la relacion del Control con la Amenaza en la tabla EstudioAmenazaControl
            existenciaControles = daoEstudioAmenazaControl.ConsultarExistenciaDeControlesPorAmenazaParaActualizarEstudioAmenaza(idEstudioAmenaza, db)
            If existenciaControles.TblEstudioAmenazaControl.Count > 0 Then
                tieneControl = True
            Else
                tieneControl = False
            End If
            Me.ActualizarTieneControl(idEstudioAmenaza, tieneControl, db)
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the IdentificarControlesNecesarios step of a study outside any batch save. It
    ''' acts only when the study's last finished step is not past this menu. For example, with a
    ''' menu id of 7, a last finished value of 5 or 7 updates the state, while 9 leaves it
    ''' unchanged. The connection is closed on every path.
    ''' </summary>
    Public Sub ManejarEstadosIdentificarControlesNecesarios(ByVal idEstudio As Integer)
        'Obtenemos la conexion de base de datos
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            ' Created directly rather than through the service locator.
            Dim daoProcesador As DaoProceso = New DaoProceso()

            Dim idMenu As Integer = daoProcesador.ObtenerMenu("IdentificarControlesNecesarios")

            Dim estadoUltimoTerminado As Integer = daoProcesador.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.TERMINADO, idMenu)

            If (estadoUltimoTerminado <= idMenu) Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", _
                                                 "IdentificarControlesNecesarios", EstadoPosible.EN_CURSO, db)

                ' The step is always set to EN_CURSO first, and advances to TERMINADO only when
                ' every threat of the study has a control.
                Dim existeRelacion As Boolean = AmenazaTieneControles(idEstudio)

                If (existeRelacion = True) Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", _
                                                     "IdentificarControlesNecesarios", EstadoPosible.TERMINADO, db)
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Returns the cost-benefit rows of a threat's selected controls, with estado set from whether
    ''' a cost has been entered. A row with costoTotControl 0 gets False, and any other value,
    ''' including a negative one, gets True.
    ''' </summary>
    Public Function ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim resultados As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(idEstudioAmenaza)
        For Each fila As DsEstudioAmenazaControl.TblEstudioAmenazaControlRow In resultados.TblEstudioAmenazaControl
            If fila.costoTotControl = 0 Then
                fila.estado = False
            Else
                fila.estado = True
            End If

        Next
        Return resultados
    End Function

    ''' <summary>
    ''' Returns the DAO's rows for this study threat and scenario pair, and callers check whether
    ''' the result is empty.
    ''' </summary>
    Public Function ConsultarExistenciaAmenazaEnEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim datosEstudioAmenazaControl As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarExistenciaAmenazaEnEstudioAmenazaControl(idEstudioAmenaza, idEstudioEscenario)
        Return datosEstudioAmenazaControl
    End Function

    ''' <summary>
    ''' Search variant of the company-and-threat control query, filtered by the given description
    ''' text, with no processing beyond the DAO call.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal descripcionControl As String) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dsEstudioAmenazaControlPorAmenaza As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(idEmpresa, idEstudioAmenaza, descripcionControl)
        Return dsEstudioAmenazaControlPorAmenaza
    End Function

    ''' <summary>
    ''' Search variant of the company-and-threat control query, filtered by one control id.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer) As DsEstudioAmenazaControl
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dsEstudioAmenazaControlPorAmenaza As DsEstudioAmenazaControl = daoEstudioAmenazaControl.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(idEmpresa, idEstudioAmenaza, idControl)
        Return dsEstudioAmenazaControlPorAmenaza
    End Function

    ''' <summary>
    ''' Reports whether every threat of the study has a control. It returns False as soon as any row
    ''' from the without-control query has a DBNull idControl. An empty result returns True. Any
    ''' exception also returns False, so a failed query leaves the workflow step at EN_CURSO rather
    ''' than TERMINADO.
    ''' </summary>
    Private Function AmenazaTieneControles(ByVal idEstudio As Integer) As Boolean
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Try
            Dim resultados As DataSet = daoEstudioAmenaza.ConsultarEstudioAmenazaSinControl(idEstudio)
            Dim i As Integer

            For i = 0 To resultados.Tables(0).Rows.Count - 1
                If IsDBNull(resultados.Tables(0).Rows(i)("idControl")) Then
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class

End Namespace
