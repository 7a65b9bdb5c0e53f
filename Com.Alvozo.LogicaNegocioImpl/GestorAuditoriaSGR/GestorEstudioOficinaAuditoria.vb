' Coordinates the office-study side of a compliance-control audit, getting each data access object
' from LocalizadorAccesoDatos on every call. Saving a study does three things in one transaction
' on a shared IDataBase: it creates the audit office study, links the area threats that pass to
' monitoring, and builds the control-compliance guide rows. The remaining methods mostly read back
' threats, percentages and findings. ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria also
' writes: it creates a finding for each threat whose existing protection is below 80 and has no
' finding yet. Callers reach the class through the single lazily created instance from
' getInstance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR

Namespace GestorAuditoriaSGR
Public Class GestorEstudioOficinaAuditoria

    ''' <summary>
    ''' Single instance handed out by getInstance; the class holds no other state, so every method
    ''' works only from its arguments and the data layer.
    ''' </summary>
    Private Shared instance As GestorEstudioOficinaAuditoria = Nothing

    ''' <summary>
    ''' Private, so instances come only from getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorEstudioOficinaAuditoria
        ' Built on the first call and reused on every later call.
        If IsNothing(instance) Then
            instance = New GestorEstudioOficinaAuditoria()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Only the first TblEstudioOficina row is read, here and in both helpers, so the dataset must
    ''' hold at least one row. Nothing is written when a study for this office already exists in the
    ''' current audit, so repeated calls do not create duplicates.
    ''' </summary>
    Public Sub GuardarEstudioOficinaParaAuditoriaCumplControl(ByVal estudioAreaOficina As DSEstudioOficina)
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria
        Dim db As IDataBase
        Dim dsEstudioOficina As DSEstudioOficina
        daoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' This existence check runs before the transaction below is opened.
        dsEstudioOficina = daoEstudioOficinaAuditoria.ConsultarExistenciaEstudioOficinaEnAuditoriaActual(estudioAreaOficina)

        'si no existe un estudio de oficina para auditoria
        If dsEstudioOficina.TblEstudioOficina.Count = 0 Then
            Try
                ' The study insert, its threat links and the guide rows all share db, so a failure
                ' in any of them rolls back all three.
                db.BeginTran()

                'guardar estudio área para auditoría y consultar su id
                Dim idEstudioOficina As Integer
                idEstudioOficina = daoEstudioOficinaAuditoria.GuardarEstudioOficinaParaAuditoria(estudioAreaOficina, db)
                ' Writes the new id back into the caller's row; both helpers read
                ' idEstudioOficinaAuditoria from this row, so this must happen before they run,
                ' and the caller also sees the id after return.
                estudioAreaOficina.TblEstudioOficina(0).idEstudioOficinaAuditoria = idEstudioOficina

                'guardar relacion de amenazas del estudio de oficina para auditoria de cumpl controles
                GuardarRelacionEstudioAmenazaOficinaAuditoria(estudioAreaOficina, db)

                'generar guia para verificar cumpimiento de controles
                GenerarGuiaParaVerificarCumplimientoControl(estudioAreaOficina, db)

                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                ' Rethrows after the rollback so the caller still learns of the failure.
                Throw ex
            Finally
                ' Runs after either the commit or the rollback, so the connection is closed on
                ' both paths.
                db.Close()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Links each threat of the area study that passes to monitoring to the new audit office study.
    ''' The threat query is not given db, so it reads outside the open transaction; only the inserts
    ''' use db.
    ''' </summary>
    Private Sub GuardarRelacionEstudioAmenazaOficinaAuditoria(ByVal estudioAreaOficina As DSEstudioOficina, ByVal db As IDataBase)
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim dsAmenazasPasanAMonitoreo As DSEstudioAmenazaArea
        dsAmenazasPasanAMonitoreo = daoEstudioAmenazaArea.ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo(estudioAreaOficina.TblEstudioOficina(0).idEstudioArea)

        Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina)
        Dim idEstudioOficina As Integer
        For Each fila As DSEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsAmenazasPasanAMonitoreo.TblEstudioAmenazaArea.Rows
            idEstudioOficina = daoEstudioAmenazaOficina.GuardarRelacionAmenazaOficinaParaCumplimientoControles(estudioAreaOficina.TblEstudioOficina(0).idEstudioOficinaAuditoria, fila, db)
        Next
    End Sub

    ''' <summary>
    ''' Loads the threat and control rows for the area study inside the transaction and stamps each
    ''' row with ids from the first study row before saving it. For example, five returned rows give
    ''' five guide rows, each carrying the same idEstudioOficinaAuditoria and idPlanAuditoria.
    ''' </summary>
    Private Sub GenerarGuiaParaVerificarCumplimientoControl(ByVal estudioAreaOficina As DSEstudioOficina, ByVal db As IDataBase)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dsGuiaAutoaseguramiento As DSGuiaAutoaseguramientoControl = daoEstudioAmenazaControl.ConsultarAmenazasYControlesParaGuia(estudioAreaOficina.TblEstudioOficina(0).idEstudioArea, db)

        Dim daoGuiaCumplimientoControl As IDaoGuiaCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl)
        For Each fila As DSGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramiento.TblGuiaAutoaseguramientoControl.Rows
            ' These ids link every guide row back to its area, office, audit office study and
            ' audit plan.
            fila.idEstudioArea = estudioAreaOficina.TblEstudioOficina(0).idEstudioArea
            fila.idArea = estudioAreaOficina.TblEstudioOficina(0).idArea
            fila.idEstudioOficinaAuditoria = estudioAreaOficina.TblEstudioOficina(0).idEstudioOficinaAuditoria
            fila.idOficina = estudioAreaOficina.TblEstudioOficina(0).idOficina
            fila.idPlanAuditoria = estudioAreaOficina.TblEstudioOficina(0).idPlanAuditoria
            daoGuiaCumplimientoControl.GuardarFilaGuiaCumplimientoControl(fila, db)
        Next
    End Sub

    ''' <summary>
    ''' Unlike the save path, this reads every row of the dataset. Each update runs without a shared
    ''' transaction, so a failure partway leaves the earlier rows updated.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeEstudioOficinaParaCumplimientoControles(ByVal estudioOficina As DSEstudioOficina)

        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Dim filaEstudioOficina As DSEstudioOficina.TblEstudioOficinaRow
        For Each filaEstudioOficina In estudioOficina.TblEstudioOficina.Rows
            daoEstudioOficinaAuditoria.ActualizarSeleccionImprimirPorIdEstudioOficinaParaCumplimientoControles( _
            filaEstudioOficina.idEstudioOficinaAuditoria, _
            filaEstudioOficina.seleccionImprimir)
        Next
    End Sub

    Public Function ConsultarNombresAreaYOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DSEstudioOficina
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Return daoEstudioOficinaAuditoria.ConsultarNombresAreaYOficinaParaAuditoria(idEstudioOficinaAuditoria)
    End Function

    ''' <summary>
    ''' Marks threats as answered for display.
    ''' </summary>
    Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(ByVal idEstudioOficinaAuditoria As Integer) As DSEstudioAmenazaOficina
        Dim daoGuiaCumplimientoControl As IDaoGuiaCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaCumplimientoControl)
        Dim dsAmenazasEstudioOficinaAuditoria As DSEstudioAmenazaOficina = daoGuiaCumplimientoControl.ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(idEstudioOficinaAuditoria)
        For Each fila As DSEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsAmenazasEstudioOficinaAuditoria.TblEstudioAmenazaOficina
            ' A nonzero protection id sets respondida; rows with zero keep whatever value the data
            ' layer returned.
            If fila.idProteccionEmpresaMonitoreo <> 0 Then
                fila.respondida = True
            End If
        Next
        Return dsAmenazasEstudioOficinaAuditoria
    End Function

    ''' <summary>
    ''' Returns the plan's office studies unchanged, but first walks every threat of every office.
    ''' It creates a finding, attributed to idUsuario, when the threat's protection is under 80 and
    ''' the plan has no finding for it yet.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaDesarrolloHallazgosAuditoria(ByVal idPlanAuditoria As Integer, ByVal idUsuario As Integer) As DSEstudioOficina
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Dim daoEstudioAmenazaOficina As IDaoEstudioAmenazaOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina)
        Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dsEstudioOficina As DSEstudioOficina
        dsEstudioOficina = daoEstudioOficinaAuditoria.ConsultarAreasOficinasParaAuditoriaCumplControl(idPlanAuditoria)
        ' A plan with no office studies returns at once, before any threat or finding query.
        If dsEstudioOficina.TblEstudioOficina.Count = 0 Then
            Return dsEstudioOficina
        End If

        'obtener amenazas que esten con su control no automatisado menor a 80% 
        Dim dsEstudioAmenazaOficina As DSEstudioAmenazaOficina
        Dim dsVerificarPorcentajeCumplimientoAmenaza As DSEstudioAmenazaOficina

        Dim idAmenaza As Integer
        Dim descripcionAmenaza As String
        Dim descripcionRiesgo As String
        Dim dsHallazgoCumplimientoControl As DSHallazgoCumplimientoControl
        Dim dsHallazgoCumplimientoControlGuardar As DSHallazgoCumplimientoControl

        For Each fila As DSEstudioOficina.TblEstudioOficinaRow In dsEstudioOficina.TblEstudioOficina.Rows
            dsEstudioAmenazaOficina = daoEstudioAmenazaOficina.ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAOficina(fila.idEstudioOficinaAuditoria, idPlanAuditoria)
            For Each filaDos As DSEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina
                'verificar el porcentaje de cumplimiento
                dsVerificarPorcentajeCumplimientoAmenaza = daoEstudioAmenazaOficina.ConsultarPorcentajeCumplimientoAmenazaEnOficina(filaDos.idEstudioAmenazaAuditoria)
                ' Only the first row of the percentage query is examined.
                If dsVerificarPorcentajeCumplimientoAmenaza.Tables(0).Rows.Count > 0 Then
                    ' A null percentage is skipped; otherwise 79.5 creates a finding and 80 does
                    ' not.
                    If Not dsVerificarPorcentajeCumplimientoAmenaza.TblEstudioAmenazaOficina(0).IsproteccionExistenteMonitoreoNull AndAlso dsVerificarPorcentajeCumplimientoAmenaza.TblEstudioAmenazaOficina(0).proteccionExistenteMonitoreo < 80 Then
                        idAmenaza = dsVerificarPorcentajeCumplimientoAmenaza.TblEstudioAmenazaOficina(0).idAmenaza
                        descripcionAmenaza = dsVerificarPorcentajeCumplimientoAmenaza.TblEstudioAmenazaOficina(0).descripcionAmenaza
                        descripcionRiesgo = dsVerificarPorcentajeCumplimientoAmenaza.TblEstudioAmenazaOficina(0).descripcionRiesgo
                        'verifica que no exista el hallazgo
                        dsHallazgoCumplimientoControl = daoHallazgoCumplimientoControl.ConsultarExistenciaHallazgoParaAuditoria(idPlanAuditoria, filaDos.idEstudioAmenazaAuditoria)
                        ' The lookup by plan and idEstudioAmenazaAuditoria stops repeated calls
                        ' from adding a second finding for the same threat.
                        If dsHallazgoCumplimientoControl.TblHallazgoCumplimientoControl.Count = 0 Then
                            'si no existe crear hallazgo
                            dsHallazgoCumplimientoControlGuardar = New DSHallazgoCumplimientoControl
                            dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl.AddTblHallazgoCumplimientoControlRow(dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl.NewTblHallazgoCumplimientoControlRow)
                            dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl(0).idEstudioAmenazaAuditoria = filaDos.idEstudioAmenazaAuditoria
                            ' For example, threat id 12 gives "12 - " followed by the threat
                            ' description, " - ", and the risk description.
                            dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl(0).descripcionHallazgo = idAmenaza & " - " & descripcionAmenaza & " - " & descripcionRiesgo
                            dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl(0).idPlanAuditoria = idPlanAuditoria
                            dsHallazgoCumplimientoControlGuardar.TblHallazgoCumplimientoControl(0).idUsuario = idUsuario
                            Try
                                ' Each finding gets its own transaction on the same db object,
                                ' which is begun, committed and closed once per finding. Findings
                                ' saved earlier in the loop stay saved if a later one fails.
                                db.BeginTran()
                                daoHallazgoCumplimientoControl.GuardarHallazgoAuditoriaCumplimientoControl(dsHallazgoCumplimientoControlGuardar, db)
                                db.CommitTran()
                            Catch ex As Exception
                                db.RollbackTran()
                                Throw ex
                            Finally
                                db.Close()
                            End Try
                        End If
                    End If
                End If

            Next
        Next
        Return dsEstudioOficina
    End Function

    ''' <summary>
    ''' Flags each threat row with the same below-80 rule used when findings are created, so the
    ''' flag matches the findings that method would create.
    ''' </summary>
    Public Function ConsultarCumplimientoControlesDeAmenazasPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DSEstudioAmenazaOficina
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Dim dsEstudioAmenazaOficina As DSEstudioAmenazaOficina
        dsEstudioAmenazaOficina = daoEstudioOficinaAuditoria.ConsultarCumplimientoControlesDeAmenazasPorOficina(idEstudioOficinaAuditoria)
        For Each fila As DSEstudioAmenazaOficina.TblEstudioAmenazaOficinaRow In dsEstudioAmenazaOficina.TblEstudioAmenazaOficina
            ' For example, 79 sets tieneHallazgo True, while 80 or more sets it False.
            If fila.proteccionExistenteMonitoreo < 80 Then
                fila.tieneHallazgo = True
            Else
                fila.tieneHallazgo = False
            End If
        Next
        Return dsEstudioAmenazaOficina
    End Function

    ''' <summary>
    ''' Reads the findings for one threat through the findings data access object.
    ''' </summary>
    Public Function ConsultarHallazgosAuditoriaPorAmenaza(ByVal idEstudioAmenazaAuditoria As Integer) As DSHallazgoCumplimientoControl
        Dim daoHallazgoCumplimientoControl As IDaoHallazgoCumplimientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoHallazgoCumplimientoControl)
        Return daoHallazgoCumplimientoControl.ConsultarHallazgosAuditoriaPorAmenaza(idEstudioAmenazaAuditoria)
    End Function

    Public Function ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(ByVal idEstudioAmenazaAuditoria As Integer) As DSEstudioAmenazaOficina
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Return daoEstudioOficinaAuditoria.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(idEstudioAmenazaAuditoria)
    End Function

    ''' <summary>
    ''' Percentages come straight from the data layer, filtered by plan and area study, with no
    ''' threshold applied here.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idEstudioArea As Integer) As DSEstudioOficina
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Return daoEstudioOficinaAuditoria.ConsultarPorcentajeCumplimientoControlesPorOficinas(idPlanAuditoria, idEstudioArea)
    End Function

    ''' <summary>
    ''' Reads findings by office through the office-study data access object rather than the
    ''' findings one used by ConsultarHallazgosAuditoriaPorAmenaza.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorOficina(ByVal idEstudioOficinaAuditoria As Integer) As DSHallazgoCumplimientoControl
        Dim daoEstudioOficinaAuditoria As IDaoEstudioOficinaAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficinaAuditoria)
        Return daoEstudioOficinaAuditoria.ConsultarHallazgosCumplControlesPorOficina(idEstudioOficinaAuditoria)
    End Function
End Class
End Namespace
