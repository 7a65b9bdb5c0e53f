' Business logic for an audit plan's standards compliance check. It registers an office and its
' area in an audit plan, flags findings, and answers queries about offices, chapters and findings,
' using data access objects from LocalizadorAccesoDatos. Registration runs in a fixed order: make
' sure the area row exists, skip an office already registered, then in one transaction on a shared
' IDataBase insert the office, link chapters to the area, link chapters to the office and build
' the compliance guide rows. The findings query also writes: it creates one finding per office and
' chapter whose existing protection is below 80. Most other public methods hand their arguments to
' one DAO call and return the result unchanged.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.AccesoDatos.PlanAuditoria
Imports Com.Alvozo.LogicaNegocio
Namespace GestorAuditoriaSGR
    ''' <summary>
    ''' Lazy singleton that keeps no data of its own, so every method works only from its arguments
    ''' and from the DAOs it fetches on each call.
    ''' </summary>
    Public Class GestorOficinaAuditoria

        ''' <summary>
        ''' Holds the one instance that getInstance hands out; it stays Nothing until the first
        ''' call.
        ''' </summary>
        Shared instance As GestorOficinaAuditoria = Nothing

        ''' <summary>
        ''' Private, so getInstance is the only way to get an instance.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Creates the instance only when the shared field is still Nothing, so every later call
        ''' returns that same object.
        ''' </summary>
        Public Shared Function getInstance() As GestorOficinaAuditoria
            If IsNothing(instance) Then
                instance = New GestorOficinaAuditoria
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Only row 0 of areaOficina.TblOficinaAuditoria is read, so the caller must fill idArea,
        ''' idPlanAuditoria, idEmpresa, opcionAuditoria and idOficina there. The new office audit id
        ''' is written back into that same row, so the caller's dataset holds it after the method
        ''' returns.
        ''' </summary>
        Public Sub GuardarAreasOficinasParaAuditoriaCumplNormas(ByVal areaOficina As DsOficinaAuditoria)
            Dim daoOficinaAud As IDaoOficinaAuditoria
            Dim daoAreaAud As IDaoAreaAuditoria
            Dim db As IDataBase
            Dim dsAre As DsAreaAuditoria
            Dim dsOficina As DsOficinaAuditoria
            Dim idAreaAuditoria As Integer
            daoOficinaAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            daoAreaAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaAuditoria)
            ' This one db object is passed to every helper below so that all four inserts share
            ' the transaction opened on it.
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The area lookup and any area insert happen before BeginTran and are not given db, so
            ' the rollback below does not cover them.
            dsAre = daoAreaAud.ConsultarExistenciaAreaEnAuditoriaActual(areaOficina.TblOficinaAuditoria(0).idArea, areaOficina.TblOficinaAuditoria(0).idPlanAuditoria)
            ' Reuses the existing area audit id when the area is already in this plan, and
            ' otherwise takes the id returned by the insert. Either way the chapter links below
            ' attach to a single area audit row.
            If dsAre.TblAreaAuditoria.Count = 0 Then
                idAreaAuditoria = daoAreaAud.GuardarAreaEnAuditoriaActual(areaOficina.TblOficinaAuditoria(0).idArea, areaOficina.TblOficinaAuditoria(0).idPlanAuditoria)
            Else
                idAreaAuditoria = dsAre.TblAreaAuditoria(0).idAreaAuditoria
            End If
            ' If the office is already registered for this audit type, nothing else is done, so
            ' calling this twice with the same data inserts only on the first call.
            dsOficina = daoOficinaAud.ConsultarExistenciaOficinaEnAuditoriaActualSegunTipoAuditoria(areaOficina)
            If dsOficina.TblOficinaAuditoria.Count = 0 Then
                Try
                    db.BeginTran()
                    'Guarda los datos de la oficina para auditoria
                    Dim idOficinaAuditoria As Integer
                    ' The id must be stored in row 0 before the helpers run, because
                    ' GuardarRelacionCapituloOficinaAuditoria and
                    ' GenerarGuiaParaVerificarCumplimientoNorma read idOficinaAuditoria from that
                    ' row.
                    idOficinaAuditoria = daoOficinaAud.GuardarOficinaParaAuditoriaCumplNormas(areaOficina, db)
                    areaOficina.TblOficinaAuditoria(0).idOficinaAuditoria = idOficinaAuditoria
                    'Guarda la relacion de los capitulos con el area
                    GuardarRelacionCapituloAreaAuditoria(idAreaAuditoria, areaOficina, db)
                    'Guarda la relacion de los capitulos con la oficina
                    GuardarRelacionCapituloOficinaAuditoria(areaOficina, db)
                    'Guarda los datos en la tabla guia de cumplimiento norma de la auditoria
                    GenerarGuiaParaVerificarCumplimientoNorma(areaOficina, db)
                    db.CommitTran()
                Catch ex As Exception
                    ' Undoes the office insert, both sets of chapter links and the guide rows
                    ' together, so a failure in any step leaves none of them behind.
                    db.RollbackTran()
                    ' Rethrows after rollback so the caller still sees the failure.
                    Throw ex
                Finally
                    ' Runs on both success and failure, so the connection is closed whichever way
                    ' the transaction ends.
                    db.Close()
                End Try
            End If

        End Sub
        ''' <summary>
        ''' Guarda la relacion de los capitulos con las areas
        ''' </summary>
        ''' <param name="areaOficina">objeto que contiene los datos del area</param>
        Private Sub GuardarRelacionCapituloAreaAuditoria(ByVal idAreaAuditoria As Integer, ByVal areaOficina As DsOficinaAuditoria, ByVal db As IDataBase)
            Dim dao As IDaoCapitulo
            Dim daoAreaAud As IDaoAreaAuditoria
            Dim dsCapitulo As DsCapitulo
            Dim dsAreaCap As DsAreaAuditoria
            Dim dsCapituloXNorma As DsNorma
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            daoAreaAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaAuditoria)

            ' Chapters come from the company and audit option in row 0. A chapter gets an area
            ' link only when the area has none yet and the chapter has at least one norm. For
            ' example, with three chapters where one is already linked and one has zero norms,
            ' only one link is inserted.
            dsCapitulo = dao.ConsultarCapitulosPorEmpresaAndTipoAuditoria(areaOficina.TblOficinaAuditoria(0).idEmpresa, areaOficina.TblOficinaAuditoria(0).opcionAuditoria)
            For Each dRowCapitulo As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo.Rows
                ' Passing db keeps this existence check inside the transaction opened by the
                ' caller.
                dsAreaCap = daoAreaAud.ConsultarRelacionAreaCapituloEnAuditoriActual(idAreaAuditoria, dRowCapitulo.idCapitulo, db)
                If dsAreaCap.TblAreaAuditoria.Count = 0 Then
                    dsCapituloXNorma = dao.ConsultarNormasPorCapitulo(dRowCapitulo.idCapitulo, db)
                    If dsCapituloXNorma.TblNorma.Count > 0 Then
                        daoAreaAud.GuardarRelacionCapituloAreaParaCumplimientoNormas(idAreaAuditoria, dRowCapitulo, db)
                    End If
                End If
            Next

        End Sub
        ''' <summary>
        ''' Guarda la relacion de los capitulos con las oficinas
        ''' </summary>
        ''' <param name="areaOficina">objeto que contiene los datos del aread</param>
        Private Sub GuardarRelacionCapituloOficinaAuditoria(ByVal areaOficina As DsOficinaAuditoria, ByVal db As IDataBase)
            Dim dao As IDaoCapitulo
            Dim daoCapituloOfAud As IDaoCapituloOficinaAuditoria
            Dim dsCapitulo As DsCapitulo
            Dim dsCapituloXNorma As DsNorma
            ' Has the same preconditions as the area helper, and also needs idOficinaAuditoria
            ' already set in row 0 by the caller.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapitulo)
            daoCapituloOfAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria)
            ' Unlike the area helper, there is no check for an existing link here. Each chapter
            ' with at least one norm is linked to the office, and chapters without norms are
            ' skipped.
            dsCapitulo = dao.ConsultarCapitulosPorEmpresaAndTipoAuditoria(areaOficina.TblOficinaAuditoria(0).idEmpresa, areaOficina.TblOficinaAuditoria(0).opcionAuditoria)
            For Each dRowCapitulo As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo.Rows
                dsCapituloXNorma = dao.ConsultarNormasPorCapitulo(dRowCapitulo.idCapitulo, db)
                If dsCapituloXNorma.TblNorma.Count > 0 Then
                    daoCapituloOfAud.GuardarRelacionCapituloOficinaParaCumplimientoNormas(areaOficina.TblOficinaAuditoria(0).idOficinaAuditoria, dRowCapitulo, db)
                End If
            Next

        End Sub

        ''' <summary>
        ''' Takes the chapter and norm combinations for the company and audit option and stamps each
        ''' one with the area, office audit id, office and plan from row 0. Each row is then saved
        ''' on its own within the caller's transaction.
        ''' </summary>
        Private Sub GenerarGuiaParaVerificarCumplimientoNorma(ByVal areaOficina As DsOficinaAuditoria, ByVal db As IDataBase)
            Dim dao As IDaoGuiaCumplimientoNorma
            Dim dsGuiaobj As DsGuiaGuiaCumplimientoNorma
            ' The guide rows are built from the query result rather than from the chapter links
            ' saved earlier, so both must use the same idEmpresa and opcionAuditoria to stay
            ' consistent.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma)
            dsGuiaobj = dao.ConsultarCapitulosAndNormasParaGuiaCumpl(areaOficina.TblOficinaAuditoria(0).idEmpresa, areaOficina.TblOficinaAuditoria(0).opcionAuditoria, db)
            For Each guiaRow As DsGuiaGuiaCumplimientoNorma.TblGuiaGuiaCumplimientoNormaRow In dsGuiaobj.TblGuiaGuiaCumplimientoNorma
                guiaRow.idArea = areaOficina.TblOficinaAuditoria(0).idArea
                guiaRow.idOficinaAuditoria = areaOficina.TblOficinaAuditoria(0).idOficinaAuditoria
                guiaRow.idOficina = areaOficina.TblOficinaAuditoria(0).idOficina
                guiaRow.idPlanAuditoria = areaOficina.TblOficinaAuditoria(0).idPlanAuditoria
                dao.GuardarFilaGuiaCumplimientoNorma(guiaRow, db)
            Next
        End Sub

        ''' <summary>
        ''' Writes seleccionImprimir for every row in the dataset, one DAO call per row. No db is
        ''' passed and no transaction is opened here.
        ''' </summary>
        Public Sub ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ByVal areaOficina As DsOficinaAuditoria)
            Dim dao As IDaoOficinaAuditoria
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            For Each dRow As DsOficinaAuditoria.TblOficinaAuditoriaRow In areaOficina.TblOficinaAuditoria.Rows
                dao.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(dRow.idOficinaAuditoria, dRow.seleccionImprimir)
            Next
        End Sub

        Public Function ConsultarNombresAreaYOficinaParaAudCumplNormas(ByVal idOficinaAuditoria As Integer) As DsOficinaAuditoria
            Dim dao As IDaoOficinaAuditoria
            Dim dsOficinaObjAud As DsOficinaAuditoria
            ' Hands the id straight to the DAO and returns its dataset unchanged.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            dsOficinaObjAud = dao.ConsultarNombresAreaYOficinaParaAudCumplNormas(idOficinaAuditoria)
            Return dsOficinaObjAud
        End Function

        Public Function ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria
            Dim dao As IDaoGuiaCumplimientoNorma
            Dim dsCapObjAuditoria As DsCapituloOficinaAuditoria
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoNorma)
            ' The DAO result is adjusted before it is returned: a chapter counts as answered when
            ' its idProteccionEmpresaAuditoria is nonzero.
            dsCapObjAuditoria = dao.ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(idOficinaAuditoria)
            For Each capRow As DsCapituloOficinaAuditoria.TblCapituloOficinaAuditoriaRow In dsCapObjAuditoria.TblCapituloOficinaAuditoria
                ' Rows with zero keep whatever respondida value the DAO returned; this loop only
                ' ever sets the flag to True.
                If capRow.idProteccionEmpresaAuditoria <> 0 Then
                    capRow.respondida = True
                End If
            Next
            Return dsCapObjAuditoria
        End Function

        ''' <summary>
        ''' Although named as a query, this method also inserts findings. It returns the office list
        ''' exactly as the first DAO call produced it, and the findings it creates are not added to
        ''' that list.
        ''' </summary>
        Public Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoriaCumplNormas(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DsOficinaAuditoria
            Dim daoOficinaAud As IDaoOficinaAuditoria
            Dim daoCapituloOfAud As IDaoCapituloOficinaAuditoria
            Dim daoHallazgo As IDaoHallazgoCumplimientoNorma
            Dim db As IDataBase
            Dim dsOficinaObj As DsOficinaAuditoria
            Dim dsCapituloOfAud As DsCapituloOficinaAuditoria
            Dim dsProComp As DsCapituloOficinaAuditoria
            Dim _descripcion As String
            Dim _descrRiesgo As String
            Dim _idCapitulo As Integer
            Dim dsHallazgos As DsHallazgoCumplimientoNorma
            Dim dsHallazgosNew As DsHallazgoCumplimientoNorma
            Dim cantRegistros As Integer
            daoOficinaAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            daoCapituloOfAud = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria)
            daoHallazgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoNorma)
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            dsOficinaObj = daoOficinaAud.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)
            cantRegistros = dsOficinaObj.TblOficinaAuditoria.Count
            ' With no offices there is nothing to check, so the empty dataset is returned before
            ' any DAO for chapters or findings is used.
            If cantRegistros = 0 Then
                Return dsOficinaObj
            End If
            For Each oficinaRow As DsOficinaAuditoria.TblOficinaAuditoriaRow In dsOficinaObj.TblOficinaAuditoria
                ' Walks every chapter of every returned office and evaluates each office and
                ' chapter pair on its own.
                dsCapituloOfAud = daoCapituloOfAud.ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina(oficinaRow.idOficinaAuditoria, idPlanAuditoria)
                For Each capRow As DsCapituloOficinaAuditoria.TblCapituloOficinaAuditoriaRow In dsCapituloOfAud.TblCapituloOficinaAuditoria
                    ' Only row 0 of the percentage result is read for the chapter.
                    dsProComp = daoCapituloOfAud.ConsultarPorcentajeCumplimientoCapituloEnOficina(capRow.idOficinaAuditoria, capRow.idCapitulo)
                    ' A null percentage never creates a finding, and neither does a value of 80 or
                    ' more. For example, 79.5 creates a finding, while 80 or null does not.
                    If Not dsProComp.TblCapituloOficinaAuditoria(0).IsproteccionExsistenteAuditoriaNull AndAlso _
                        dsProComp.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria < 80 Then
                        _idCapitulo = dsProComp.TblCapituloOficinaAuditoria(0).idCapitulo
                        _descripcion = dsProComp.TblCapituloOficinaAuditoria(0).descripcionCapitulo
                        _descrRiesgo = dsProComp.TblCapituloOficinaAuditoria(0).descripcionRiesgo
                        ' The existence check keeps findings unique per office and chapter, so
                        ' repeated calls only add findings for chapters that newly fall below 80.
                        dsHallazgos = daoHallazgo.ConsultarExistenciaHallazgoCumplNormaParaAuditoria(capRow.idOficinaAuditoria, capRow.idCapitulo)
                        If dsHallazgos.TblHallazgoCumplimientoNorma.Count = 0 Then
                            dsHallazgosNew = New DsHallazgoCumplimientoNorma
                            ' A fresh dataset holding a single new row is built for each finding,
                            ' which is why row 0 is the one filled below.
                            dsHallazgosNew.TblHallazgoCumplimientoNorma.AddTblHallazgoCumplimientoNormaRow(dsHallazgosNew.TblHallazgoCumplimientoNorma.NewTblHallazgoCumplimientoNormaRow)

                            dsHallazgosNew.TblHallazgoCumplimientoNorma(0).idOficinaAuditoria = capRow.idOficinaAuditoria
                            ' The description joins the chapter id, chapter description and risk
                            ' description. For example, chapter 4 with "Control de acceso" and
                            ' risk "Alto" gives "4 - Control de acceso - Alto".
                            dsHallazgosNew.TblHallazgoCumplimientoNorma(0).descripcionHallazgo = _idCapitulo & " - " & _descripcion & " - " & _descrRiesgo
                            dsHallazgosNew.TblHallazgoCumplimientoNorma(0).idPlanAuditoria = idPlanAuditoria
                            dsHallazgosNew.TblHallazgoCumplimientoNorma(0).idCapitulo = capRow.idCapitulo
                            dsHallazgosNew.TblHallazgoCumplimientoNorma(0).idUsuario = idUsuario
                            Try
                                ' Each finding has its own transaction and is closed after it, so
                                ' findings committed before an exception stay saved while the
                                ' rethrow stops the remaining loop.
                                db.BeginTran()
                                'Creo el hallazgo para esta oficina porque la proteccion existente da menor de 80 
                                daoHallazgo.GuardarHallazgoAuditoriaCumplimientoNorma(dsHallazgosNew, db)
                                db.CommitTran()
                            Catch ex As Exception
                                db.RollbackTran()
                                Throw ex
                            Finally
                                db.Close()
                            End Try

                        End If
                    End If
                Next
            Next

            Return dsOficinaObj
        End Function

        Public Function ConsultarCumplimientoNormasDeCapituloPorOficina(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsCapituloOficinaAuditoria
            Dim dao As IDaoCapituloOficinaAuditoria
            Dim dsCapituloAud As DsCapituloOficinaAuditoria
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria)
            ' Uses the same chapter query as the findings loop, so both methods see the same
            ' chapters for an office.
            dsCapituloAud = dao.ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina(idOficinaAuditoria, idPlanAuditoria)
            For Each capRow As DsCapituloOficinaAuditoria.TblCapituloOficinaAuditoriaRow In dsCapituloAud.TblCapituloOficinaAuditoria
                ' A null percentage leaves tieneHallazgo as the DAO returned it. Otherwise the
                ' flag is True below 80 and False at 80 or above, the same threshold that creates
                ' findings, so the flag matches where a finding would be generated.
                If Not capRow.IsproteccionExsistenteAuditoriaNull Then
                    If capRow.proteccionExsistenteAuditoria < 80 Then
                        capRow.tieneHallazgo = True
                    Else
                        capRow.tieneHallazgo = False
                    End If
                End If
            Next
            Return dsCapituloAud
        End Function

        Public Function ConsultarIdentificadoresOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria
            Dim dao As IDaoOficinaAuditoria
            Dim dsCap As DsCapituloOficinaAuditoria
            ' Hands the id straight to the office DAO and returns its dataset unchanged.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            dsCap = dao.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)
            Return dsCap
        End Function
        ''' <summary>
        ''' Consulta el porcentaje de cumplimiento de normas por area a traves de la auditoria
        ''' </summary>
        ''' <param name="idPlanAuditoria">identificador del plan de auditoria</param>
        Public Function ConsultarPorcentajeCumplimientoNormasPorAreas(ByVal idPlanAuditoria As Integer) As DsAreaAuditoria
            Dim dao As IDaoOficinaAuditoria
            Dim dsArAud As DsAreaAuditoria
            ' Hands the plan id to the office DAO and returns its result unchanged, with no
            ' transaction.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            dsArAud = dao.ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)
            Return dsArAud
        End Function
        ''' <summary>
        ''' Consulta los hallazgos cumplimiento norma a partir de una area y una auditoria
        ''' </summary>
        ''' <param name="idArea">identificador del area</param>
        ''' <param name="idPlanAuditoria">identificador de la auditoria</param>
        Public Function ConsultarHallazgosCumplNormasPorArea(ByVal idArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma
            Dim dao As IDaoAreaAuditoria
            Dim dsHallazgos As DsHallazgoCumplimientoNorma
            ' Hands both ids to the area DAO and returns its result unchanged.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaAuditoria)
            dsHallazgos = dao.ConsultarHallazgosCumplNormasPorArea(idArea, idPlanAuditoria)
            Return dsHallazgos
        End Function
        ''' <summary>
        ''' Consulta el porcentaje de cumplimiento de normas por oficinas de un area para la auditoria
        ''' </summary>
        ''' <param name="idPlanAuditoria">identificador de la auditoria</param>
        ''' <param name="idArea">identificador del area cuyas oficinas se consultan</param>
        Public Function ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer) As DsOficinaAuditoria
            Dim dao As IDaoAreaAuditoria
            Dim dsOfAud As DsOficinaAuditoria
            ' Hands the arguments to the area DAO in the order plan, then area, and returns its
            ' result unchanged.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaAuditoria)
            dsOfAud = dao.ConsultarPorcentajeCumplimientoNormasPorOficinas(idPlanAuditoria, idArea)
            Return dsOfAud
        End Function


        ''' <summary>
        ''' Consulta los hallazgos cumplimiento norma a partir de una oficina y una auditoria
        ''' </summary>
        ''' <param name="idOficina">identificador de la oficina</param>
        ''' <param name="idPlanAuditoria">identificador de la auditoria</param>
        Public Function ConsultarHallazgosCumplNormasPorOficina(ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoNorma
            Dim dao As IDaoOficinaAuditoria
            Dim dsHallazgos As DsHallazgoCumplimientoNorma
            ' Hands both ids to the office DAO and returns its result unchanged.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaAuditoria)
            dsHallazgos = dao.ConsultarHallazgosCumplNormasPorOficina(idOficina, idPlanAuditoria)
            Return dsHallazgos
        End Function

        ''' <summary>
        ''' Consulta los capitulos en la auditoria actual para una empresa en concreto 
        ''' </summary>
        ''' <param name="idEmpresa">Es el identificardor de la empresa</param>
        ''' <param name="idPlanAuditoria">Es el identificardor del plan de auditoria</param>
        ''' <returns>DsCapitulo</returns>
        Public Function ConsultarPEdeCapitulosEnAuditoriaActual(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) As DsCapitulo
            Dim dao As IDaoCapituloOficinaAuditoria
            Dim dsObj As DsCapitulo
            ' Uses the office chapter DAO and returns its result unchanged, with no transaction.
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCapituloOficinaAuditoria)
            dsObj = dao.ConsultarPEdeCapitulosEnAuditoriaActual(idEmpresa, idPlanAuditoria)
            Return dsObj
        End Function

    End Class
End Namespace
