' Business logic for auditing control compliance within an audit plan. It records which study a
' plan covers, lists the offices with progress flags, builds the blank and the filled-in guides,
' and saves answers. Every method fetches its data-access objects from LocalizadorAccesoDatos on
' each call, and guide writes run inside BeginTran/CommitTran with RollbackTran on error and Close
' in every case. Saving a whole guide then rolls PE and RR figures upward in a fixed order: threat
' in office, office, threat in area, area, and threat in study. Each level reads what the level
' below it has just stored.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.PlanAuditoria
Namespace GestorAuditoriaSGR
''' <summary>
''' Singleton with no per-instance state. Every member works only from its arguments and from DAOs
''' fetched on each call, so the shared instance carries nothing from one call to the next.
''' </summary>
Public Class GestorGuiaCumplimientoControl

#Region "Atributos"
    ''' <summary>
    ''' Created lazily by getInstance on its first call and reused for the life of the process.
    ''' </summary>
    Private Shared instance As GestorGuiaCumplimientoControl = Nothing
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Private so callers can only get the object through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Creates the instance the first time it is called and returns that same object on every later
    ''' call.
    ''' </summary>
    Public Shared Function getInstance() As GestorGuiaCumplimientoControl
        If IsNothing(instance) Then
            instance = New GestorGuiaCumplimientoControl()
        End If
        Return instance
    End Function
#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Pass-through to the DAO, with no extra filtering or calculation.
    ''' </summary>
    Public Function ConsultarSeleccionEstudioParaVerificarCumplimientoControles(ByVal idPlanAuditoria As Integer) As DsEstudioAuditoria
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)

        Return dao.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)

    End Function

    ''' <summary>
    ''' Inserts the plan-to-study relation only when no such relation exists yet. Calling it again
    ''' with the same pair does nothing, so it can be repeated without creating duplicates. The
    ''' existence check runs before the transaction starts.
    ''' </summary>
    Public Sub GuardarSeleccionEstudio(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim ds As DsEstudioAuditoria = CType(dao.ConsultarExistenciaRelacionAuditoriaEstudio(idPlanAuditoria, idEstudio), DsEstudioAuditoria)

        ' A non-empty result means the pair is already linked, and the Else branch deliberately
        ' writes nothing.
        If ds.TblEstudioAuditoria.Count = 0 Then
            Try
                ' The insert is passed the same database object so it joins this transaction. The
                ' rollback undoes it on failure, and Finally closes the connection on both the
                ' success and the error path.
                database.BeginTran()
                dao.GuardarSeleccionEstudioParaAuditoriaCumplimientoControles(idPlanAuditoria, idEstudio, database)
                database.CommitTran()
            Catch ex As Exception
                database.RollbackTran()
                Throw ex
            Finally
                database.Close()
            End Try
        Else
            'Si existe el registro en la relacion no se debe guardar nada...
        End If
    End Sub

    ''' <summary>
    ''' Returns the office rows for the plan with two flags filled in. respondida is set on each
    ''' office whose guide has every question answered. seleccionTodo on the first row says whether
    ''' every office has seleccionImprimir set. For example, with 3 offices of which 2 are marked,
    ''' seleccionTodo ends up False.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaAuditoriaCumplControl(ByVal idPlanAuditoria As Integer) As DsEstudioOficina
        Dim dao As IDaoEstudioOficinaAuditoria = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria), IDaoEstudioOficinaAuditoria)
        Dim ds As DsEstudioOficina = dao.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)
        Dim rowCount As Integer = ds.TblEstudioOficina.Count
        Dim daoGuiaCumplControl As IDaoGuiaCumplimientoControl
        Dim dsGuiaCumplControl As DsGuiaAutoaseguramientoControl
        Dim countOficinasRespondidas As Integer
        Dim countPreguntasRespondidas As Integer

        ' An empty result is returned unchanged, which also keeps the code from indexing row 0
        ' further down.
        If rowCount = 0 Then
            Return ds
        End If

        daoGuiaCumplControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        countOficinasRespondidas = 0

        ' Issues one guide query per office row, so the number of database calls grows with the
        ' number of offices.
        For Each row As DsEstudioOficina.TblEstudioOficinaRow In ds.TblEstudioOficina.Rows
            ' Offices are counted here by their seleccionImprimir flag, not by whether their guide
            ' is answered.
            If row.seleccionImprimir Then
                countOficinasRespondidas = countOficinasRespondidas + 1
            End If

            dsGuiaCumplControl = daoGuiaCumplControl.ConsultarGuiaPorIdOficinaParaAuditoria(row.idEstudioOficinaAuditoria, row.idPlanAuditoria)
            countPreguntasRespondidas = 0

            For Each rowGuiaCumplControl As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaCumplControl.TblGuiaAutoaseguramientoControl.Rows
                ' A question counts as answered when idRespuestaEmpresa is non-zero, because 0
                ' marks an unanswered question.
                If rowGuiaCumplControl.idRespuestaEmpresa <> 0 Then
                    countPreguntasRespondidas = countPreguntasRespondidas + 1
                End If
            Next

            ' respondida is only ever set to True here and is never reset to False. With a guide
            ' of 4 questions and 4 answered the flag is set; with 3 answered it keeps the value it
            ' was loaded with. A guide with no rows gives 0 = 0, so it is also set.
            If countPreguntasRespondidas = dsGuiaCumplControl.TblGuiaAutoaseguramientoControl.Count Then
                row.respondida = True
            End If
        Next

        ' The summary flag is stored on the first row only, so callers must read seleccionTodo
        ' from row 0.
        If countOficinasRespondidas = rowCount Then
            ds.TblEstudioOficina(0).seleccionTodo = True
        Else
            ds.TblEstudioOficina(0).seleccionTodo = False
        End If

        Return ds
    End Function

    ''' <summary>
    ''' Loads the unanswered guide rows for the study and stamps each one with the supervisor and
    ''' executor positions for its area and control pair. The positions are written onto the
    ''' returned rows in memory.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoControlSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
        Dim ds As DsGuiaAutoaseguramientoControl = dao.GenerarGuiasCumplimientoControlSinResponder(idEstudio)
        Dim dsEstudioAreaControl As DsEstudioAreaControl

        For Each row As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In ds.TblGuiaAutoaseguramientoControl.Rows
            ' Makes one lookup per guide row and takes the first row of the result, so each area
            ' and control pair needs at least one matching row.
            dsEstudioAreaControl = daoGuiaAutoaseguramientoControl.ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(row.idEstudioArea, row.idEstudioControl)
            row.idCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor
            row.nombreCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoSupervisor
            row.idCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor
            row.nombreCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoEjecutor
        Next

        Return ds
    End Function

    ''' <summary>
    ''' Pass-through to the DAO for the controls of one office and threat.
    ''' </summary>
    Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)

        Return dao.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(idEstudioOficinaAuditoria, idEstudioAmenaza)

    End Function

    ''' <summary>
    ''' Saves one answer. The answer id and its numeric value are resolved from idRespuestaEmpresa,
    ''' then written in one transaction through the DAO's row-based save. Unlike the batch save
    ''' below, this method does not recalculate any PE or RR figures.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuiaCumplControlSGR(ByVal idGuiaCumplControlAud As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        Dim daoRespuesta As IDaoRespuesta = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)
        Dim database As IDataBase
        Dim ds As New DsGuiaAutoaseguramientoControl
        Dim idRespuesta As Integer
        Dim valorRespuesta As Integer
        Dim dsRespuesta As DsRespuesta

        ' The first matching row supplies both idRespuesta and valorRespuesta.
        dsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        idRespuesta = dsRespuesta.TblRespuesta(0).idRespuesta
        valorRespuesta = dsRespuesta.TblRespuesta(0).valorRespuesta

        ' A throwaway one-row dataset is built only because the DAO save takes a typed row, not
        ' loose values.
        ds.TblGuiaAutoaseguramientoControl.AddTblGuiaAutoaseguramientoControlRow(ds.TblGuiaAutoaseguramientoControl.NewTblGuiaAutoaseguramientoControlRow)
        ds.TblGuiaAutoaseguramientoControl(0).idRespuestaEmpresa = idRespuestaEmpresa
        ds.TblGuiaAutoaseguramientoControl(0).idRespuesta = idRespuesta
        ds.TblGuiaAutoaseguramientoControl(0).valorRespuesta = valorRespuesta
        ds.TblGuiaAutoaseguramientoControl(0).idGuiaCumplControlAud = idGuiaCumplControlAud
        ds.TblGuiaAutoaseguramientoControl(0).comentario = comentario

        database = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            database.BeginTran()
            dao.GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza(ds.TblGuiaAutoaseguramientoControl(0), database)
            database.CommitTran()
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Saves every row of one office and threat guide in a single transaction, then recalculates PE
    ''' and RR up the chain. It needs at least one row: row 0 supplies the office, threat-in-area,
    ''' area and threat ids for the whole batch, so every row is expected to share them.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza(ByVal dsGuiaCumplimiento As DsGuiaAutoaseguramientoControl)
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        Dim daoRespuesta As IDaoRespuesta = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)
        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsRespuesta As DsRespuesta
        Dim idEmpresa As Integer
        Dim daoEstudioOficinaAud As IDaoEstudioOficinaAuditoria
        Dim dsEstudioOficina As DsEstudioOficina

        Try
            database.BeginTran()
            ' Writes idRespuesta and valorRespuesta back into the caller's rows. The office threat
            ' calculation later sums those same rows, so this step must come first.
            For Each row As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl.Rows
                ' An unanswered row (idRespuestaEmpresa = 0) is saved with answer 0 and value 0
                ' rather than skipped.
                If row.idRespuestaEmpresa <> 0 Then
                    dsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(row.idRespuestaEmpresa)
                    row.idRespuesta = dsRespuesta.TblRespuesta(0).idRespuesta
                    row.valorRespuesta = dsRespuesta.TblRespuesta(0).valorRespuesta
                Else
                    row.idRespuesta = 0
                    row.valorRespuesta = 0
                End If
                dao.GuardarEvaluacionAuditoriaCumplimientoControlPorAmenaza(row, database)
            Next
            ' The commit comes before the rollup, so the answers stay saved even if a later
            ' recalculation throws. The rollup calls do not run inside this transaction.
            database.CommitTran()
        Catch ex As Exception
            database.RollbackTran()
            Throw ex
        Finally
            database.Close()
        End Try

        ' The company id is taken from the office record and is needed by every mapping from
        ' percentage to protection id below.
        daoEstudioOficinaAud = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria), IDaoEstudioOficinaAuditoria)
        dsEstudioOficina = daoEstudioOficinaAud.ConsultarNombresAreaYOficinaParaAuditoria(dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficinaAuditoria)
        idEmpresa = dsEstudioOficina.TblEstudioOficina(0).idEmpresa

        ' Lower levels are written first because each higher level reads the figures saved by the
        ' level beneath it. The Boolean results are ignored: a level that returns False writes
        ' nothing, and the next level still runs its own completeness check.
        Me.CalcularYGuardarPEyRRParaAmenazaDeOficina(dsGuiaCumplimiento, idEmpresa)
        Me.CalcularYGuardarPEyRRParaOficina(dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficinaAuditoria, idEmpresa)

        'GUARDAR PE y RR PARA AREA 
        Me.CalcularYGuardarPEyRRParaAmenazaDeArea(dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenazaArea, idEmpresa)
        Me.CalcularYGuardarPEyRRParaArea(dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioArea, idEmpresa)

        'GUARDAR PE y RR PARA ESTUDIO
        Me.CalcularYGuardarPEyRRParaAmenazaDeEstudio(dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza, idEmpresa)

    End Sub

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Computes PE for one threat in one office as the answer values summed over the maximum
    ''' possible, with 5 points per control, and sets RR = 100 − PE. For example, 4 controls
    ''' answered 5, 4, 3 and 0 give 12 out of 20, so PE is 60 and RR is 40. It returns False and
    ''' saves nothing while any control is unanswered.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaAmenazaDeOficina(ByVal dsGuiaCumplimiento As DsGuiaAutoaseguramientoControl, ByVal idEmpresa As Integer) As Boolean
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)

        'Calcular porcentaje PE para amenaza de estudio
        Dim countControlesPlaneados As Integer = dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl.Count
        Dim countControlesSeleccionados As Integer
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim promedio As Decimal
        Dim promedioPe As Decimal
        Dim totalMaximo As Decimal
        Dim sumaValorRespuestas As Decimal
        Dim promedioRR As Decimal

        For Each row As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl.Rows
            If row.idRespuestaEmpresa <> 0 Then
                countControlesSeleccionados = countControlesSeleccionados + 1
            End If
        Next

        ' Every planned control must have a non-zero idRespuestaEmpresa before any percentage is
        ' produced.
        If countControlesSeleccionados = countControlesPlaneados Then
            totalMaximo = countControlesPlaneados * 5
            For Each row As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl.Rows
                sumaValorRespuestas = sumaValorRespuestas + row.valorRespuesta
            Next

            promedioPe = (sumaValorRespuestas / totalMaximo) * 100
            promedioRR = 100 - promedioPe

            ' The percentage is mapped to the company's protection id through a lookup, and the
            ' first row is used. The id is held in a Decimal and converted with CInt when stored.
            dsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioPe, idEmpresa)
            promedio = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            'Guardar porcentaje PE para la amenaza de estudio

            Dim dsEstudioAmenazaOficina As New DsEstudioAmenazaOficina
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.AddTblEstudioAmenazaOficinaRow(dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.NewTblEstudioAmenazaOficinaRow)
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).proteccionExistenteMonitoreo = promedioPe
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).riesgoResidualMonitoreo = promedioRR
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idProteccionEmpresaMonitoreo = CInt(promedio)
            ' The audit office id is stored in the idEstudioOficina column. The office and threat
            ' keys come from row 0 of the guide.
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idEstudioOficina = dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficinaAuditoria
            dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idEstudioAmenaza = dsGuiaCumplimiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza

            Try
                ' This save runs on its own and not inside the caller's transaction, so earlier
                ' saves stay in place if it fails.
                daoEstudioAmenazaOficina.GuardarPEyRRDeAuditoriaCumplControl(dsEstudioAmenazaOficina)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Recalculates an office's figures once every threat of the office in the current audit plan
    ''' has a protection id. The office PE itself comes from the DAO. This method only derives RR =
    ''' 100 − PE, maps PE to a protection id, and saves the result. For example, a PE of 72.5 gives
    ''' an RR of 27.5.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaOficina(ByVal idEstudioOficinaAuditoria As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)
        Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina
        Dim dsEstudioOficina As DsEstudioOficina
        Dim daoEstudioOficinaAud As IDaoEstudioOficinaAuditoria = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria), IDaoEstudioOficinaAuditoria)
        Dim daoAuditoria As IDaoAuditoria = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAuditoria), IDaoAuditoria)
        ' The current audit plan is loaded with a fixed idEstudio of 1 for the company, and the
        ' first returned plan is used.
        Dim idEstudio As Integer = 1
        Dim dsPlanAuditoria As DsPlanAuditoria
        Dim idPlanAuditoria As Integer

        dsPlanAuditoria = daoAuditoria.CargarAuditoriaActual(idEmpresa, idEstudio)
        idPlanAuditoria = dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria

        dsEstudioAmenazaOficina = daoEstudioAmenazaOficina.ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAOficina(idEstudioOficinaAuditoria, idPlanAuditoria)

        Dim countAmenazasAudCumpControles As Integer = dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count
        Dim countAmenazasConPEyRR As Integer

        For Each rowEstudioAmenazaOficina As DsEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Rows
            ' A threat counts as finished once idProteccionEmpresaMonitoreo is non-zero, which the
            ' threat-in-office step above sets. An office with no threats gives 0 = 0 and goes
            ' ahead.
            If rowEstudioAmenazaOficina.idProteccionEmpresaMonitoreo <> 0 Then
                countAmenazasConPEyRR = countAmenazasConPEyRR + 1
            End If
        Next

        If countAmenazasConPEyRR = countAmenazasAudCumpControles Then
            Dim idProteccionEmpresa As Integer
            Dim promedioPE As Decimal
            Dim promedioRR As Decimal
            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual
            Dim dsProteccionRiesgo As DsProteccionRiesgo

            dsEstudioOficina = daoEstudioOficinaAud.ObtenerPEdeOficinaSegunAuditoriaCumplControles(idEstudioOficinaAuditoria)
            ' The stored value is a Double and is converted to Decimal for the arithmetic and the
            ' lookup, then back to Double when saved.
            promedioPE = CDec(dsEstudioOficina.TblEstudioOficina(0).proteccionExistenteMonitoreo)

            promedioRR = 100 - promedioPE

            daoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioPE, idEmpresa)
            idProteccionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            'Guardar porcentaje PE para Oficina
            dsEstudioOficina = New DsEstudioOficina
            ' A new one-row dataset carries only the figures and the key to the DAO, so the row
            ' loaded earlier is not the one that gets saved.
            dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
            dsEstudioOficina.TblEstudioOficina(0).proteccionExistenteMonitoreo = CDbl(promedioPE)
            dsEstudioOficina.TblEstudioOficina(0).riesgoResidualMonitoreo = CDbl(promedioRR)
            dsEstudioOficina.TblEstudioOficina(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
            dsEstudioOficina.TblEstudioOficina(0).idEstudioOficina = idEstudioOficinaAuditoria

            Try
                daoEstudioOficinaAud.GuardarPEyRRDeAuditoriaCumplControlesParaOficina(dsEstudioOficina)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rolls up to the threat-in-area level. It runs once every office threat linked to this threat
    ''' in area has a protection id. It then reads the DAO-computed PE, derives RR = 100 − PE, maps
    ''' PE to a protection id and saves. It returns False without writing otherwise.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaAmenazaDeArea(ByVal idEstudioAmenazaArea As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)

        Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina = daoEstudioAmenazaOficina.ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAAmenazaArea(idEstudioAmenazaArea)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        Dim idProteccionEmpresa As Integer
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim promedioPE As Decimal
        Dim promedioRR As Decimal

        Dim countAmenazasAudCumpControles As Integer = dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count
        Dim countAmenazasConPEyRR As Integer

        For Each rowEstudioAmenazaOficina As DsEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Rows
            ' The rows checked here are the ones written by
            ' CalcularYGuardarPEyRRParaAmenazaDeOficina for every office under this area threat.
            If rowEstudioAmenazaOficina.idProteccionEmpresaMonitoreo <> 0 Then
                countAmenazasConPEyRR = countAmenazasConPEyRR + 1
            End If
        Next

        If countAmenazasConPEyRR = countAmenazasAudCumpControles Then
            dsEstudioAmenazaArea = daoEstudioAmenazaArea.ObtenerPEdeEstudioAmenazaAreaParaAuditoriaCumplControles(idEstudioAmenazaArea)
            ' PE comes from the DAO rather than being averaged here, and it is converted from
            ' Double to Decimal.
            promedioPE = CDec(dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).proteccionExistenteMonitoreo)

            promedioRR = 100 - promedioPE

            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioPE, idEmpresa)
            idProteccionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            'Guardar PE PARA AREA 

            dsEstudioAmenazaArea = New DsEstudioAmenazaArea
            dsEstudioAmenazaArea.TblEstudioAmenazaArea.AddTblEstudioAmenazaAreaRow(dsEstudioAmenazaArea.TblEstudioAmenazaArea.NewTblEstudioAmenazaAreaRow)
            dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).proteccionExistenteMonitoreo = CDbl(promedioPE)
            dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).riesgoResidualMonitoreo = CDbl(promedioRR)
            dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
            dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idEstudioAmenazaArea = idEstudioAmenazaArea
            Try
                daoEstudioAmenazaArea.GuardarPEyRRDeAuditoriaCumplControlesDeEstudioAmenazaArea(dsEstudioAmenazaArea)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rolls up to the area. It runs when every threat in area under the area has a protection id,
    ''' then repeats the pattern of reading PE, deriving RR = 100 − PE, mapping to a protection id
    ''' and saving.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaArea(ByVal idEstudioArea As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)
        Dim daoEstudioArea As IDaoEstudioArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea), IDaoEstudioArea)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        Dim dsEstudioArea As DsEstudioArea

        dsEstudioAmenazaArea = daoEstudioAmenazaArea.ConsultarAmenazasPorIdEstudioAreaParaAuditoriaCumplControles(idEstudioArea)

        Dim idProteccionEmpresa As Integer
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim promedioPE As Decimal
        Dim promedioRR As Decimal

        Dim countAmenazasAudCumpControles As Integer = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Count
        Dim countAmenazasConPEyRR As Integer

        For Each rowEstudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
            ' These flags are set by CalcularYGuardarPEyRRParaAmenazaDeArea, which the batch save
            ' calls just before this method.
            If rowEstudioAmenazaArea.idProteccionEmpresaMonitoreo <> 0 Then
                countAmenazasConPEyRR = countAmenazasConPEyRR + 1
            End If
        Next

        If countAmenazasConPEyRR = countAmenazasAudCumpControles Then

            ' The area PE is read through the DAO and treated as a percentage out of 100.
            dsEstudioArea = daoEstudioArea.ObtenerPEdeEstudioAreaParaAuditoria(idEstudioArea)
            promedioPE = CDec(dsEstudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo)

            promedioRR = 100 - promedioPE

            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioPE, idEmpresa)
            idProteccionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            'Guardar PE PARA ESTUDIO AMENAZA AREA

            dsEstudioArea = New DsEstudioArea
            dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow)
            dsEstudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo = CDbl(promedioPE)
            dsEstudioArea.TblEstudioArea(0).riesgoResidualMonitoreo = CDbl(promedioRR)
            dsEstudioArea.TblEstudioArea(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
            dsEstudioArea.TblEstudioArea(0).idEstudioArea = idEstudioArea

            Try
                daoEstudioArea.GuardarPEyRRDeAuditoriaCumplControlParaArea(dsEstudioArea)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Last rollup level, the threat in the study. It runs when every area row for the threat has a
    ''' protection id. Besides the protection id, it also stores the idPorcentaje returned by the
    ''' same lookup row.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaAmenazaDeEstudio(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea
        Dim dsEstudioAmenaza As DsEstudioAmenaza

        ' The DAO result is cast to the typed DsEstudioAmenazaArea so its typed rows can be read.
        dsEstudioAmenazaArea = CType(daoEstudioAmenazaArea.ConsultarAmenazasDeAreaParaAuditoriaCumplControlesPorIdEstudioAmenaza(idEstudioAmenaza), DsEstudioAmenazaArea)

        Dim idProteccionEmpresa As Integer
        Dim idPorcentaje As Integer
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim promedioPE As Decimal
        Dim promedioRR As Decimal

        Dim countAmenazasAudCumpControles As Integer = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Count
        Dim countAmenazasConPEyRR As Integer

        For Each rowEstudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
            If rowEstudioAmenazaArea.idProteccionEmpresaMonitoreo <> 0 Then
                countAmenazasConPEyRR = countAmenazasConPEyRR + 1
            End If
        Next

        If countAmenazasConPEyRR = countAmenazasAudCumpControles Then
            dsEstudioAmenaza = daoEstudioAmenaza.ObtenerPEdeEstudioAmenazaParaAuditoriaCumplControles(idEstudioAmenaza)
            ' This level reads and writes porcentajePE and porcentajeRR rather than the monitoring
            ' columns used at the lower levels. porcentajePE is assigned to a Decimal without an
            ' explicit conversion.
            promedioPE = dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajePE

            promedioRR = 100 - promedioPE

            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(promedioPE, idEmpresa)
            idProteccionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
            ' Both ids come from the first lookup row, so the percentage band and the protection
            ' id saved together always belong to the same band.
            idPorcentaje = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idPorcentaje

            'Guardar PE PARA AMENAZA DE ESTUDIO 

            dsEstudioAmenaza = New DsEstudioAmenaza
            dsEstudioAmenaza.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsEstudioAmenaza.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
            dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajePE = promedioPE
            dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajeRR = promedioRR
            dsEstudioAmenaza.TblEstudioAmenaza(0).idProteccionEmpresaMonitoreo = idProteccionEmpresa
            dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza = idEstudioAmenaza
            dsEstudioAmenaza.TblEstudioAmenaza(0).idPorcentajeMonitoreo = idPorcentaje

            Try
                daoEstudioAmenaza.GuardarPEyRRDeAuditoriaCumplControlesDeAmenaza(dsEstudioAmenaza)
                Return True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Public pass-through that returns a single guide row by its id.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)

        Return dao.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' Same enrichment as GenerarGuiasCumplimientoControlSinResponder, but applied to the filled-in
    ''' guides for the report. Each row gets its supervisor and executor positions from the first
    ''' row of a lookup per area and control.
    ''' </summary>
    Public Function GenerarReporteGuiasCumplControlesDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
        Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
        Dim dao As IDaoGuiaCumplimientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl), IDaoGuiaCumplimientoControl)
        Dim ds As DsGuiaAutoaseguramientoControl = dao.GenerarGuiasCumplimeintoControlesDiligenciada(idEstudio)
        Dim dsEstudioAreaControl As DsEstudioAreaControl

        For Each row As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In ds.TblGuiaAutoaseguramientoControl.Rows
            ' Makes one lookup per report row, and each pair must return at least one row because
            ' row 0 is read without a check.
            dsEstudioAreaControl = daoGuiaAutoaseguramientoControl.ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(row.idEstudioArea, row.idEstudioControl)
            row.idCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor
            row.nombreCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoSupervisor
            row.idCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor
            row.nombreCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoEjecutor
        Next

        Return ds
    End Function
#End Region

End Class
End Namespace
