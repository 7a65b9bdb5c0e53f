Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Namespace GestorSGR
''' -----------------------------------------------------------------------------
''' <summary>
''' Monitor de categorías por estudio
''' </summary>
''' -----------------------------------------------------------------------------
Public Class GestorEstudioCategoriaRiesgo


#Region " Fields "
    Private Shared instance As GestorEstudioCategoriaRiesgo = Nothing

#End Region
#Region " Methods "
    ''' <summary>
    ''' Admnistrar la integridad de los métodos de creación
    ''' </summary>
    Private Sub New()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Obtener instancia
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Shared Function getInstance() As GestorEstudioCategoriaRiesgo
        ' The instance is created on the first call and reused afterwards; the private constructor
        ' leaves this as the only way to get one.
        If IsNothing(instance) Then
            instance = New GestorEstudioCategoriaRiesgo
        End If
        Return instance
    End Function

    ''' <summary>
    ''' consultar las categorias aplicables de una emrpesa
    ''' </summary>
    ''' <param name="idEmpresa">identificador de una empresa</param>
    ''' <returns>DsEstudioCategoria</returns>
    Public Function ConsultarCategoriasRiesgoEmpresa(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)

        'dao base de datos
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsCategorias As DsEstudioCategoria
        Try
            ' The read runs inside a transaction on dataBase, which is passed to the DAO.
            dataBase.BeginTran()
            dsCategorias = daoEstudioCategoria.ConsultarCategoriaRiesgoPoridEmpresa(IdEmpresa, IdEstudio, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            ' On failure the transaction is rolled back and the exception rethrown. Finally closes
            ' the connection on both paths.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        ' This is reached only after a successful commit, so dsCategorias is always assigned here.
        Return dsCategorias
    End Function


    ''' <summary>
    ''' guardar los riegos aplicables de un estudio
    ''' </summary>
    ''' <param name="dsEstudioCategoria">dataset que contiene los riesgos aplciables</param>
    Public Sub GuardarRiesgosAplicables(ByVal dsEstudioCategoria As DsEstudioCategoria)
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        'dao base de datos
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The dataset must hold at least one row. The study id is read from the first row only,
        ' before the transaction starts, and the deletions below use it for every row.
        Dim idEstudio As Integer = dsEstudioCategoria.TblEstudioCategoria(0).idEstudio
        Try
            dataBase.BeginTran()

            Dim gestor As GestorEstudio = GestorEstudio.getInstance()
            For Each rowEstudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria.Rows
                ' A selected row is inserted only when it has no idEstudioCategoria yet (0). An
                ' unselected row is removed only when it already exists. Selected rows that
                ' already exist and unselected rows that are still new are left unchanged.
                If (rowEstudioCategoria.seleccionado = True) Then
                    If (rowEstudioCategoria.idEstudioCategoria = 0) Then
                        daoEstudioCategoria.InsertarEstudioCategoria(rowEstudioCategoria, dataBase)
                    End If
                ElseIf (rowEstudioCategoria.seleccionado = False) Then
                    If (rowEstudioCategoria.idEstudioCategoria <> 0) Then
                        'registrar el usuario que elimino la categoria del estudio
                        daoEstudioCategoria.ActualizacionDeUsuarioPorIdEstudioCategoria(rowEstudioCategoria.idEstudioCategoria, rowEstudioCategoria.idUsuario, dataBase)

                        'eliminar la categoria del estudio  y todo lo asociado a la misma
                        Dim daoCategoria As New DaoCategoriaRiesgoEstudio()
                        daoCategoria.EliminarEstudioCategoria(idEstudio, rowEstudioCategoria.idEstudioCategoria, "2.1", dataBase)

                    End If
                End If
            Next

            'Tratamiento de estado de la instancia
            If dsEstudioCategoria.TblEstudioCategoria.Rows.Count > 0 Then
                Dim existiaAlgunaSeleccionada As Boolean = False

                For Each rowEstudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria
                    If rowEstudioCategoria.seleccionado Then
                        existiaAlgunaSeleccionada = True
                        Exit For
                    End If
                Next
                ' A single selected row is enough to mark SeleccionRiesgosAplicables Terminado;
                ' with none selected it goes back to Iniciado.
                If (existiaAlgunaSeleccionada) Then
                    'Cambiar el estado de la etapa a terminado
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionRiesgosAplicables", EstadoPosible.Terminado, dataBase)
                Else
                    'Cambiar el estado  de la etapa a iniciado
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionRiesgosAplicables", EstadoPosible.Iniciado, dataBase)
                End If
            End If

            'ejecucion hacia no terminado X 2.1
            daoEstudio.ActualizarEstudioTerminado(idEstudio, False, dataBase)

            ' Every save marks the study not finished and reopens SeleccionarRiesgosCriticos, even
            ' when the selection did not change.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionarRiesgosCriticos", EstadoPosible.Iniciado, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' consultar categorias por estudio
    ''' </summary>
    ''' <param name="IdEstudio">identificador del estudio</param>
    ''' <returns>listado de categorias del estudio</returns>
    Public Function ConsultarCategoriasPorEstudio(ByVal IdEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        ' No dataBase object or transaction is used here, unlike ConsultarCategoriasRiesgoEmpresa.
        Return daoEstudioCategoria.ConsultarCategoriaRiesgoPorIdEstudio(IdEstudio)
    End Function

    ''' <summary>
    ''' ConsultarCategoriasPorEstudioConManejoEstado, Se utiliza para el manejo de estados
    ''' </summary>
    Public Function ConsultarCategoriasPorEstudioConManejoEstado(ByVal IdEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim dsRiesgoAmenaza As DsRiesgoAmenazaEstudio
        Dim dataBase As IDataBase
        Dim idCategoriaRiesgo As Integer
        Dim contador As Integer = 0
        Dim contador2 As Integer
        Dim estadoCambiar As Integer = 0

        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This read runs outside the transaction opened below.
        Dim dsCategorias As DsEstudioCategoria = daoEstudioCategoria.ConsultarCategoriasCriticasPorEstudio(IdEstudio)

        'Me crea un contador, para actualizar el estado
        For Each row As DsEstudioCategoria.TblEstudioCategoriaRow In dsCategorias.TblEstudioCategoria
            ' contador indexes the same table this For Each walks, so each estado lands on the row
            ' being read. Example: three critical categories with 2, 0 and 1 threats give estado
            ' True, False, True, and the block below then sets AsignarAmenzasARiesgos to Iniciado.
            idCategoriaRiesgo = row.idCategoriaRiesgo

            dsRiesgoAmenaza = daoEstudioRiesgoAmenaza.ConsultarAmenazaPoridEstudioAndidCategoria(IdEstudio, idCategoriaRiesgo)

            If dsRiesgoAmenaza.TblRiesgoAmenazaEstudio.Count > 0 Then
                ' estado is only set on the in-memory rows returned to the caller; nothing in this
                ' method writes it back through a DAO.
                dsCategorias.TblEstudioCategoria(contador).estado = True
            Else
                dsCategorias.TblEstudioCategoria(contador).estado = False
            End If

            contador = contador + 1
        Next

        ' The threat lookups above run outside this transaction. With actualizarEstado False the
        ' transaction is opened and committed with no writes, but the estado flags are still
        ' computed and returned.
        Try
            dataBase.BeginTran()
            For Each row As DsEstudioCategoria.TblEstudioCategoriaRow In dsCategorias.TblEstudioCategoria
                ' contador2 is never assigned before this loop, so it starts at the Integer
                ' default of 0 and follows the same row order as the For Each. The loop stops at
                ' the first row whose estado is False and sets estadoCambiar to 1. With no
                ' critical categories the loop never runs, estadoCambiar stays 0, and the stage is
                ' treated as complete.
                If Not dsCategorias.TblEstudioCategoria(contador2).estado Then
                    estadoCambiar = 1
                    Exit For
                End If
                contador2 = contador2 + 1
            Next

            If actualizarEstado Then
                'Se registrara en "no terminado" porque ya existe categorias criticas
                '5: Relación de cada área de monitoreo con categorías de riesgo no se ha realizado
                If estadoCambiar = 1 Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(IdEstudio, "MetodologiaSistemaGestionDeRiesgos", "AsignarAmenzasARiesgos", EstadoPosible.Iniciado, dataBase)
                Else
                    ' When every category has threats, the two stages are closed only if
                    ' AsignarAmenzasARiesgos is not already Terminado, so a study that already
                    ' finished it keeps its states untouched. EstablecerRelacionAmenazasRiesgos is
                    ' closed before AsignarAmenzasARiesgos.
                    Dim valorActual As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(IdEstudio, "MetodologiaSistemaGestionDeRiesgos", "AsignarAmenzasARiesgos", dataBase)
                    'Si el valor actual es diferente el estado terminado
                    If Not (valorActual = EstadoPosible.Terminado) Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(IdEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionAmenazasRiesgos", EstadoPosible.Terminado, dataBase)
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(IdEstudio, "MetodologiaSistemaGestionDeRiesgos", "AsignarAmenzasARiesgos", EstadoPosible.Terminado, dataBase)
                    End If
                End If
            End If
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        Return dsCategorias
    End Function



    ''' <summary>
    ''' consultar categorias criticas por estudio
    ''' </summary>
    ''' <param name="IdEstudio">identificador del estudio</param>
    ''' <returns>listado de categorias</returns>
    Public Function ConsultarCategoriasCriticasPorEstudio(ByVal IdEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarCategoriasCriticasPorEstudio(IdEstudio)
    End Function

    ''' <summary>
    ''' guardar riesgos categorias criticos de un estudio
    ''' </summary>
    ''' <param name="dsEstudioCategoria">dataset con los riesgos criticos del estudio</param>
    Public Sub GuardarRiesgosCriticos(ByVal dsEstudioCategoria As DsEstudioCategoria)
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim daoEstudio As IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        'dao base de datos
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' As in GuardarRiesgosAplicables, at least one row is required, and the study id of the
        ' first row is used for every deletion.
        Dim idEstudio As Integer = dsEstudioCategoria.TblEstudioCategoria(0).idEstudio
        Dim daoCategoria As New DaoCategoriaRiesgoEstudio()
        Try
            dataBase.BeginTran()

            For Each rowEstudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria.Rows
                ' A row with seleccionCategoria False first loses what the later stages built on it
                ' (stage 2.3 keeps the category itself) and is then passed to ActualizarEstudioCategoria.
                If (rowEstudioCategoria.seleccionCategoria = False) Then
                    daoCategoria.EliminarEstudioCategoria(idEstudio, rowEstudioCategoria.idEstudioCategoria, "2.3", dataBase)
                End If
                daoEstudioCategoria.ActualizarEstudioCategoria(rowEstudioCategoria, dataBase)
            Next

            'Tratamiento de estado de la instancia
            If dsEstudioCategoria.TblEstudioCategoria.Rows.Count > 0 Then
                Dim existiaAlgunaSeleccionada As Boolean = False

                For Each rowEstudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsEstudioCategoria.TblEstudioCategoria
                    ' This check reads seleccionado, while the deletion above reads
                    ' seleccionCategoria. If no row is selected, SeleccionarRiesgosCriticos keeps
                    ' its current state, because there is no branch that resets it to Iniciado.
                    If rowEstudioCategoria.seleccionado Then
                        existiaAlgunaSeleccionada = True
                        Exit For
                    End If
                Next
                If (existiaAlgunaSeleccionada) Then
                    'Cambiar el estado de la etapa a terminado
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "SeleccionarRiesgosCriticos", EstadoPosible.Terminado, dataBase)
                End If
            End If


            ' Saving critical risks always marks the study not finished and reopens
            ' EstablecerRelacionAmenazasRiesgos, whatever was selected.
            daoEstudio.ActualizarEstudioTerminado(idEstudio, False, dataBase)
            'Iniciar el estado de Establecer la relación entre las amenazas y los riesgos
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EstablecerRelacionAmenazasRiesgos", EstadoPosible.Iniciado, dataBase)
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Consultar amenazas de una categoria
    ''' </summary>
    ''' <param name="idEstudioCategoria">identificador de EstudioCategoria</param>
    ''' <param name="actualizarEstado">True actualiza el estado False no lo hace</param>
    ''' <returns>DsEstudioAmeanza</returns>
    Public Function ConsultarAmenazasPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim dataBase As IDataBase
        Dim dsCategorias As DsEstudioCategoria = daoEstudioCategoria.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
        ' The idEstudioCategoria must exist. An empty result fails here, before any state is
        ' touched.
        Dim idEstudio = dsCategorias.TblEstudioCategoria(0).idEstudio


        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


        ' With actualizarEstado False no transaction is opened and the connection is not closed
        ' here. The threats at the end are read either way.
        If (actualizarEstado = True) Then

            Try
                Dim daoProcesoEstados As New Core.MaquinaDeEstados.Dao.DaoProceso()

                'Obtener el ultimo estado aplicado a un estudio
                Dim idMenuRelacionarRiesgosAmenazasRiesgoInherente As Integer = daoProcesoEstados.ObtenerMenu("CategoriaRiesgo")
                Dim idMenuReportesRiesgosInherente As Integer = daoProcesoEstados.ObtenerMenu("ReportesRiesgoInherente")
                Dim idMenuUltimoEstado As Integer

                ' The larger of the two menu identifiers is the reference passed to
                ' UltimoEstadoTerminado. Example: if CategoriaRiesgo is menu 12 and
                ' ReportesRiesgoInherente is menu 15, the last finished menu is looked up against
                ' 15.
                If (idMenuRelacionarRiesgosAmenazasRiesgoInherente > idMenuReportesRiesgosInherente) Then
                    ' Obtener el último estado
                    idMenuUltimoEstado = daoProcesoEstados.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idMenuRelacionarRiesgosAmenazasRiesgoInherente)
                Else
                    'Obtener el último estado
                    idMenuUltimoEstado = daoProcesoEstados.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idMenuReportesRiesgosInherente)
                End If

                'desde la primer etapa del proceso hasta la actual debe estar terminada

                If Not (idMenuUltimoEstado > idMenuRelacionarRiesgosAmenazasRiesgoInherente And idMenuUltimoEstado > idMenuReportesRiesgosInherente) Then
                    ' This block runs unless the last finished menu is beyond both identifiers. In
                    ' the example above, 16 leaves the states alone, while 14 or 15 runs it. The
                    ' net effect is that both stages end Terminado, each passing through Iniciado
                    ' first, and CategoriaRiesgo is closed before ReportesRiesgoInherente.
                    dataBase.BeginTran()
                    'ejecucion hacia no terminado X 9.0
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.Iniciado, dataBase)
                    'ejecucion hacia no terminado X 9.0
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CategoriaRiesgo", EstadoPosible.Iniciado, dataBase)
                    'ejecucion hacia no terminado X 9.0
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CategoriaRiesgo", EstadoPosible.Terminado, dataBase)
                    'ejecucion hacia no terminado X 9.0
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ReportesRiesgoInherente", EstadoPosible.Terminado, dataBase)
                    dataBase.CommitTran()
                End If
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End If

        ' This runs after the state block, so the threats are read after any stage updates were
        ' committed.
        Return daoEstudioCategoria.ConsultarAmenazasPorIdEstudioCategoria(idEstudioCategoria)
    End Function


    ''' <summary>
    ''' Consultar amenazas de una categoria de un estudio
    ''' </summary>
    ''' <param name="idEstudioCategoria">identificador de EstudioCategoria</param>
    ''' <param name="valorProbabilidad">Valor de la probability</param>
    ''' <param name="valorImpacto">Valor del impacto</param>
    ''' <returns>DsEstudioAmeanza</returns>
    Public Function ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        ' DirectCast throws InvalidCastException if the DAO result is not a DsEstudioAmenaza.
        Return DirectCast(daoEstudioCategoria.ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto(idEstudioCategoria, valorProbabilidad, valorImpacto), DsEstudioAmenaza)
    End Function


    ''' <summary>
    ''' consultar una categoria de estudio por su identificador
    ''' </summary>
    ''' <param name="idEstudioCategoria">identificador de EstudioCategoria</param>
    ''' <returns>DsEstudioCategoria</returns>
    Public Function ConsultarEstudioCategoriaPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' obtener los datos del monitoreo de amenazas por categoria 
    ''' </summary>
    ''' <param name="idEstudioCategoria">identificador de DsEstudioCategoria</param>
    ''' <returns>DsEstudioAmenaza</returns>
    Public Function ConsultarDatosMonitoreoDeAmenazaPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarDatosMonitoreoDeAmenazaPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Consultar rango de impacto de categorias por estudio
    ''' </summary>
    ''' <param name="idEstudio">identificador de estudio</param>
    ''' <returns>DsEstudioCategoria</returns>
    Public Function ConsultarRangoImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarRangoImpactoDeCategoriasPorEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Consultar categorias asociadas a areas de monitoreo actual
    ''' </summary>
    Public Function ConsultarCategoriasAsociadasAAreasDeMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarCategoriasAsociadasAAreasDeMonitoreoActual(idEstudio)
    End Function

    ''' <summary>
    ''' Consultar categorias de riesgo que se deben priorizar
    ''' </summary>
    ''' <param name="idEstudio">idEstudio</param>
    ''' <returns>DsEstudioCategoria</returns>
    Public Function ConsultarCategoriasDeRiesgoSegunPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarPosicionPorImpactoDeCategoriasPorEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Consultar categorias de riesgo que se deben priorizar
    ''' </summary>
    Public Function ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim DaoImpacto As AccesoDatos.ConfiguracionElementoSGR.IDaoImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto)
        Dim dsCategorias As DsEstudioCategoria = daoEstudioCategoria.ConsultarPosicionPorImpactoDeCategoriasPorEstudioPorChurman(idEstudio)
        Dim dsImpactos As DsImpacto = DaoImpacto.ConsultarImpacto(idEmpresa)

        For Each estudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsCategorias.TblEstudioCategoria
            For Each rowImpacto As DsImpacto.TblImpactoRow In dsImpactos.TblImpacto
                ' A category without an average impact is skipped and keeps whatever
                ' textoImpactoCategoria it had. A match needs exact equality: an average of 3
                ' against impacts valued 1 to 5 takes the text of the impact valued 3. If several
                ' impacts share a value, the last one in the table wins, and a category with no
                ' match keeps its text.
                If estudioCategoria.IspromedioImpactoNull Then
                ElseIf estudioCategoria.promedioImpacto = rowImpacto.valorImpacto Then
                    estudioCategoria.textoImpactoCategoria = rowImpacto.texto
                End If
            Next
        Next

        Return dsCategorias
    End Function


    ''' <summary>
    ''' Consultar categorias de riesgo que se deben priorizar
    ''' </summary>
    Public Function ConsultarCategoriasDeRiesgoSinRealizarPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarCategoriasParaSeleccionDeCriticasSinPriorizacion(idEstudio)
    End Function

    ''' <summary>
    ''' Cuegorias críticas que pasan de la tercera etapa en adelante
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)
    End Function

    Public Function ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(ByVal idEstudio As Integer) As DsEstudioCategoria
        Dim daoEstudioCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoEstudioCategoria.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(idEstudio)
    End Function
#End Region

End Class
End Namespace
