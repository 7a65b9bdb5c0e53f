' Reads and saves the treatment alternatives chosen for each threat occurrence of a study. The
' read copies the stored rows into a new dataset with every row marked as chosen, so a caller can
' edit the choices and send them back to the save. The save runs in one transaction. It inserts
' newly chosen alternatives. For each dropped alternative that is stored, it first clears the
' treatment actions that point at the link and then deletes the link. It then resets the study's
' finished flag and marks the ValorarRiesgosPotenciales step as processed, all before the commit.
' After the commit it calls DaoProceso.CorregirEstados for the study. Any exception rolls back and
' is thrown again, and the connection is always closed.
Imports System.Linq

Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR

    Public Class GestorEstudioAmenazaAlternativa

#Region "Atributos"
        Private Shared instance As GestorEstudioAmenazaAlternativa = Nothing
#End Region

#Region "Constructor"

        Private Sub New()
        End Sub
#End Region

#Region "Métodos Públicos"

        Public Shared Function getInstance() As GestorEstudioAmenazaAlternativa
            If IsNothing(instance) Then
                instance = New GestorEstudioAmenazaAlternativa()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Consulta las alternativas de tratamiento que un usuario ha seleccionado por amenaza
        ''' </summary>
        ''' <param name="idEstudioAmenaza"></param>
        ''' <returns></returns>
        Public Function ConsultarAlternativasTratamientoPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaAlternativa
            ' Stored rows are alternatives already chosen, so each copy gets seleccion True.
            Dim DaoEstudioAmenazaAlternativa As IDaoEstudioAmenazaAlternativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAlternativa)
            Dim dsDatosOriginales As DsEstudioAmenazaAlternativa = DaoEstudioAmenazaAlternativa.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)
            Dim dsDatos As New DsEstudioAmenazaAlternativa
            Dim c As Integer = 0
            ' c always equals the index of the row just added; three source rows are written to
            ' indices 0, 1 and 2.
            For Each r As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow In dsDatosOriginales.TblEstudioAmenazaAlternativa.Rows
                dsDatos.TblEstudioAmenazaAlternativa.AddTblEstudioAmenazaAlternativaRow(dsDatos.TblEstudioAmenazaAlternativa.NewTblEstudioAmenazaAlternativaRow)
                dsDatos.TblEstudioAmenazaAlternativa(c).idEstudioAmenaza = r.idEstudioAmenaza
                dsDatos.TblEstudioAmenazaAlternativa(c).idAlternativa = r.idAlternativa
                dsDatos.TblEstudioAmenazaAlternativa(c).seleccion = True
                dsDatos.TblEstudioAmenazaAlternativa(c).alternativa = r.alternativa
                dsDatos.TblEstudioAmenazaAlternativa(c).idEstudioAmenazaAlternativa = r.idEstudioAmenazaAlternativa

                c += 1
            Next

            Return dsDatos

        End Function

        ''' <summary>
        ''' Se guarda la selección de alternativas de tratamiento 
        ''' que el usuario ha efectuado por cada ocurrencia de amenaza
        ''' </summary>
        ''' <param name="dsAlternativaPorAmenaza"></param>
        Public Sub GuardarAlternativaTratamientoAmenaza(ByVal dsAlternativaPorAmenaza As DsEstudioAmenazaAlternativa)
            Dim daoEstudioAmenazaAlternativa As IDaoEstudioAmenazaAlternativa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaAlternativa)
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Every DAO write in this block uses db, so the rollback in Catch undoes all of them
            ' together.
            Try

                'Iniciar transacción
                db.BeginTran()

                'Obtener control de concurrencia del estudio
                Dim GestorEstudio As GestorEstudio = GestorEstudio.getInstance()

                'Recorrer datos seleccionados por el usuario y guardar información   
                Dim contador = 0
                For Each rEstudioAmenazaAlternativa As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow In dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa.Rows
                    Dim dsRelacionEstudioAmenazaAlternativa As DsEstudioAmenazaAlternativa
                    Dim idEstudioAmenazaAlternativa As Integer
                    Dim idAlternativa As Integer
                    Dim idEstudioAmenaza As Integer

                    ' contador rises once per iteration in the same order as the For Each, so
                    ' index contador always reads the current row rEstudioAmenazaAlternativa.
                    idEstudioAmenaza = dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(contador).idEstudioAmenaza

                    'Obtener el identificador de la alternativa de tratamiento seleccionada
                    idAlternativa = dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(contador).idAlternativa

                    'Verificar si ya existe relación entre el estudio amenaza, alternativa
                    dsRelacionEstudioAmenazaAlternativa = daoEstudioAmenazaAlternativa.ConsultarExistenciaRelacionEstudioAmenazaAlternativa(idEstudioAmenaza, idAlternativa, db)

                    ' This branch handles an alternative the user has chosen; the Else branch
                    ' handles one that was unticked.
                    If dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(contador).seleccion = "True" Then
                        ' No stored link means the choice is new and is inserted. A chosen
                        ' alternative that is already linked is left as it is.
                        If dsRelacionEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.Count = "0" Then 'Es nuevo y se inserta
                            daoEstudioAmenazaAlternativa.InsertarEstudioAmenazaAlternativa(rEstudioAmenazaAlternativa, db)

                        End If
                    Else

                        ' Deletion runs only when a link is actually stored; an unticked
                        ' alternative that was never saved causes no writes.
                        If dsRelacionEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.Count > "0" Then
                            ' Takes the stored link id from the lookup result, not from the
                            ' incoming row, so the action lookup below uses the id held in the
                            ' database.
                            idEstudioAmenazaAlternativa = dsRelacionEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa(0).idEstudioAmenazaAlternativa
                            Dim dsAlternativaTratamientoEnAccionTratamiento As DsEstudioAmenazaAlternativa

                            ' Finds every treatment action that still refers to this link, so
                            ' those references can be cleared before the link is removed.
                            dsAlternativaTratamientoEnAccionTratamiento = daoEstudioAmenazaAlternativa.ConsultarAlternativaTratamientoEnAccionTratamiento(idEstudioAmenazaAlternativa, db)

                            If dsAlternativaTratamientoEnAccionTratamiento.TblEstudioAmenazaAlternativa.Count > 0 Then
                                For Each r As DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow In dsAlternativaTratamientoEnAccionTratamiento.TblEstudioAmenazaAlternativa
                                    Dim idAccionTratamiento As Integer = r.idAccionTratamiento
                                    ' Each action is updated with 0 in place of the link id, so no
                                    ' action still points at the link once the delete below runs.
                                    idEstudioAmenazaAlternativa = 0

                                    daoEstudioAmenazaAlternativa.ActualizarEliminacionDeAlternativaTratamientoEnAccionTratamiento(idAccionTratamiento, idEstudioAmenazaAlternativa, db)

                                Next

                            End If

                            ' The delete gets the incoming row itself rather than the id read
                            ' above.
                            daoEstudioAmenazaAlternativa.EliminarRelacionEstudioAmenazaAlternativa(rEstudioAmenazaAlternativa, db)
                        End If

                    End If

                    ' Keeps contador matched to the next row of the For Each.
                    contador = contador + 1
                Next

                'Actualizar el control de concurrencia al finalizar el proceso de guardado de datos del estado actual
                Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
                ' Only row 0's idEstudio is used. An empty table makes this index fail, which goes
                ' to the Catch and rolls back the transaction.
                daoEstudio.ActualizarEstudioTerminado(dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(0).idEstudio, False, db)

                'Avanzar estado procesoAtencionAmenaza del estudio SGC'
                Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(0).idEstudio, _
                                                                      "MetodologiaSistemaGestionDeRiesgos", _
                                                                      "ValorarRiesgosPotenciales", _
                                                                      Core.MaquinaDeEstados.EstadoPosible.procesado, db)

                'Finalizar transacción
                db.CommitTran()

                'Actualizacion automática de estados cuando se retrocede.
                Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
                ' Runs after the commit, so these state corrections are not part of the
                ' transaction. The menu id is looked up by the screen name
                ' SeleccionAlternativaTratamientoAmenaza.
                Dim menu As Integer = daoProceso.ObtenerMenu("SeleccionAlternativaTratamientoAmenaza")
                ' Passes the study, the methodology name, that menu id, and the states procesar
                ' and bloqueado to DaoProceso.CorregirEstados.
                daoProceso.CorregirEstados(dsAlternativaPorAmenaza.TblEstudioAmenazaAlternativa(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", menu, Core.MaquinaDeEstados.EstadoPosible.procesar, Core.MaquinaDeEstados.EstadoPosible.bloqueado)
            Catch ex As Exception
                ' Undoes every write made through db since BeginTran, including the state-machine
                ' update.
                db.RollbackTran()
                ' Throws the exception again so the caller still sees the failure after the
                ' rollback.
                Throw ex
            Finally
                ' Runs on both success and failure, so the connection obtained at the start is
                ' always closed.
                db.Close()
            End Try

        End Sub


#End Region

#Region "Métodos Privados"


#End Region

    End Class

End Namespace
