' Business-logic singleton for the offices of a risk study and their self-assurance guides, which
' also moves the study's "MetodologiaSistemaGestionDeRiesgos" state machine through the office
' steps. GuardarEstudioOficina is the write path: in one transaction it inserts the office, copies
' the area's monitored threats onto it, builds its guide, resets the study's finished flag and
' marks the answer step in progress. The two private helpers run only inside that transaction and
' read the new office key from row 0. ConsultarAreasOficinasParaMonitoreo derives answered and
' select-all flags from the stored guides. The ManejarEstado methods mark a step finished only
' when UltimoEstadoTerminado returns a value no greater than that step's menu number.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos

Namespace GestorSGR
Public Class GestorEstudioOficina
    ''' <summary>
    ''' Created on the first call to getInstance; the private constructor leaves getInstance as the
    ''' only way to get an instance.
    ''' </summary>
    Private Shared instance As GestorEstudioOficina = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorEstudioOficina

        If IsNothing(instance) Then
            instance = New GestorEstudioOficina()
        End If

        Return instance

    End Function

    ''' <summary>
    ''' Guarda estudio area oficina
    ''' </summary>
    ''' <param name="estudioAreaOficina"></param>
    ''' <remarks></remarks>
    Public Sub GuardarEstudioOficina(ByVal estudioAreaOficina As DsEstudioOficina)
        ' If ConsultarExistencia finds a matching row, nothing is written and the state machine is
        ' not touched, so repeated calls add no duplicate office. The existence check is not given
        ' a db and runs before the transaction starts.
        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)

        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)

        'Primero se consulta si existe, si existe no se realiza ninguna operacion

        Dim dsExistencia As DsEstudioOficina = dao.ConsultarExistencia(estudioAreaOficina)

        If dsExistencia.TblEstudioOficina.Count = 0 Then

            'No existe oficina para el estudio

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' All writes share db inside one transaction. Any failure rolls back every step and
            ' rethrows, and the connection is closed on every path.
            Try

                'Inicia transaccion
                db.BeginTran()

                Dim idEstudioAreaOficina As Integer

                idEstudioAreaOficina = dao.GuardarEstudioOficina(estudioAreaOficina, db)

                ' The new key must be written into row 0 before the helpers run, because both
                ' helpers key their rows by idEstudioOficina read from row 0.
                estudioAreaOficina.TblEstudioOficina(0).idEstudioOficina = idEstudioAreaOficina


                ' The steps run in this order: threat links, then the guide, then the study's
                ' finished flag set to False, then the answer step set to EnProceso.
                GuardarRelacionEstudioAmenazaOficina(estudioAreaOficina, db)

                'Genero guia de autoaseguramiento

                GenerarGuiaAutoaseguramiento(estudioAreaOficina, db)

                'Al iniciar el estudio el monitoreo actual es false
                daoEstudio.ActualizarEstudioTerminado(estudioAreaOficina.TblEstudioOficina(0).idEstudio, False, db)

                'Se actualia el estado del estudio
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(estudioAreaOficina.TblEstudioOficina(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ResponderGuiaAutoaseguramiento", EstadoPosible.EnProceso, db)

                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Auxiliar de GuardarEstudioAreaOficina, se le envia el dataset
    ''' de estudio area oficina
    ''' </summary>
    ''' <param name="estudioAreaOficina"></param>
    ''' <param name="db"></param>
    ''' <remarks></remarks>
    Private Sub GuardarRelacionEstudioAmenazaOficina(ByVal estudioAreaOficina As DsEstudioOficina, ByVal db As IDataBase)

        ' Copies each of the area's threats that pass to monitoring onto the new office through
        ' GuardarRelacionAmenazaOficina, writing on db. The threat query itself is not given db.
        Dim dao As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)

        Dim dsAmenazas As DsEstudioAmenazaArea = dao.ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo(estudioAreaOficina.TblEstudioOficina(0).idEstudioArea)

        Dim daoAmenazaOficina As IDaoEstudioAmenazaOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaOficina)

        For Each fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsAmenazas.TblEstudioAmenazaArea.Rows

            Dim idEstudioAmenazaOficina As Integer
            idEstudioAmenazaOficina = daoAmenazaOficina.GuardarRelacionAmenazaOficina(estudioAreaOficina.TblEstudioOficina(0).idEstudioOficina, fila, db)

        Next


    End Sub

    ''' <summary>
    ''' Builds the office's guide. The area's threats and controls come back as ready-made guide
    ''' rows, read through db inside the open transaction.
    ''' </summary>
    Private Sub GenerarGuiaAutoaseguramiento(ByVal estudioAreaOficina As DsEstudioOficina, ByVal db As IDataBase)

        Dim dao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        'Inserto el autoaseguramiento area

        Dim dsGuiaAutoaseguramientoControl As DsGuiaAutoaseguramientoControl = dao.ConsultarAmenazasYControlesParaGuia(estudioAreaOficina.TblEstudioOficina(0).idEstudioArea, db)

        'Guardar filas en la tabla Autoaseguramiento area
        Dim daoGuiaAutoaseguramientoControl As IDaoGuiaAutoaseguramientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl)

        ' Before each row is saved it is stamped with the area, office and monitoring ids from row
        ' 0, so every saved row belongs to this office.
        For Each fila As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Rows
            fila.idEstudioArea = estudioAreaOficina.TblEstudioOficina(0).idEstudioArea
            fila.idArea = estudioAreaOficina.TblEstudioOficina(0).idArea
            fila.idEstudioOficina = estudioAreaOficina.TblEstudioOficina(0).idEstudioOficina
            fila.idOficina = estudioAreaOficina.TblEstudioOficina(0).idOficina
            ' This ties the guide to the office's current monitoring round;
            ' ConsultarAreasOficinasParaMonitoreo later finds the guide by the same
            ' idMonitoreoActual.
            fila.idMonitoreo = estudioAreaOficina.TblEstudioOficina(0).idMonitoreoActual

            daoGuiaAutoaseguramientoControl.GuardarFilaGuiaAutoaseguramiento(fila, db)
        Next

    End Sub

    ''' <summary>
    ''' Returns the monitoring's offices with two derived flags: respondida on each office whose
    ''' guide is fully answered, and seleccionTodo on row 0 only when every office has
    ''' seleccionImprimir set. An empty result is returned without flags.
    ''' </summary>
    Public Function ConsultarAreasOficinasParaMonitoreo(ByVal idMonitoreo As Integer) As DsEstudioOficina

        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)

        Dim ds As DsEstudioOficina = dao.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)

        Dim contador As Integer = ds.TblEstudioOficina.Count

        If contador <> 0 Then

            Dim daoGuia As IDaoGuiaAutoaseguramientoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoGuiaAutoaseguramientoControl)

            Dim contadorTotal As Integer = 0

            For Each fila As DsEstudioOficina.TblEstudioOficinaRow In ds.TblEstudioOficina.Rows

                ' Counts the offices marked for printing; this is compared with the total after
                ' the loop.
                If fila.seleccionImprimir Then
                    contadorTotal += 1
                End If

                ' Loads this office's guide for its own current monitoring round, one query per
                ' office.
                Dim dsGuia As DsGuiaAutoaseguramientoControl = daoGuia.ConsultarGuiaPorIdOficina(fila.idEstudioOficina, fila.idMonitoreoActual)
                Dim contadorGuia As Integer = 0

                For Each fila2 As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow In dsGuia.TblGuiaAutoaseguramientoControl.Rows
                    ' A guide row counts as answered when idRespuestaEmpresa is not 0.
                    If fila2.idRespuestaEmpresa <> 0 Then
                        contadorGuia += 1
                    End If
                Next

                ' Example: 12 rows with 12 answers mark the office answered, while 11 answers
                ' leave respondida as loaded. A guide with no rows compares 0 = 0 and is also
                ' marked answered.
                If contadorGuia = dsGuia.TblGuiaAutoaseguramientoControl.Count Then
                    'Si es diferente, significa que no se respondio al 100% la guia de la oficina

                    'La oficina ya fue respondida
                    fila.respondida = True

                End If

            Next

            ' seleccionTodo is stored on row 0 only. With 3 offices, 3 selected gives True and 2
            ' selected gives False.
            If contadorTotal = contador Then
                'Seleccionan todas las oficinas

                ds.TblEstudioOficina(0).seleccionTodo = True
            Else
                ds.TblEstudioOficina(0).seleccionTodo = False
            End If

        End If

        Return ds

    End Function

    Public Function ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer) As DsEstudioOficina
        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)
        Return dao.ConsultarNombresAreaYOficina(idEstudioOficina)
    End Function

    Public Function ConsultarOficinasPertenecientesAlMonitoreoActual(ByVal idEstudio As Integer, ByVal idMonitoreoActual As Integer) As DsEstudioOficina
        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)
        Return dao.ConsultarDatosDeOficinasPertenecientesAlMonitoreoActual(idEstudio, idMonitoreoActual)
    End Function

    ''' <summary>
    ''' Saves each row's seleccionImprimir in a separate DAO call with no shared transaction, so a
    ''' failure partway through leaves the earlier rows saved.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirDeEstudioOficina(ByVal estudioOficina As DsEstudioOficina)

        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)

        For Each fila As DsEstudioOficina.TblEstudioOficinaRow In estudioOficina.TblEstudioOficina.Rows
            dao.ActualizarSeleccionImprimirPorIdEstudioOficina(fila.idEstudioOficina, fila.seleccionImprimir)
        Next
    End Sub

    ''' <summary>
    ''' Looks up the study through the monitoring, then marks "SeleccionarLasOficinas" finished
    ''' unless the study has already finished a later step. No transaction is begun here; db is
    ''' passed to the update and closed afterwards.
    ''' </summary>
    Public Sub ManejarEstadoGenerarGuiaAutoaseguramiento(ByVal idMonitoreo As Integer)
        'Consulto el estudio
        Dim dao As IDaoMonitoreoRiesgos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMonitoreoRiesgos)
        Dim ds As DsMonitoreo = dao.ConsultarMonitoreoPorIdMonitoreo(idMonitoreo)

        ' Assumes the monitoring exists; with no row, indexing row 0 raises.
        Dim idEstudio As Integer = ds.TblMonitoreo(0).idEstudio

        'Creo la transaccion
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try

            'Obtengo el menu que se esta ejecutando
            Dim daoProceso As New DaoProceso()
            ' The step's menu number is what the last finished state is compared against.
            Dim menu As Integer = daoProceso.ObtenerMenu("SeleccionarLasOficinas")

            Dim ultimoEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, menu)

            ' Example: with menu 5, a returned value of 3 or 5 runs the update, while 7 skips it,
            ' so a study that is already past this step keeps its later state.
            If ultimoEstado <= menu Then
                'Menos costoso actualizar que consultar

                'Si es numero le msimo valor entonces actualizo
                'sino no, ya que si esta en un estado posterior al que intento
                'actualizar, por ende no se actualiza
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionarLasOficinas", EstadoPosible.Terminado, db)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' EnProceso is written with no guard. Terminado passes through the same menu check as the
    ''' other steps. Any other estado value writes nothing and only opens and closes db.
    ''' </summary>
    Public Sub ManejarEstadoResponderGuiasAutoaseguramiento(ByVal idEstudio As Integer, ByVal estado As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try

            If estado = EstadoPosible.EnProceso Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ResponderGuiaDeAutoaseguramiento", EstadoPosible.EnProceso, db)
            ElseIf estado = EstadoPosible.Terminado Then

                'Obtengo el menu que se esta ejecutando
                Dim daoProceso As New DaoProceso()
                Dim menu As Integer = daoProceso.ObtenerMenu("ResponderGuiaDeAutoaseguramiento")

                Dim ultimoEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, menu)

                If ultimoEstado <= menu Then
                    'Menos costoso actualizar que consultar

                    'Si es numero le msimo valor entonces actualizo
                    'sino no, ya que si esta en un estado posterior al que intento
                    'actualizar, por ende no se actualiza
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ResponderGuiaDeAutoaseguramiento", EstadoPosible.Terminado, db)

                End If

            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' When the guard passes, writes EnProceso and then Terminado for "ImprimirGuiaDiligenciada" in
    ''' one transaction, so either both states are recorded or neither is.
    ''' </summary>
    Public Sub ManejarEstadoImprimirGuiaDiligenciada(ByVal idEstudio As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try

            'Obtengo el menu que se esta ejecutando
            Dim daoProceso As New DaoProceso()
            Dim menu As Integer = daoProceso.ObtenerMenu("ImprimirGuiaDiligenciada")

            Dim ultimoEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, menu)

            If ultimoEstado <= menu Then
                'Menos costoso actualizar que consultar

                'Si es numero le msimo valor entonces actualizo
                'sino no, ya que si esta en un estado posterior al que intento
                'actualizar, por ende no se actualiza
                db.BeginTran()

                ' The step is recorded as started before it is recorded as finished, both on the
                ' same db.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ImprimirGuiaDiligenciada", EstadoPosible.EnProceso, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ImprimirGuiaDiligenciada", EstadoPosible.Terminado, db)

                db.CommitTran()

            End If

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same guarded two-state pattern for "AnalisisDeIncumplimientos": EnProceso then
    ''' Terminado in one transaction, skipped when a later step has already finished.
    ''' </summary>
    Public Sub ManejarEstadoAnalisisIncumplimientos(ByVal idEstudio As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try

            'Obtengo el menu que se esta ejecutando
            Dim daoProceso As New DaoProceso()
            Dim menu As Integer = daoProceso.ObtenerMenu("AnalisisDeIncumplimientos")

            Dim ultimoEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, menu)

            If ultimoEstado <= menu Then
                'Menos costoso actualizar que consultar

                'Si es numero le msimo valor entonces actualizo
                'sino no, ya que si esta en un estado posterior al que intento
                'actualizar, por ende no se actualiza
                db.BeginTran()

                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisDeIncumplimientos", EstadoPosible.EnProceso, db)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisDeIncumplimientos", EstadoPosible.Terminado, db)

                db.CommitTran()

            End If

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Integer the DAO finds for this office, study and monitoring combination.
    ''' </summary>
    Public Function ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(ByVal idOficina As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer) As Integer
        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)
        Return dao.ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(idOficina, idEstudio, idMonitoreo)
    End Function

    ''' <summary>
    ''' The per-office averages are computed by the DAO query; this method adds nothing to them.
    ''' </summary>
    Public Function ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina

        Dim dao As IDaoEstudioOficina = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioOficina)
        Return dao.ConsultarPromedioPEPorOficinasDeAreaSegunMonitoreoActual(idEstudioArea)

    End Function

End Class
End Namespace
