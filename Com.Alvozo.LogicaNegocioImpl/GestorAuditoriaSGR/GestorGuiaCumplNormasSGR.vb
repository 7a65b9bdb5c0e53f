' Business logic for compliance-with-norms audit guides, kept as a lazily created singleton whose
' data-access objects are fetched from LocalizadorAccesoDatos on every call. Read methods mostly
' pass through to those objects, but ConsultarAreasOficinasParaAuditoriaCumplNormas also marks
' offices whose guide is fully answered. GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR
' saves a chapter's answers in one transaction. It then recalculates the PE and RR percentages
' level by level: chapter per office, office, chapter per area, area and finally chapter. Each
' level stores a row only when every row it checks at the level below has a nonzero
' idProteccionEmpresaAuditoria, and that is the field the preceding step fills, so the call order
' matters.
Imports Com.Alvozo.LogicaNegocio
Namespace GestorAuditoriaSGR
Public Class GestorGuiaCumplNormasSGR

    ''' <summary>
    ''' Holds the single instance, created on the first getInstance call. The class keeps no other
    ''' state, so every method works only from its arguments and from the data-access objects it
    ''' fetches.
    ''' </summary>
    Private Shared instance As GestorGuiaCumplNormasSGR = Nothing

    ''' <summary>
    ''' Private so that callers must go through getInstance.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Returns the same object on every call, creating it only when the shared field is still
    ''' Nothing.
    ''' </summary>
    Public Shared Function getInstance() As GestorGuiaCumplNormasSGR
        If IsNothing(instance) Then
            instance = New GestorGuiaCumplNormasSGR()
        End If

        Return instance
    End Function

    ''' <summary>
    ''' Loads the offices of a plan and audit type. Each office whose guide rows all carry a nonzero
    ''' idRespuestaEmpresa gets respondida set to True. The table-wide seleccionTodo summary is set
    ''' from the seleccionImprimir flags, and the dataset the DAO returned is handed back with these
    ''' changes.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria As Integer, tipoAuditoria As Integer) As Com.Alvozo.LogicaNegocio.DsOficinaAuditoria
        Dim daoOficinaAuditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria)
        Dim dsOficinaAuditoria As DsOficinaAuditoria
        dsOficinaAuditoria = daoOficinaAuditoria.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, tipoAuditoria)
        Dim contador As Integer
        Dim contadorRespondidas As Integer
        Dim contadorNormas As Integer
        Dim dsNormasGuia As DsGuiaGuiaCumplimientoNorma
        contador = dsOficinaAuditoria.TblOficinaAuditoria.Count
        ' With no offices there is no row 0 to hold seleccionTodo, so the empty dataset goes back
        ' untouched.
        If contador = 0 Then
            Return dsOficinaAuditoria
        End If
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        contadorRespondidas = 0

        For Each dr As DsOficinaAuditoria.TblOficinaAuditoriaRow In dsOficinaAuditoria.TblOficinaAuditoria.Rows
            ' Counts the offices already flagged for printing; this count only feeds the
            ' seleccionTodo summary set after the loop.
            If dr.seleccionImprimir = True Then
                contadorRespondidas = contadorRespondidas + 1
            End If
            ' Issues one guide query per office row, using the plan id stored on the row rather
            ' than the method argument.
            dsNormasGuia = daoGuiaCumplimientoNorma.ConsultarGuiaPorIdOficinaParaAuditoriaCumplControles(dr.idOficinaAuditoria, dr.idPlanAuditoria)
            contadorNormas = 0
            For Each normasGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow In dsNormasGuia.TblGuiaGuiaCumplimientoNorma

                ' An idRespuestaEmpresa of 0 means the norm has not been answered yet.
                If normasGuia.idRespuestaEmpresa <> 0 Then
                    contadorNormas += 1
                End If
            Next
            ' With 4 norms of which 3 are answered, 3 differs from 4 and respondida is left as the
            ' DAO returned it, because this code never sets it to False. A guide with no rows
            ' gives 0 = 0, so that office counts as answered.
            If contadorNormas = dsNormasGuia.TblGuiaGuiaCumplimientoNorma.Count Then
                'Controles que ya se hayan guardado
                dr.respondida = True
            End If
        Next
        ' The summary lives only on row 0. For example, 3 offices with 3 flagged gives True, while
        ' 2 of 3 flagged gives False.
        If contadorRespondidas = contador Then
            dsOficinaAuditoria.TblOficinaAuditoria(0).seleccionTodo = True
        Else
            dsOficinaAuditoria.TblOficinaAuditoria(0).seleccionTodo = False
        End If
        Return dsOficinaAuditoria
    End Function

    ''' <summary>
    ''' Straight pass-through; the guide generation itself happens in the DAO.
    ''' </summary>
    Public Function GenerarGuiasCumplimientoNormasSGRSinResponder(ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer) As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma

        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Return daoGuiaCumplimientoNorma.GenerarGuiasCumplimientoNormasSinResponder(idPlanAuditoria, tipoAuditoria)
    End Function

    ''' <summary>
    ''' Pass-through that returns the guide rows of one office and chapter.
    ''' </summary>
    Public Function ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(idOficinaAuditoria As Integer, idCapitulo As Integer) As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Return daoGuiaCumplimientoNorma.ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(idOficinaAuditoria, idCapitulo)
    End Function

    ''' <summary>
    ''' Saves one answer for one guide row. It resolves idRespuestaEmpresa to its idRespuesta and
    ''' valorRespuesta, builds a one-row dataset and writes it inside a transaction. This path
    ''' stores only the row; the PE and RR recalculation runs only from
    ''' GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR.
    ''' </summary>
    Public Sub GuardarRespuestaDePreguntaGuiaNorma(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Dim daoRespuesta As Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoRespuesta), Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta)
        Dim dtbRespuesta As DsRespuesta
        Dim dataBase As Alvozo.AccesoDatos.IDataBase
        Dim idRespuesta As Integer
        Dim dsGuiaNorma As New DsGuiaGuiaCumplimientoNorma
        Dim valorRespuesta As Integer
        ' The lookup must return at least one row, because only row 0 is read. It runs before the
        ' transaction is opened.
        dtbRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        idRespuesta = dtbRespuesta.TblRespuesta(0).idRespuesta
        valorRespuesta = dtbRespuesta.TblRespuesta(0).valorRespuesta

        ' The dataset is new, so after this add, index 0 is exactly the row being filled below.
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma.AddTblGuiaGuiaCumplimientoNormaRow(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma.NewTblGuiaGuiaCumplimientoNormaRow())
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idRespuestaEmpresa = idRespuestaEmpresa
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idRespuesta = idRespuesta
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).valorRespuesta = valorRespuesta
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idGuiaCumplimientoNorma = idGuia
        dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).comentario = comentario

        ' The database handle is fetched only after the lookups, so only the save itself runs
        ' inside the transaction.
        dataBase = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Alvozo.AccesoDatos.IDataBase)
        Try
            dataBase.BeginTran()

            ' Passing the same dataBase object lets the DAO write join this transaction.
            daoGuiaCumplimientoNorma.GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0), dataBase)

            dataBase.CommitTran()

        Catch ex As Exception
            ' Undoes the partial write, then rethrows so the caller still sees the failure.
            dataBase.RollbackTran()

            Throw ex
        Finally
            ' Closes the connection whether the commit succeeded or the rollback ran.
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Pass-through that fetches a single guide row by its id.
    ''' </summary>
    Public Function ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(ByVal idGuia As Integer) As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Return daoGuiaCumplimientoNorma.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(idGuia)
    End Function

    ''' <summary>
    ''' Saves every guide row of one chapter and office in a single transaction, then runs the five
    ''' PE and RR recalculation steps. The dataset must hold at least one row. Row 0 supplies the
    ''' office, area, plan and chapter ids for all later steps, so every row is expected to share
    ''' them.
    ''' </summary>
    Public Sub GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR(ByVal dsGuiaNorma As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma)
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Dim daoOficinaAuditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria
        Dim daoRespuesta As Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoRespuesta), Alvozo.AccesoDatos.ConfiguracionElementoSGR.IDaoRespuesta)
        Dim dataBase As Alvozo.AccesoDatos.IDataBase = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Alvozo.AccesoDatos.IDataBase)
        Dim dtbRespuesta As DsRespuesta
        Dim dsOficinaAuditoria As DsOficinaAuditoria
        Dim idEmpresa As Integer
        Try
            dataBase.BeginTran()

            For Each guiaCumplNorma As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow In dsGuiaNorma.TblGuiaGuiaCumplimientoNorma

                ' Rows are updated in place. CalcularYGuardarPEyRRParaCapituloPorOficina later
                ' reads valorRespuesta from these same rows, so it sees the resolved values.
                If guiaCumplNorma.idRespuestaEmpresa <> 0 Then
                    'Para capturar el idRespuesta seleccionada
                    dtbRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(guiaCumplNorma.idRespuestaEmpresa)
                    ' Copies the catalog's answer id and its numeric score onto the row; the score
                    ' drives the PE average.
                    guiaCumplNorma.idRespuesta = dtbRespuesta.TblRespuesta(0).idRespuesta
                    guiaCumplNorma.valorRespuesta = dtbRespuesta.TblRespuesta(0).valorRespuesta
                Else
                    ' Unanswered rows are stored with 0 for both fields, so they are saved without
                    ' a score.
                    guiaCumplNorma.idRespuesta = 0
                    guiaCumplNorma.valorRespuesta = 0
                End If
                ' Every row is written through the shared dataBase, so one failing row rolls back
                ' the whole chapter.
                daoGuiaCumplimientoNorma.GuardarEvaluacionAuditoriaCumplimientoNormaPorCapitulo(guiaCumplNorma, dataBase)
            Next

            dataBase.CommitTran()
        Catch ex As Exception
            ' A failure rolls back every row saved so far in the loop, then the exception
            ' propagates and none of the recalculations below run.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        'Una vez evaluado el control  se deben recalcular los Pe y RR de las entidades para que se
        'tengan los datos actualizados
        daoOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria)
        ' Looks up the office record only to obtain idEmpresa, which every step below needs to map
        ' a percentage to a protection option. This runs after the transaction has closed.
        dsOficinaAuditoria = daoOficinaAuditoria.ConsultarNombresAreaYOficinaParaAudCumplNormas(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idOficinaAuditoria)
        idEmpresa = dsOficinaAuditoria.TblOficinaAuditoria(0).idEmpresa
        ' The steps run in this fixed order, each above the last. Their Boolean results are
        ' ignored, so a step that returns False for incomplete data does not stop the later ones,
        ' which make their own completeness checks.
        CalcularYGuardarPEyRRParaCapituloPorOficina(dsGuiaNorma, idEmpresa)
        CalcularYGuardarPEyRRParaOficinaEnCumplNormasSGR(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idOficinaAuditoria, idEmpresa)
        CalcularYGuardarPEyRRDeCapituloPorArea(dsGuiaNorma, idEmpresa)
        CalcularYGuardarPEyRRParaAreaEnCumplNormas(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idArea, dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idPlanAuditoria, idEmpresa)
        CalcularYGuardarPEyRRParaCapitulo(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idCapitulo, idEmpresa)
    End Sub

    ''' <summary>
    ''' Computes the chapter's PE for one office from the guide rows it is given. It only writes
    ''' when every row is answered; otherwise it returns False and nothing is stored.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaCapituloPorOficina(dsGuiaNorma As DsGuiaGuiaCumplimientoNorma, ByVal idEmpresa As Integer) As Boolean
        Dim resultado As Boolean
        Dim contador As Integer
        Dim contadorControlesEvaluados As Integer
        Dim daoProteccionRiesgoResidual As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
        Dim daoOficinaauditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoOficinaAuditoria)
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim peTotal As Decimal
        Dim riesgoResidualtotal As Decimal
        Dim sumatoriaRespuestasEmpresa As Decimal
        Dim totalCalificacionRespuestas As Decimal
        Dim dsCapituloOficinaAuditoria As DsCapituloOficinaAuditoria

        ' By the time this runs, the caller has already read row 0, so the count here is at least
        ' 1 and the division below is never by zero.
        contador = dsGuiaNorma.TblGuiaGuiaCumplimientoNorma.Count
        'Para saber si todos los controles estan evaluados

        For Each DRguia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow In dsGuiaNorma.TblGuiaGuiaCumplimientoNorma.Rows


            ' A nonzero idRespuestaEmpresa marks the control as evaluated.
            If DRguia.idRespuestaEmpresa <> 0 Then

                contadorControlesEvaluados = contadorControlesEvaluados + 1

            End If
        Next
        ' Each control can score at most 5, so the maximum is count × 5. For example, scores 5, 4,
        ' 3 and 2 give 14 out of 20, so PE is 70 and RR is 30.
        If contadorControlesEvaluados = contador Then
            'Todos los controles del capitulo estan evaluados
            totalCalificacionRespuestas = contador * 5
            For Each DrGuia As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow In dsGuiaNorma.TblGuiaGuiaCumplimientoNorma
                ' Adds up the per-row scores that
                ' GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR copied from the answer
                ' catalog.
                sumatoriaRespuestasEmpresa = sumatoriaRespuestasEmpresa + DrGuia.valorRespuesta
            Next
            'Los calculos sobre los 100 para poder obtener el riesgo residual
            peTotal = (sumatoriaRespuestasEmpresa / totalCalificacionRespuestas) * 100
            ' PE and RR are percentages that always sum to 100.
            riesgoResidualtotal = 100 - peTotal
            'Se consulta el id de la opcion de pe que fue seleccionada
            dsProteccionRiesgo = daoProteccionRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(peTotal, idEmpresa)
            ' The id is held as a Decimal here and converted with CInt when it is stored.
            Dim idProtecionEmpresa As Decimal
            idProtecionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
            dsCapituloOficinaAuditoria = New DsCapituloOficinaAuditoria
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria.AddTblCapituloOficinaAuditoriaRow(dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria.NewTblCapituloOficinaAuditoriaRow())
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria = peTotal
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).riesgoResidualAuditoria = riesgoResidualtotal
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idProteccionEmpresaAuditoria = CInt(idProtecionEmpresa)
            ' The office and chapter are taken from row 0, on the assumption that all rows share
            ' them.
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idOficinaAuditoria = dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idOficinaAuditoria
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idCapitulo = dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idCapitulo
            Try
                ' The catch only rethrows, so a save failure propagates unchanged and resultado
                ' stays False only on that path.
                daoOficinaauditoria.GuardarPEyRRDeAuditoriaCumplNormaDeCapituloPorOficina(dsCapituloOficinaAuditoria)
                resultado = True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            'no todos los controles estan respondidos entonces no se hacen lso calculos
            Return False
        End If
        Return resultado
    End Function



