' Links study areas to controls in a risk-management study and tracks whether each area's controls
' have executor and supervisor positions assigned. ActualizacionRelacionAreaControl syncs the
' stored area-control rows of a study with the rows returned by ConsultarControlesPorArea,
' deleting unmatched rows and inserting missing ones in separate transactions. The automatic and
' manual queries flag each control row as complete from its stored positions.
' ConsultarAreasPorIdEstudio builds on those flags to label each area and can advance the
' "ElaborarGuiasDeAutocontrol" step of the study's state machine, while saving positions sets that
' step back to in progress.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR

    Public Class GestorEstudioAreaControl


#Region "Singleton"
        ''' <summary>
        ''' Single shared instance, created on the first getInstance call; the class keeps no other
        ''' state, so each call works only through the data-access services it looks up.
        ''' </summary>
        Private Shared instance As GestorEstudioAreaControl = Nothing

        Private Sub New()

        End Sub

        ''' <summary>
        ''' Lazily creates the instance; the private constructor makes this the only way to obtain
        ''' one.
        ''' </summary>
        Public Shared Function getInstance() As GestorEstudioAreaControl
            If (IsNothing(instance)) Then
                instance = New GestorEstudioAreaControl()
            End If
            Return instance
        End Function
#End Region

        ''' <summary>
        ''' Returns the automatic controls of an area with each row's estado set in memory: False
        ''' when the stored relation has idCargoSupervisor 0, True otherwise. The flags are not
        ''' written back here.
        ''' </summary>
        Public Function ConsultarControlesAutomaticosPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl
            Dim dao As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)
            Dim estudioAreaControl As DsEstudioAreaControl
            estudioAreaControl = dao.ConsultarControlesAutomaticosPorArea(idEstudioArea)
            Dim estudioAreaControlReg As DsEstudioAreaControl


            Dim relacion As DsEstudioAreaControl.TblEstudioAreaControlRow

            For Each relacion In estudioAreaControl.TblEstudioAreaControl.Rows

                ' One extra query per row, read at index 0, so each idEstudioAreaControl is
                ' expected to return at least one row.
                estudioAreaControlReg = dao.ConsultarRelacionAreaControlPorIdEstudioAreaControl(relacion.idEstudioAreaControl)
                If (estudioAreaControlReg.TblEstudioAreaControl(0).idCargoSupervisor = 0) Then
                    relacion.estado = False

                Else
                    relacion.estado = True
                End If

            Next

            Return estudioAreaControl
        End Function

        ''' <summary>
        ''' Same pattern as the automatic query, but a manual control is flagged complete only when
        ''' both positions are set.
        ''' </summary>
        Public Function ConsultarControlesManualesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl
            Dim dao As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)
            Dim estudioAreaControl As DsEstudioAreaControl

            estudioAreaControl = dao.ConsultarControlesManualesPorArea(idEstudioArea)
            Dim estudioAreaControlReg As DsEstudioAreaControl
            Dim relacion As DsEstudioAreaControl.TblEstudioAreaControlRow

            For Each relacion In estudioAreaControl.TblEstudioAreaControl.Rows

                estudioAreaControlReg = dao.ConsultarRelacionAreaControlPorIdEstudioAreaControl(relacion.idEstudioAreaControl)

                ' Not(...) gives a Boolean that And combines with idCargoEjecutor; since True
                ' converts to -1, a nonzero supervisor passes idCargoEjecutor through unchanged.
                ' For a numeric id the result is True only when both ids are nonzero: supervisor 4
                ' and executor 9 gives True, while executor 0 gives False.
                If (Not (estudioAreaControlReg.TblEstudioAreaControl(0).idCargoSupervisor = 0) And _
                    estudioAreaControlReg.TblEstudioAreaControl(0).idCargoEjecutor) Then
                    relacion.estado = True
                Else
                    relacion.estado = False
                End If

            Next
            Return estudioAreaControl
        End Function

        ''' <summary>
        ''' For each area, the rows from ConsultarControlesPorArea are compared with the stored rows
        ''' from ConsultarControlesPorAreaEnTabla; the first set drives both the deletion and the
        ''' insertion.
        ''' </summary>
        Public Sub ActualizacionRelacionAreaControl(ByVal idEstudio As Integer)


            Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
            Dim estudioAreaReg As DsEstudioArea = daoEstudioArea.ConsultarAreasPrEstudioSegunAmenazasSel(idEstudio)
            Dim daoEstudioAreaControl As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)

            For Each estudioArea As DsEstudioArea.TblEstudioAreaRow In estudioAreaReg.TblEstudioArea.Rows


                Dim controlesIteracionActual As DsEstudioAreaControl = daoEstudioAreaControl.ConsultarControlesPorArea(estudioArea.idEstudioArea)

                Dim controlesRegistrados As DsEstudioAreaControl = daoEstudioAreaControl.ConsultarControlesPorAreaEnTabla(estudioArea.idEstudioArea)
                Dim db As IDataBase
                'aqui empieza la transaccion
                db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


                ' Deletion commits in its own transaction before insertion opens another. If
                ' insertion fails, that area's deletions stay committed, and areas handled earlier
                ' in the loop keep all their changes.
                Try
                    db.BeginTran()

                    'eliminar
                    EliminacionRelacionAreaControl(controlesRegistrados, controlesIteracionActual, db)
                    db.CommitTran()


                Catch ex As Exception
                    db.RollbackTran()
                    Throw ex
                Finally
                    db.Close()
                End Try


                ' Runs after deletion, so unmatched rows are already removed when the missing
                ' pairs are added.
                InsercionRelacionAreaControl(controlesIteracionActual)

            Next

        End Sub


        ''' <summary>
        ''' Deletes, inside the caller's transaction, each stored row whose (idEstudioArea,
        ''' idEstudioControl) pair has no match in controlesActuales. Example: stored (3,5) and
        ''' (3,7) with current (3,5) deletes only the (3,7) row. An empty controlesActuales deletes
        ''' every stored row.
        ''' </summary>
        Private Sub EliminacionRelacionAreaControl(ByVal controlesRegistrados As DsEstudioAreaControl, ByVal controlesActuales As DsEstudioAreaControl, ByVal db As IDataBase)
            Dim contador As Integer

            Dim daoEstudioAreaControl As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)


            For Each controlRegistrado As DsEstudioAreaControl.TblEstudioAreaControlRow In controlesRegistrados.TblEstudioAreaControl.Rows

                For Each control As DsEstudioAreaControl.TblEstudioAreaControlRow In controlesActuales.TblEstudioAreaControl.Rows

                    ' contador is reset to 0 on each mismatch and reaches 1 only when the loop
                    ' exits on a match, so after the inner loop it is 0 exactly when no current
                    ' row matched.
                    If (controlRegistrado.idEstudioArea = control.idEstudioArea And controlRegistrado.idEstudioControl = control.idEstudioControl) Then
                        contador += 1
                        Exit For

                    Else
                        contador = 0
                    End If

                Next

                If (contador = 0) Then
                    daoEstudioAreaControl.EiminarRelacionAreaControl(controlRegistrado.idEstudioAreaControl, db)
                End If

                ' Reset so the next stored row starts from 0 even when the inner loop had no rows.
                contador = 0


            Next

        End Sub

        ''' <summary>
        ''' Inserts each current pair that has no stored row yet, all in one transaction, so a
        ''' failure rolls back every insert of this call. The existence check runs through the same
        ''' db, inside that transaction.
        ''' </summary>
        Private Sub InsercionRelacionAreaControl(ByVal controlesActuales As DsEstudioAreaControl)
            Dim existencia As DsEstudioAreaControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim daoEstudioAreaControl As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)


            Try
                db.BeginTran()


                For Each control As DsEstudioAreaControl.TblEstudioAreaControlRow In controlesActuales.TblEstudioAreaControl.Rows

                    existencia = daoEstudioAreaControl.ConsultarExistenciaRelacionAreaControl(control.idEstudioArea, control.idEstudioControl, db)


                    If (existencia.TblEstudioAreaControl.Count = 0) Then

                        daoEstudioAreaControl.InsertarRelacionAreaControl(control, db)

                    End If

                Next
                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try
        End Sub

        Public Function ConsultarCargosEjecutores(ByVal idAreaEjecutora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo
            Dim dao As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)

            Return dao.ConsultarCargosEjecutores(idAreaEjecutora, idEstudioAreaControl)
        End Function

        Public Function ConsultarCargosSupervisores(ByVal idAreaSupervisora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo
            Dim dao As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)

            Return dao.ConsultarCargosSupervisores(idAreaSupervisora, idEstudioAreaControl)
        End Function

        ''' <summary>
        ''' The positions are saved through the DAO before the transaction opens and without the db
        ''' object, so a rollback does not undo that save. Then, if the dataset has rows, the study
        ''' of the first row is marked not finished and its ElaborarGuiasDeAutocontrol step set to
        ''' En_Proceso, both in one transaction. An empty dataset commits an empty transaction.
        ''' </summary>
        Public Sub GuardarCargoEjecutorYCargoSupervisor(ByVal control As DsEstudioAreaControl)
            Dim daoEstudioAreaControl As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)
            Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
            daoEstudioAreaControl.GuardarCargoEjecutorYCargoSupervisor(control)

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                If (control.TblEstudioAreaControl.Count > 0) Then
                    ' Only the first row is consulted for the study id.
                    Dim idEstudio As Integer = daoEstudioAreaControl.ConsultarIdEstudioPorIdEstudioAreaControl(control.TblEstudioAreaControl(0).idEstudioAreaControl, db)
                    daoEstudio.ActualizarEstudioTerminado(idEstudio, False, db)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                               "MetodologiaSistemaGestionDeRiesgos" _
                               , "ElaborarGuiasDeAutocontrol", EstadoPosible.En_Proceso, db)

                End If
                db.CommitTran()
            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        End Sub


        Public Function CargarControlPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer) As DsEstudioAreaControl

            Dim dao As IDaoEstudioAreaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAreaControl)
            Return dao.ConsultarRelacionAreaControlPorIdEstudioAreaControl(idEstudioAreaControl)

        End Function

        ''' <summary>
        ''' Labels each area as finished or in study and, when actualizarEstado is True, sets the
        ''' study's ElaborarGuiasDeAutocontrol step from the number of finished areas.
        ''' </summary>
        Public Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioArea
            Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)

            Dim areaReg As DsEstudioArea = daoEstudioArea.ConsultarAreasPrEstudioSegunAmenazasSel(idEstudio)
            Dim controlesAutomaticos As DsEstudioAreaControl
            Dim controlesManuales As DsEstudioAreaControl

            Dim revisiones As Integer = 0
            Dim cantidadAreas As Integer = areaReg.TblEstudioArea.Count
            Dim cantidadControlesConTecnicaPorArea As Integer
            Dim cantidadControlesConTecnicaTerminados As Integer
            Dim cantidadControlesManualesPorArea As Integer
            Dim cantidadControlesManualesTerminados As Integer
            For Each area As DsEstudioArea.TblEstudioAreaRow In areaReg.TblEstudioArea.Rows

                controlesAutomaticos = ConsultarControlesAutomaticosPorArea(area.idEstudioArea)

                cantidadControlesConTecnicaPorArea = controlesAutomaticos.TblEstudioAreaControl.Count
                cantidadControlesConTecnicaTerminados = 0

                For Each control As DsEstudioAreaControl.TblEstudioAreaControlRow In controlesAutomaticos.TblEstudioAreaControl.Rows
                    If (control.estado) Then
                        cantidadControlesConTecnicaTerminados += 1
                    End If
                Next

                controlesManuales = ConsultarControlesManualesPorArea(area.idEstudioArea)

                cantidadControlesManualesPorArea = controlesManuales.TblEstudioAreaControl.Count
                cantidadControlesManualesTerminados = 0


                For Each control As DsEstudioAreaControl.TblEstudioAreaControlRow In controlesManuales.TblEstudioAreaControl.Rows
                    If (control.estado) Then
                        cantidadControlesManualesTerminados += 1
                    End If
                Next

                ' An area is finished when every automatic and every manual control has estado
                ' True. An area with no controls of either kind also counts, since 0 equals 0.
                ' Example: 4 automatic with 4 done and 2 manual with 1 done gives the in-study
                ' label.
                If (cantidadControlesConTecnicaPorArea = cantidadControlesConTecnicaTerminados And _
                    cantidadControlesManualesPorArea = cantidadControlesManualesTerminados) Then
                    ' The label takes the form idArea, " - ", nombreArea, " - ", then the resource
                    ' text.
                    area.identificadorNombre = area.idArea & " - " & area.nombreArea & " - " & String.Format(My.Resources.DescripcionErrores.lblTerminado)
                    revisiones += 1
                Else
                    area.identificadorNombre = area.idArea & " - " & area.nombreArea & " - " & String.Format(My.Resources.DescripcionErrores.lblEnEstudio)
                End If

            Next

            ' The db connection is passed to the state updates, but no transaction is started
            ' here; it is closed on success and on failure.
            If (actualizarEstado) Then
                Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

                Try

                    ' Example: 3 areas with 2 finished gives 2 ≠ 3, so En_Proceso. With zero areas
                    ' both counts are 0 and the finished branch is taken.
                    If (revisiones = cantidadAreas) Then
                        Dim daoProceso As New DaoProceso
                        Dim menuReg As Integer = daoProceso.ObtenerMenu("ElaborarGuiasDeAutocontrol")
                        Dim ultimoEstadoTerminado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, menuReg)
                        ' Terminado is written only when the UltimoEstadoTerminado value is not
                        ' greater than the step's menu value; otherwise the state is left as it
                        ' is.
                        If (ultimoEstadoTerminado <= menuReg) Then
                            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                                  "MetodologiaSistemaGestionDeRiesgos" _
                                  , "ElaborarGuiasDeAutocontrol", EstadoPosible.Terminado, db)
                        End If
                    Else

                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, _
                         "MetodologiaSistemaGestionDeRiesgos" _
                         , "ElaborarGuiasDeAutocontrol", EstadoPosible.En_Proceso, db)

                    End If

                Catch ex As Exception
                    Throw ex
                Finally
                    db.Close()
                End Try

            End If

            ' Returns the dataset read from the DAO, now carrying the identificadorNombre labels.
            Return areaReg
        End Function

    End Class
End Namespace
