' Records answers to self-assurance guide questions for one office threat, then recalculates the
' existing-protection (PE) and residual-risk (RR) percentages up a hierarchy: office threat,
' office, area threat, area and study threat. All answers are written inside one database
' transaction. After that, five private calculators run in a fixed bottom-up order, and each one
' updates its level only when every child row already has a non-zero idProteccionEmpresaMonitoreo.
' Each calculator maps its level's PE through the company's protection table to an
' idProteccionEmpresa before saving. The class hands out one lazily created shared instance, and
' every method fetches its DAOs from LocalizadorAccesoDatos on each call instead of keeping them
' in fields. The read methods return guide datasets, either marking which threats are fully
' answered or adding supervisor and executor positions to each row.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorSGR
    Public Class GestorGuiaAutoaseguramientoControl

        ''' <summary>
        ''' The single shared instance handed out by getInstance; the class keeps no other state, so
        ''' callers share nothing but this reference.
        ''' </summary>
        Private Shared instance As GestorGuiaAutoaseguramientoControl = Nothing

        ''' <summary>
        ''' Private, so getInstance is the only way to obtain an object.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorGuiaAutoaseguramientoControl
            If IsNothing(instance) Then
                instance = New GestorGuiaAutoaseguramientoControl()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Returns the office's threats for the guide and sets respondida to True on each row whose
        ''' idProteccionEmpresaMonitoreo is non-zero, which is the same completeness test the
        ''' calculators below use. Rows with zero keep whatever respondida value the DAO returned.
        ''' The result lives in the function-name variable so the loop can edit it before it is
        ''' returned.
        ''' </summary>
        Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficina(ByVal idEstudioOficina As Integer) As DsEstudioAmenazaOficina
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            ConsultarAmenazasDeGuiaPorIdEstudioOficina = daoGuiaAutoaseguramientoControl.ConsultarAmenazasDeGuiaPorIdEstudioOficina(idEstudioOficina)
            For Each rowEstudioAmenazaOficina As DsEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In ConsultarAmenazasDeGuiaPorIdEstudioOficina.TblEstudioAmenazaOficina.Rows
                ' In this class, a non-zero protection id is written by
                ' CalcularYGuardarPEyRRParaAmenazaDeOficina only after every question of the
                ' threat has been answered, so here the flag means fully evaluated, not partly
                ' answered.
                If rowEstudioAmenazaOficina.idProteccionEmpresaMonitoreo <> 0 Then
                    rowEstudioAmenazaOficina.respondida = True
                End If
            Next
        End Function

        ''' <summary>
        ''' A plain pass-through to the DAO; it returns the same dataset type that
        ''' GuardarEvaluacionMonitoreoCumplimientoPorAmenaza accepts.
        ''' </summary>
        Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(ByVal idEstudioOficina As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Return daoGuiaAutoaseguramientoControl.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(idEstudioOficina, idEstudioAmenaza)
        End Function

        ''' <summary>
        ''' Saves every row of one threat's guide and then refreshes the PE/RR cascade. The dataset
        ''' must hold at least one row, and all rows should share the office, threat, area-threat
        ''' and area ids, because only row 0 supplies them to the cascade. With an empty table
        ''' nothing is saved, and reading row 0 throws after the transaction has closed.
        ''' </summary>
        Public Sub GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(ByVal dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl)
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Dim daoRespuesta As IDaoRespuesta = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)
            ' One connection object is shared by every row write, so all rows commit or roll back
            ' together.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                ' The rows are edited in place, so the caller's dataset comes back with
                ' idRespuesta and valorRespuesta filled in.
                For Each rowGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
                    ' A zero idRespuestaEmpresa marks an unanswered question. Otherwise the
                    ' company answer is resolved to its base answer id and numeric value from the
                    ' first returned row, so an id with no match throws and rolls back the whole
                    ' batch.
                    If rowGuiaAutoaseguramiento.idRespuestaEmpresa <> 0 Then
                        Dim dsRespuesta As DsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(rowGuiaAutoaseguramiento.idRespuestaEmpresa)
                        rowGuiaAutoaseguramiento.idRespuesta = dsRespuesta.TblRespuesta(0).idRespuesta
                        rowGuiaAutoaseguramiento.valorRespuesta = dsRespuesta.TblRespuesta(0).valorRespuesta
                    Else
                        ' Clearing both fields stores an unanswered question with value 0, so it
                        ' adds nothing to later sums.
                        rowGuiaAutoaseguramiento.idRespuesta = 0
                        rowGuiaAutoaseguramiento.valorRespuesta = 0
                    End If
                    ' The DAO receives the open db, so this write joins the transaction started
                    ' above.
                    daoGuiaAutoaseguramientoControl.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(rowGuiaAutoaseguramiento, db)
                Next
                db.CommitTran()
            Catch ex As Exception
                ' Undoes every row written so far and rethrows. Finally then closes the connection
                ' on both paths, so the cascade below never runs after a failed save.
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

            ' Everything from here runs outside the transaction. If a calculator throws, the
            ' answers stay committed while the higher levels keep their previous PE/RR.
            Dim daoestudioOficina As IDaoEstudioOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina), IDaoEstudioOficina)

            Dim dsEstudioOficina As DsEstudioOficina = daoestudioOficina.ConsultarNombresAreaYOficina(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficina)
            ' The company id selects which protection table
            ' ConsultarIdProteccionEmpresaPorPorcentajePE uses in every calculator below.
            Dim idEmpresa As Integer = dsEstudioOficina.TblEstudioOficina(0).idEmpresa

            ' Order matters: each call reads idProteccionEmpresaMonitoreo values that the previous
            ' call may have just written, so reordering would make a parent test its completeness
            ' against stale children. The Boolean results are not read, and a False from one level
            ' does not stop the later calls; each one checks its own children independently.
            CalcularYGuardarPEyRRParaAmenazaDeOficina(dsGuiaAutoaseguramiento, idEmpresa)
            CalcularYGuardarPEyRRParaOficina(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficina, idEmpresa)
            CalcularYGuardarPEyRRParaAmenazaDeArea(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenazaArea, idEmpresa)
            CalcularYGuardarPEyRRParaArea(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioArea, idEmpresa)
            CalcularYGuardarPEyRRParaAmenazaDeEstudio(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza, idEmpresa)
        End Sub

        ''' <summary>
        ''' Computes the office-threat PE directly from the answer values in the dataset, unlike the
        ''' higher levels, which read an already aggregated PE from their DAO. Returns False without
        ''' writing anything while any question is still unanswered.
        ''' </summary>
        Private Function CalcularYGuardarPEyRRParaAmenazaDeOficina(ByVal dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl, ByVal idEmpresa As Integer) As Boolean
            Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
            Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)
            ' Every row counts as one question, answered or not.
            Dim cantPreguntasOficina As Integer = dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Count

            Dim cantPreguntasRespondidas As Integer
            For Each rowGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
                If rowGuiaAutoaseguramiento.idRespuestaEmpresa <> 0 Then
                    cantPreguntasRespondidas += 1
                End If
            Next

            ' Example: with 4 rows of which 3 have a non-zero idRespuestaEmpresa, 3 ≠ 4, so
            ' nothing is saved and the threat keeps its idProteccionEmpresaMonitoreo as it was.
            If cantPreguntasRespondidas = cantPreguntasOficina Then
                Dim proteccionExistenteOficina As Decimal
                Dim riesgoResidualOficina As Decimal
                ' The denominator treats 5 as the top value of a single answer, so PE is the share
                ' of the best possible score.
                Dim maximoPosibleOficina As Decimal = cantPreguntasOficina * 5
                Dim sumaValorRespuestaOficina As Decimal
                For Each rowGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
                    ' Every row is answered at this point, so each valorRespuesta was set from the
                    ' answer table during the save.
                    sumaValorRespuestaOficina = rowGuiaAutoaseguramiento.valorRespuesta + sumaValorRespuestaOficina
                Next
                ' Example: answers valued 3, 5, 4 and 2 sum to 14 out of 20, giving PE = 70 and RR
                ' = 30; Decimal arithmetic keeps results such as 13/20 × 100 = 65 exact.
                proteccionExistenteOficina = (sumaValorRespuestaOficina / maximoPosibleOficina) * 100
                riesgoResidualOficina = 100 - proteccionExistenteOficina

                ' The computed percentage and the company go to the DAO, and the first returned
                ' row's idProteccionEmpresa becomes the threat's monitoring protection id. An
                ' empty result throws here, before anything is saved.
                Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(proteccionExistenteOficina, idEmpresa)
                Dim idProteccionEmpresaMonitoreo As Decimal = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                ' A new one-row dataset carries only the two keys and the three monitoring values
                ' to the DAO, leaving the caller's guide dataset untouched.
                Dim dsEstudioAmenazaOficina As New DsEstudioAmenazaOficina
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.AddTblEstudioAmenazaOficinaRow(dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.NewTblEstudioAmenazaOficinaRow)
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).proteccionExistenteMonitoreo = proteccionExistenteOficina
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).riesgoResidualMonitoreo = riesgoResidualOficina
                ' CInt turns the Decimal id back into an Integer for the row, rounding any
                ' fraction.
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idProteccionEmpresaMonitoreo = CInt(idProteccionEmpresaMonitoreo)
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idEstudioOficina = dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioOficina
                dsEstudioAmenazaOficina.TblEstudioAmenazaOficina(0).idEstudioAmenaza = dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza

                ' The Catch only rethrows, so a save failure propagates to
                ' GuardarEvaluacionMonitoreoCumplimientoPorAmenaza and skips the remaining levels.
                Try
                    daoEstudioAmenazaOficina.GuardarPEyRRDeMonitoreo(dsEstudioAmenazaOficina)
                    Return True
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Refreshes the office's monitoring PE/RR once every threat in its current monitoring has
        ''' a non-zero protection id. The PE comes already computed from ObtenerPEdeOficina; this
        ''' method derives RR as 100 minus PE and looks up the matching protection id.
        ''' </summary>
        Private Function CalcularYGuardarPEyRRParaOficina(ByVal idEstudioOficina As Integer, ByVal idEmpresa As Integer) As Boolean
            Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)
            Dim daoEstudioOficina As IDaoEstudioOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina), IDaoEstudioOficina)
            Dim daoMonitoreoRiesgos As IDaoMonitoreoRiesgos = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos), IDaoMonitoreoRiesgos)

            Dim dsEstudioOficina As DsEstudioOficina = daoEstudioOficina.ConsultarNombresAreaYOficina(idEstudioOficina)
            Dim cantAmenazasRespondidas As Integer
            ' idMonitoreoActual limits the threats checked to the office's current monitoring
            ' round.
            Dim idMonitoreo As Integer = dsEstudioOficina.TblEstudioOficina(0).idMonitoreoActual
            Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina = daoEstudioAmenazaOficina.ConsultarAmenazasDeMonitoreoAsociadasAOficina(idEstudioOficina, idMonitoreo)
            Dim cantAmenazas As Integer = dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count

            For Each rowActualAmenazaOficinaMonitoreo As DsEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Rows
                If rowActualAmenazaOficinaMonitoreo.idProteccionEmpresaMonitoreo <> 0 Then
                    cantAmenazasRespondidas += 1
                End If
            Next

            ' An office whose current monitoring returns no threats passes this test with 0 = 0
            ' and is still recalculated.
            If cantAmenazasRespondidas = cantAmenazas Then
                dsEstudioOficina = daoEstudioOficina.ObtenerPEdeOficina(idEstudioOficina)
                ' Example: a stored PE of 62.5 gives RR = 37.5 and the protection id that this
                ' company's table returns for 62.5.
                Dim PEOficina As Decimal = CDec(dsEstudioOficina.TblEstudioOficina(0).proteccionExistenteMonitoreo)
                Dim RROficina As Decimal = 100 - PEOficina
                Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
                Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(PEOficina, idEmpresa)
                Dim idProteccionMonitoreo As Integer = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                dsEstudioOficina = New DsEstudioOficina
                dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow)
                ' The Decimal results are converted back to Double when placed on the row.
                dsEstudioOficina.TblEstudioOficina(0).proteccionExistenteMonitoreo = CDbl(PEOficina)
                dsEstudioOficina.TblEstudioOficina(0).riesgoResidualMonitoreo = CDbl(RROficina)
                dsEstudioOficina.TblEstudioOficina(0).idProteccionEmpresaMonitoreo = idProteccionMonitoreo
                dsEstudioOficina.TblEstudioOficina(0).idEstudioOficina = idEstudioOficina
                Try
                    daoEstudioOficina.GuardarPEyRRDeMonitoreoDeOficina(dsEstudioOficina)
                    Return True
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Same pattern one level up: the area threat is recalculated only when every office-threat
        ''' row linked to idEstudioAmenazaArea has a protection id, which the office-threat step may
        ''' have just set.
        ''' </summary>
        Private Function CalcularYGuardarPEyRRParaAmenazaDeArea(ByVal idEstudioAmenazaArea As Integer, ByVal idEmpresa As Integer) As Boolean
            Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina), IDaoEstudioAmenazaOficina)
            Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)
            Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina = daoEstudioAmenazaOficina.ConsultarAmenazasDeMonitoreoAsociadasAAmenazaArea(idEstudioAmenazaArea)
            Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea

            ' The number of offices that carry this area threat in monitoring; a single incomplete
            ' office blocks the update.
            Dim cantAmenazasQueApareceEnOficinas As Integer = dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count
            Dim cantAmenazasOficinasRespondidas As Integer
            For Each rowEstudioAmenazaOficina As DsEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Rows
                If rowEstudioAmenazaOficina.idProteccionEmpresaMonitoreo <> 0 Then
                    cantAmenazasOficinasRespondidas += 1
                End If
            Next

            If cantAmenazasOficinasRespondidas = cantAmenazasQueApareceEnOficinas Then
                ' The area-threat PE is read ready-made from the DAO; only RR and the protection
                ' id are derived here.
                dsEstudioAmenazaArea = daoEstudioAmenazaArea.ObtenerPEdeEstudioAmenazaArea(idEstudioAmenazaArea)
                Dim PEAmenazaArea As Decimal = CDec(dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).proteccionExistenteMonitoreo)
                Dim RRAmenazaArea As Decimal = 100 - PEAmenazaArea
                Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
                Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(PEAmenazaArea, idEmpresa)
                Dim idProteccionMonitoreoAmenazaArea As Integer = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                dsEstudioAmenazaArea = New DsEstudioAmenazaArea
                dsEstudioAmenazaArea.TblEstudioAmenazaArea.AddTblEstudioAmenazaAreaRow(dsEstudioAmenazaArea.TblEstudioAmenazaArea.NewTblEstudioAmenazaAreaRow)
                dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).proteccionExistenteMonitoreo = CDbl(PEAmenazaArea)
                dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).riesgoResidualMonitoreo = CDbl(RRAmenazaArea)
                dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idProteccionEmpresaMonitoreo = idProteccionMonitoreoAmenazaArea
                dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idEstudioAmenazaArea = idEstudioAmenazaArea
                Try
                    daoEstudioAmenazaArea.GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea(dsEstudioAmenazaArea)
                    Return True
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Recalculates the area once every area threat that passes to monitoring has a protection
        ''' id, so it relies on CalcularYGuardarPEyRRParaAmenazaDeArea having run first in the same
        ''' pass.
        ''' </summary>
        Private Function CalcularYGuardarPEyRRParaArea(ByVal idEstudioArea As Integer, ByVal idEmpresa As Integer) As Boolean
            Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)
            Dim daoEstudioArea As IDaoEstudioArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea), IDaoEstudioArea)
            Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = daoEstudioAmenazaArea.ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo(idEstudioArea)

            Dim cantAmenazasQuePasanAMonitoreo As Integer = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Count
            Dim cantAmenazasAreaRespondidas As Integer

            For Each rowEstudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
                If rowEstudioAmenazaArea.idProteccionEmpresaMonitoreo <> 0 Then
                    cantAmenazasAreaRespondidas += 1
                End If
            Next

            ' Example: three area threats in monitoring with two completed gives 2 ≠ 3, so the
            ' method returns False and the area's stored values stay as they were.
            If cantAmenazasAreaRespondidas = cantAmenazasQuePasanAMonitoreo Then
                Dim dsEstudioArea As DsEstudioArea = daoEstudioArea.ObtenerPEdeEstudioArea(idEstudioArea)
                Dim PEArea As Decimal = CDec(dsEstudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo)
                Dim RRArea As Decimal = 100 - PEArea
                Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
                Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(PEArea, idEmpresa)
                Dim idProteccionMonitoreoArea As Integer = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                dsEstudioArea = New DsEstudioArea
                dsEstudioArea.TblEstudioArea.AddTblEstudioAreaRow(dsEstudioArea.TblEstudioArea.NewTblEstudioAreaRow)
                dsEstudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo = CDbl(PEArea)
                dsEstudioArea.TblEstudioArea(0).riesgoResidualMonitoreo = CDbl(RRArea)
                dsEstudioArea.TblEstudioArea(0).idProteccionEmpresaMonitoreo = idProteccionMonitoreoArea
                dsEstudioArea.TblEstudioArea(0).idEstudioArea = idEstudioArea
                Try
                    daoEstudioArea.GuardarPEyRRDeMonitoreoDeArea(dsEstudioArea)
                    Return True
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Top of the cascade: the study threat is updated when every area-threat row for
        ''' idEstudioAmenaza has a protection id. Unlike the lower levels, it also stores the
        ''' idPorcentaje of the matched protection row.
        ''' </summary>
        Private Function CalcularYGuardarPEyRRParaAmenazaDeEstudio(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As Boolean
            Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea), IDaoEstudioAmenazaArea)
            Dim daoEstudioAmenaza As IDaoEstudioAmenaza = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
            Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = daoEstudioAmenazaArea.ConsultarAmenazasAreadeMonitoreoPoridEstudioAmenaza(idEstudioAmenaza)
            Dim dsEstudioAmenaza As DsEstudioAmenaza

            Dim cantAmenazasAreaQueAparecenEnEstudioAmenaza As Integer = dsEstudioAmenazaArea.TblEstudioAmenazaArea.Count
            Dim cantAmenazasArearespondidas As Integer
            For Each rowEstudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
                If rowEstudioAmenazaArea.idProteccionEmpresaMonitoreo <> 0 Then
                    cantAmenazasArearespondidas += 1
                End If
            Next

            If cantAmenazasArearespondidas = cantAmenazasAreaQueAparecenEnEstudioAmenaza Then
                dsEstudioAmenaza = daoEstudioAmenaza.ObtenerPEdeEstudioAmenaza(idEstudioAmenaza)
                Dim PEamenaza As Decimal = dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajePE
                Dim RRAmenaza As Decimal = 100 - PEamenaza
                Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
                Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE(PEamenaza, idEmpresa)
                Dim idProteccionMonitoreoAmenaza As Integer = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
                ' Both ids come from the same first row returned for the percentage, so they
                ' always describe the same matched entry.
                Dim idPorcentajeMonitoreo As Integer = dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).idPorcentaje
                dsEstudioAmenaza = New DsEstudioAmenaza
                dsEstudioAmenaza.TblEstudioAmenaza.AddTblEstudioAmenazaRow(dsEstudioAmenaza.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                ' This level keeps PE and RR in porcentajePE and porcentajeRR rather than in the
                ' monitoring columns the lower levels use.
                dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajePE = PEamenaza
                dsEstudioAmenaza.TblEstudioAmenaza(0).porcentajeRR = RRAmenaza
                dsEstudioAmenaza.TblEstudioAmenaza(0).idProteccionEmpresaMonitoreo = idProteccionMonitoreoAmenaza
                dsEstudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza = idEstudioAmenaza
                dsEstudioAmenaza.TblEstudioAmenaza(0).idPorcentajeMonitoreo = idPorcentajeMonitoreo
                Try
                    daoEstudioAmenaza.GuardarPEyRRDeMonitoreoDeAmenaza(dsEstudioAmenaza)
                    Return True
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' A direct pass-through that returns the guide rows for one idGuia.
        ''' </summary>
        Public Function ConsultarFilaGuiaPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Return daoGuiaAutoaseguramientoControl.ConsultarFilaGuiaPoridGuia(idGuia)
        End Function

        ''' <summary>
        ''' Saves one question's answer and comment on its own, through the same DAO write used for
        ''' a full threat. It does not run the PE/RR cascade, so the higher levels change only on
        ''' the next call to GuardarEvaluacionMonitoreoCumplimientoPorAmenaza.
        ''' </summary>
        Public Sub GuardarRespuestaDePreguntaGuia(ByVal idGuia As Integer, ByVal idRespuestaEmpresa As Integer, ByVal comentario As String)
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Dim daoRespuesta As IDaoRespuesta = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta), IDaoRespuesta)
            Dim dsGuiaAutoaseguramiento As New DsGuiaAutoaseguramientoControl
            Dim idRespuesta As Integer
            ' idRespuestaEmpresa must match at least one answer row; otherwise reading row 0
            ' throws before any transaction starts.
            Dim dsRespuesta As DsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
            idRespuesta = dsRespuesta.TblRespuesta(0).idRespuesta
            Dim valorRespuesta As Integer = dsRespuesta.TblRespuesta(0).valorRespuesta
            ' Only the fields assigned below are set on the new row; the rest are left unset when
            ' it reaches the DAO.
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.AddTblGuiaAutoaseguramientoControlRow(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.NewTblGuiaAutoaseguramientoControlRow)
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idRespuestaEmpresa = idRespuestaEmpresa
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idRespuesta = idRespuesta
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).valorRespuesta = valorRespuesta
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).idGuiaAutoaseguramientoControl = idGuia
            dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0).comentario = comentario
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' A one-row transaction with the same rollback, rethrow and close handling as the
            ' batch save.
            Try
                db.BeginTran()
                daoGuiaAutoaseguramientoControl.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl(0), db)
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Loads a study's unanswered guides and fills in each row's supervisor and executor
        ''' positions for its area and control, which costs one extra DAO query per row.
        ''' </summary>
        Public Function GenerarGuiasAutoaseguramientoSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Dim dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl = daoGuiaAutoaseguramientoControl.GenerarGuiasAutoaseguramientoSinResponder(idEstudio)
            Dim dsEstudioAreaControl As DsEstudioAreaControl

            For Each rowDsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
                ' Only the first returned row is used. Each idEstudioArea/idEstudioControl pair
                ' must yield at least one row, or reading row 0 throws and nothing is returned.
                dsEstudioAreaControl = daoGuiaAutoaseguramientoControl.ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(rowDsGuiaAutoaseguramiento.idEstudioArea, rowDsGuiaAutoaseguramiento.idEstudioControl)

                rowDsGuiaAutoaseguramiento.idCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor
                rowDsGuiaAutoaseguramiento.nombreCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoSupervisor
                rowDsGuiaAutoaseguramiento.idCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor
                rowDsGuiaAutoaseguramiento.nombreCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoEjecutor
            Next

            Return dsGuiaAutoaseguramiento
        End Function

        ''' <summary>
        ''' Applies the same enrichment as GenerarGuiasAutoaseguramientoSinResponder to the answered
        ''' guides that the DAO returns for the study.
        ''' </summary>
        Public Function GenerarGuiasAutoaseguramientoDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl
            Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl), IDaoGuiaAutoaseguramientoControl)
            Dim dsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl = daoGuiaAutoaseguramientoControl.GenerarGuiasAutoaseguramientoDiligenciada(idEstudio)
            Dim dsEstudioAreaControl As DsEstudioAreaControl

            For Each rowDsGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
                dsEstudioAreaControl = daoGuiaAutoaseguramientoControl.ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(rowDsGuiaAutoaseguramiento.idEstudioArea, rowDsGuiaAutoaseguramiento.idEstudioControl)

                rowDsGuiaAutoaseguramiento.idCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoSupervisor
                rowDsGuiaAutoaseguramiento.nombreCargoSupervisor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoSupervisor
                rowDsGuiaAutoaseguramiento.idCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).idCargoEjecutor
                rowDsGuiaAutoaseguramiento.nombreCargoEjecutor = dsEstudioAreaControl.TblEstudioAreaControl(0).nombreCargoEjecutor
            Next

            ' The rows were edited in place, so the returned dataset is the one the DAO produced,
            ' now carrying the position columns.
            Return dsGuiaAutoaseguramiento
        End Function
    End Class
End Namespace