#Region "PROCESAMIENTO DE PE Y RR DE ENTIDADES CUANDO SE HACE SEUMIMIENTO DE COMPROMISOS"
#Region "Cuando se Hacen seguimiento de compromisos de Auditoristas se cumple que se deben calcular los PE Y RR por oficinas"
    ''' <summary>
    ''' Office-level step. Once every chapter of the office has a PE, the office PE that the DAO
    ''' returns is stored along with RR and the matching protection option.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaOficinaEnCumplNormasSGR(idOficinaAuditoria As Integer, idEmpresa As Integer) As Boolean
        Dim daoCapituloOficinaAuditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria)
        Dim daoAuditoria As Alvozo.AccesoDatos.PlanAuditoria.IDaoAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAuditoria), Alvozo.AccesoDatos.PlanAuditoria.IDaoAuditoria)
        Dim dsPlanAuditoria As DsPlanAuditoria
        ' Fixed at 1; this selects which current audit is loaded for the company.
        Dim tipoAuditoria As Integer = 1
        Dim idPlanAuditoria As Integer
        Dim dsCapitulosOficina As DsCapituloOficinaAuditoria
        Dim contadorCapitulosConPE As Integer
        Dim dsCapituloOficinaAuditoria As DsCapituloOficinaAuditoria
        Dim proteccionEmpresa As Decimal
        Dim riesgoResidualEmpresa As Decimal
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim idProtecionEmpresa As Integer
        Dim daoProteccionRiesgoResidual As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual
        Dim resultado As Boolean = False
        Dim contadorCapituloOficina As Integer

        '(1) Se obtiene el plan actual para poder saber si esta oficina tiene capitulos asociados
        dsPlanAuditoria = daoAuditoria.CargarAuditoriaActual(idEmpresa, tipoAuditoria)
        idPlanAuditoria = dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria
        '(2) Se verifica si hay capitulo asociado a esta oficina
        dsCapitulosOficina = daoCapituloOficinaAuditoria.ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina(idOficinaAuditoria, idPlanAuditoria)
        'Se obtiene la cantidad de capitulos de la oficina
        contadorCapitulosConPE = dsCapitulosOficina.TblCapituloOficinaAuditoria.Count
        For Each datosCapitulo As DsCapituloOficinaAuditoria.TblCapituloOficinaAuditoriaRow In dsCapitulosOficina.TblCapituloOficinaAuditoria.Rows
            '(3) Para ver si esta definido el PE para cada capitulo
            'Si es diferente de 0 quiere decir que ya esta definido el PE para el capitulo
            If datosCapitulo.idProteccionEmpresaAuditoria <> 0 Then
                contadorCapituloOficina = contadorCapituloOficina + 1
            End If
        Next
        ' An office with no chapters gives 0 = 0, so the office branch still runs.
        If contadorCapituloOficina = contadorCapitulosConPE Then
            '(4) Se verifica si la sumatoria de los PE de los capitulo es coherente con lo que se debe tener
            'Si tengo los PE de todos los capitulos se calcula el PE y se guarda
            dsCapituloOficinaAuditoria = daoCapituloOficinaAuditoria.ObtenerPEdeOficinaSegunAuditoriaCumplNormasSGR(idOficinaAuditoria)
            ' This method does not combine the chapters' values itself; it uses the office PE
            ' exactly as the DAO returns it.
            proteccionEmpresa = dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria 'PE
            ' For example, a PE of 62.5 gives an RR of 37.5.
            riesgoResidualEmpresa = 100 - proteccionEmpresa 'RR
            'Se consulta el identificador del PE resultante para guardarlo en el RR
            daoProteccionRiesgoResidual = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
            ' Maps the PE to the company's option id from the first returned row, the same way the
            ' chapter step does.
            dsProteccionRiesgo = daoProteccionRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionEmpresa, idEmpresa)
            idProtecionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            ' The new row carries only office-level fields; idCapitulo is left unset.
            dsCapituloOficinaAuditoria = New DsCapituloOficinaAuditoria
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria.AddTblCapituloOficinaAuditoriaRow(dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria.NewTblCapituloOficinaAuditoriaRow())
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria = proteccionEmpresa
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).riesgoResidualAuditoria = riesgoResidualEmpresa
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idProteccionEmpresaAuditoria = idProtecionEmpresa
            dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria(0).idOficinaAuditoria = idOficinaAuditoria
            Try
                ' Stores the office PE and RR through the chapter-office DAO.
                daoCapituloOficinaAuditoria.GuardarPEyRRDeAuditoriaCumplNormasSGRParaOficina(dsCapituloOficinaAuditoria)
                resultado = True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            'si todos los caps por ofi no tienen PE no se puede hacer el calculo para esta oficina
            Return False
        End If
        Return resultado
    End Function

#End Region


#Region "Cuando se Hacen seguimiento de compromisos de Auditoristas se cumple que se deben calcular PE Y RR para Capitulo por Area donde se hizo la evaluacion desde Cumplimiento de Normas"
    ''' <summary>
    ''' Chapter-within-area step. It checks the office rows for the guide's area and chapter, and
    ''' when all have a PE it stores the area's chapter PE, RR and option id.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRDeCapituloPorArea(dsGuiaNorma As DsGuiaGuiaCumplimientoNorma, ByVal idEmpresa As Integer) As Boolean
        Dim resultado As Boolean
        Dim dsCapituloAreaAuditoria As DsCapituloAreaAuditoria
        Dim dsCapituloOficinaAuditoria As DsCapituloOficinaAuditoria
        Dim daoCapituloOficinaAuditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria)
        Dim contador As Integer
        Dim idAreaAuditoria As Integer
        Dim daoArea As Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAreaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria)
        Dim dsAreaAuditoria As DsAreaAuditoria
        Dim proteccionEmpresa As Decimal
        Dim riesgoResidualEmpresa As Decimal
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim idProtecionEmpresa As Integer
        Dim daoProteccionRiesgoResidual As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual

        ' Resolves the area's audit record within the guide's plan; row 0 must exist.
        dsAreaAuditoria = daoArea.ConsultarExistenciaAreaEnAuditoriaActual(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idArea, dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idPlanAuditoria)
        idAreaAuditoria = dsAreaAuditoria.TblAreaAuditoria(0).idAreaAuditoria
        ' This lookup is by area and chapter only, and its rows are what the completeness check
        ' below counts.
        dsCapituloOficinaAuditoria = daoCapituloOficinaAuditoria.ConsultarDatosPEParaCumplNormasDeAreaAndCapitulo(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idArea, dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idCapitulo)
        Dim numeroCapitulosEnOficina As Integer
        ' Counts the office-chapter rows returned for this area and chapter.
        numeroCapitulosEnOficina = dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria.Count
        For Each dr As DsCapituloOficinaAuditoria.TblCapituloOficinaAuditoriaRow In dsCapituloOficinaAuditoria.TblCapituloOficinaAuditoria
            ' The count rises only for rows whose PE is already stored.
            If dr.idProteccionEmpresaAuditoria <> 0 Then
                contador = contador + 1
            End If
        Next
        'Se verifica si todos los capitulos tienen PE definido en la auditoria actual
        If contador = numeroCapitulosEnOficina Then

            ' The aggregated PE comes from the DAO, not from any arithmetic here.
            dsCapituloAreaAuditoria = daoCapituloOficinaAuditoria.ObtenerPEdeCapituloPorAreaParaAuditoriaCumplNormas(dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idArea, dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idCapitulo)
            proteccionEmpresa = dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).proteccionExistenteAuditoria 'PE
            riesgoResidualEmpresa = 100 - proteccionEmpresa 'RR
            'Se consulta el identificador del PE resultante para guardarlo en el RR
            daoProteccionRiesgoResidual = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionEmpresa, idEmpresa)
            idProtecionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
            ' The variable is reused for a fresh one-row dataset that is written back.
            dsCapituloAreaAuditoria = New DsCapituloAreaAuditoria
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria.AddTblCapituloAreaAuditoriaRow(dsCapituloAreaAuditoria.TblCapituloAreaAuditoria.NewTblCapituloAreaAuditoriaRow())
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).proteccionExistenteAuditoria = proteccionEmpresa
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).riesgoResidualAuditoria = riesgoResidualEmpresa
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).idProteccionEmpresaAuditoria = idProtecionEmpresa
            ' The row is keyed by the area's audit id found earlier, not by the raw idArea.
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).idAreaAuditoria = idAreaAuditoria
            dsCapituloAreaAuditoria.TblCapituloAreaAuditoria(0).idCapitulo = dsGuiaNorma.TblGuiaGuiaCumplimientoNorma(0).idCapitulo
            Try
                daoCapituloOficinaAuditoria.GuardarPEyRRDeCapituloEnCumplNormasEnArea(dsCapituloAreaAuditoria)
                resultado = True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            'No exite el PE para todos los capitulos entonces no se puede guardar el PE y RR del capitulo
            Return False
        End If

        ' Reaches here only through the branch that saved, so this returns True, or the method
        ' exits early with False.
        Return resultado
    End Function
#End Region


#Region "Cuando se Hacen seguimiento de compromisos de Auditoristas se cumple que se deben calcular los PE Y RR por areas del capitulo de norma donde se hacen evaluaciones"
    ''' <summary>
    ''' Area-level step. When every chapter of the area has a PE, the area PE that the DAO returns
    ''' is stored with its RR and option id.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaAreaEnCumplNormas(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoArea As Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAreaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria)
        Dim daoCapituloOficinaAuditoria As Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoCapituloOficinaAuditoria)
        Dim dsAreaAuditoria As DsAreaAuditoria
        Dim dsCapituloAreaAuditoria As DsCapituloAreaAuditoria
        Dim contador As Integer
        Dim idAreaAuditoria As Integer
        Dim proteccionEmpresa As Decimal
        Dim riesgoResidualEmpresa As Decimal
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim idProtecionEmpresa As Integer
        Dim daoProteccionRiesgoResidual As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual
        Dim resultado As Boolean
        Dim numeroCapituloArea As Integer


        ' The area and plan come from row 0 of the guide dataset in the caller.
        dsAreaAuditoria = daoArea.ConsultarExistenciaAreaEnAuditoriaActual(idArea, idPlanAuditoria)
        idAreaAuditoria = dsAreaAuditoria.TblAreaAuditoria(0).idAreaAuditoria
        ' Lists the area's chapter rows, including the one CalcularYGuardarPEyRRDeCapituloPorArea
        ' may just have stored.
        dsCapituloAreaAuditoria = daoArea.ConsultarCapitulosPorAreaParaAuditoriaCumplNormas(idAreaAuditoria)
        numeroCapituloArea = dsCapituloAreaAuditoria.TblCapituloAreaAuditoria.Count
        For Each dr As DsCapituloAreaAuditoria.TblCapituloAreaAuditoriaRow In dsCapituloAreaAuditoria.TblCapituloAreaAuditoria
            If dr.idProteccionEmpresaAuditoria <> 0 Then
                contador = contador + 1
            End If
        Next
        ' With no chapters, 0 = 0 and the area is treated as complete.
        If contador = numeroCapituloArea Then

            ' The area PE is read as the DAO returns it; RR is derived from it just below.
            dsAreaAuditoria = daoArea.ObtenerPEdeAreaParaAuditoriaCumplNormas(idAreaAuditoria)
            proteccionEmpresa = dsAreaAuditoria.TblAreaAuditoria(0).proteccionExistenteAuditoria 'PE
            riesgoResidualEmpresa = 100 - proteccionEmpresa 'RR
            'Se consulta el identificador del PE resultante para guardarlo en el RR
            daoProteccionRiesgoResidual = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
            dsProteccionRiesgo = daoProteccionRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionEmpresa, idEmpresa)
            idProtecionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

            ' A new one-row dataset carries only the computed values and the area key to the save.
            dsAreaAuditoria = New DsAreaAuditoria
            dsAreaAuditoria.TblAreaAuditoria.AddTblAreaAuditoriaRow(dsAreaAuditoria.TblAreaAuditoria.NewTblAreaAuditoriaRow())
            dsAreaAuditoria.TblAreaAuditoria(0).proteccionExistenteAuditoria = proteccionEmpresa
            dsAreaAuditoria.TblAreaAuditoria(0).riesgoResidualAuditoria = riesgoResidualEmpresa
            dsAreaAuditoria.TblAreaAuditoria(0).idProteccionEmpresaAuditoria = idProtecionEmpresa
            dsAreaAuditoria.TblAreaAuditoria(0).idAreaAuditoria = idAreaAuditoria

            Try
                ' Stores the area PE, RR and option id through the area DAO.
                daoArea.GuardarPEyRRDeAuditoriaCumplNormasParaArea(dsAreaAuditoria)
                resultado = True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' At least one chapter still lacks a PE, so nothing is written for the area.
            Return False
        End If
        Return resultado
    End Function

#End Region
#Region "Cuando se Hacen seguimiento de compromisos de Auditoristas se cumple que se deben calcular los PE Y RR por capitulos"
    ''' <summary>
    ''' Top-level step. Once every area linked to the chapter in the current audit has a PE, the
    ''' chapter's overall PE, RR and option id are stored.
    ''' </summary>
    Private Function CalcularYGuardarPEyRRParaCapitulo(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As Boolean
        Dim daoArea As Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAreaAuditoria), Alvozo.AccesoDatos.AuditoriaSGR.IDaoAreaAuditoria)
        Dim daoCapitulo As Alvozo.AccesoDatos.PlanAuditoria.IDaoCapitulo = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoCapitulo), Alvozo.AccesoDatos.PlanAuditoria.IDaoCapitulo)
        Dim dsAreaAuditoria As DsAreaAuditoria
        Dim dsCapitulo As DsCapitulo
        Dim contador As Integer
        Dim proteccionEmpresa As Decimal
        Dim riesgoResidualEmpresa As Decimal
        Dim resultado As Boolean
        Dim idProtecionEmpresa As Integer
        Dim porcentajePE As Integer
        Dim daoProteccionRiesgoResidual As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual
        Dim dsProteccionRiesgo As DsProteccionRiesgo
        Dim numeroAreas As Integer
        ' The areas are selected by chapter only; each returned row carries the PE marker that
        ' CalcularYGuardarPEyRRParaAreaEnCumplNormas fills.
        dsAreaAuditoria = daoArea.ConsultarPEdeAreasAsociadasACapituloEnAuditoriaActual(idCapitulo)
        numeroAreas = dsAreaAuditoria.TblAreaAuditoria.Count
        For Each dr As DsAreaAuditoria.TblAreaAuditoriaRow In dsAreaAuditoria.TblAreaAuditoria
            If dr.idProteccionEmpresaAuditoria <> 0 Then
                contador = contador + 1
            End If
        Next

        ' No linked areas gives 0 = 0, so the chapter is still processed.
        If contador = numeroAreas Then

            ' The chapter PE comes from the DAO; RR is 100 minus it.
            dsCapitulo = daoCapitulo.ObtenerPEdeCapituloParaAuditoriaCumplNormas(idCapitulo)
            proteccionEmpresa = dsCapitulo.TblCapitulo(0).proteccionExistenteAuditoria
            riesgoResidualEmpresa = 100 - proteccionEmpresa
            daoProteccionRiesgoResidual = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual)
            ' Maps the percentage to the company's protection option and takes the first returned
            ' row.
            dsProteccionRiesgo = daoProteccionRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionEmpresa, idEmpresa)
            idProtecionEmpresa = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
            porcentajePE = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idPorcentaje
            ' Builds a new dataset holding only the chapter key and the computed values for the
            ' save.
            dsCapitulo = New DsCapitulo
            dsCapitulo.TblCapitulo.AddTblCapituloRow(dsCapitulo.TblCapitulo.NewTblCapituloRow())
            dsCapitulo.TblCapitulo(0).proteccionExistenteAuditoria = proteccionEmpresa
            dsCapitulo.TblCapitulo(0).riesgoResidualAuditoria = riesgoResidualEmpresa
            dsCapitulo.TblCapitulo(0).idProteccionEmpresaAuditoria = idProtecionEmpresa
            dsCapitulo.TblCapitulo(0).idCapitulo = idCapitulo

            Try
                ' Stores the chapter's PE, RR and option id.
                daoCapitulo.GuardarPEyRRDeAuditoriaCumplNormasParaCapitulo(dsCapitulo)
                resultado = True
            Catch ex As Exception
                Throw ex
            End Try
        Else
            'Aun no se han definido los PE de todas las areas para el capitulo, no se puede obtener el capitulo
            Return False
        End If
        Return resultado


    End Function
#End Region
#End Region

    ''' <summary>
    ''' Pass-through that returns the completed guides of a plan for reporting.
    ''' </summary>
    Public Function GenerarReporteGuiasCumplNormasDiligenciada(ByVal idPlanAuditoria As Integer) As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma
        Dim daoGuiaCumplimientoNorma As Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma), Alvozo.AccesoDatos.AuditoriaSGR.IDaoGuiaCumplimientoNorma)
        Return daoGuiaCumplimientoNorma.GenerarReporteGuiasCumplNormasDiligenciada(idPlanAuditoria)
    End Function

End Class
End Namespace
