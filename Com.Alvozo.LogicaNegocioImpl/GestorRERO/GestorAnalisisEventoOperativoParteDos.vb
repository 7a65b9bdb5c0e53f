Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO

Namespace GestorRERO
''' <summary>
''' Business-layer entry point for the agents, assets and job positions of an operational event.
''' Each method fetches its DAO from LocalizadorAccesoDatos on every call. The writing methods open
''' their own transaction on an IDataBase and close it before returning.
''' </summary>
Public Class GestorAnalisisEventoOperativoParteDos
    Private Shared instance As GestorAnalisisEventoOperativoParteDos = Nothing

    Private Sub New()

    End Sub

    ''' <summary>
    ''' Creates the single instance on the first call. The constructor is private, so this is the
    ''' only way to obtain one.
    ''' </summary>
    Public Shared Function getInstance() As GestorAnalisisEventoOperativoParteDos
        If IsNothing(instance) Then
            instance = New GestorAnalisisEventoOperativoParteDos()
        End If

        Return instance
    End Function

    ''' <summary>
    ''' Consulta la informacion de los agentes y las perdidas relacionados con un evento
    ''' </summary>
    ''' <param name="idEventoOperativo">identificador de un evento operativo</param>
    ''' <returns>Un dataset con la informacion de los agentes y las perdidas relacionadas con un evento</returns>
    ''' <remarks></remarks>
    Public Function ConsultarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoAgente
        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        Return daoEventoAgente.ConsultarAgentesRelacionadosConEvento(idEventoOperativo)

    End Function


    ''' <summary>
    ''' Consulta la informacion de los activos y las perdidas relacionados con un evento
    ''' </summary>
    ''' <param name="idEventoOperativo">identificador de un evento operativo</param>
    ''' <returns>Un dataset con la informacion de los activos y las perdidas relacionadas con un evento</returns> 
    ''' <remarks></remarks>
    Public Function ConsultarActivosRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoActivo
        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        Return daoEventoActivo.ConsultarActivosRelacionadosConEvento(idEventoOperativo)

    End Function

    ''' <summary>
    ''' Guarda la informacion de terceros que se involucran en un evento operativo
    ''' </summary>
    ''' <param name="terceros">Dataset con la informacion de la intervencion de terceros en un evento</param>
    ''' <remarks></remarks>
    Public Sub GuardarIntervencionTercerosEnEvento(ByVal terceros As DsEventoOperativo)
        Dim daoEventoOperativo As IDaoEventoOperativo
        daoEventoOperativo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoOperativo)
        daoEventoOperativo.GuardarIntervencionTercerosEnEvento(terceros)
    End Sub

    ''' <summary>
    ''' Consulta la informacion de los agentes relacionadas con un evento y la amenaza
    ''' </summary>
    ''' <param name="idAmenaza">identificador de la amenaza</param>
    ''' <returns>Un dataset con la informacion de los agentes relacionadas con un evento y la amenaza y su perdida</returns> 
    ''' <remarks></remarks>
    Public Function ConsultarAgentesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoAgente
        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        Return daoEventoAgente.ConsultarAgentesRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Consulta la informacion de los activos relacionados con un evento y la amenaza
    ''' </summary>
    ''' <param name="idAmenaza">identificador de la amenaza</param>
    ''' <returns>Un dataset con la informacion de los activos relacionados con un evento y la amenaza y su perdida</returns> 
    ''' <remarks></remarks>
    Public Function ConsultarActivosRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoActivo
        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        Return daoEventoActivo.ConsultarActivosRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Guarda la relacion de los agentes vulnerados por un evento
    ''' </summary>
    ''' <param name="agentes">dataset con los agentes vulnerados y el estado de la seleccion</param>
    ''' <remarks></remarks>
    Public Sub GuardarRelacionAgentesEvento(ByVal agentes As DsEventoAgente)

        ' Makes the stored event-agent links match the seleccionAgente flag of each row. An
        ' existing link is removed when unchecked and a missing one is added when checked. The
        ' other two cases write nothing, so saving the same dataset twice changes nothing the
        ' second time. Each row carries its own idEventoOperativo, so one call may touch several
        ' events.
        Dim daoEventoAgente As IDaoEventoAgente
        Dim dataBase As IDataBase
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim agente As DsEventoAgente.TblEventoAgenteRow
        Dim idAgente As Integer
        Dim idEventoOperativo As Integer
        Dim existenciaRelacion As Integer

        Try
            ' All rows share one transaction, so a failure on any row also undoes every insert and
            ' delete made earlier in the loop. An empty table commits without writing anything.
            dataBase.BeginTran()

            For Each agente In agentes.TblEventoAgente
                idEventoOperativo = agente.idEventoOperativo
                idAgente = agente.idAgente

                'se verifica que exista la relacion
                '0 no existe
                ' >0 si existe
                existenciaRelacion = daoEventoAgente.ConsultarExistenciaRelacionEventoAgente(idEventoOperativo, idAgente, dataBase)

                ' Only zero versus nonzero matters here; a count above one is handled the same as
                ' one.
                If existenciaRelacion > 0 Then
                    If Not agente.seleccionAgente Then
                        'como el agente no esta marcado se elimina
                        daoEventoAgente.EliminarRelacionEventoAgente(idEventoOperativo, idAgente, dataBase)
                    End If
                Else
                    If agente.seleccionAgente Then
                        'la relacion no existe se adiciona
                        daoEventoAgente.InsertarRelacionEventoAgente(idEventoOperativo, idAgente, dataBase)
                    End If
                End If
            Next
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            ' The error is rethrown after the rollback so the caller still sees the failure. Close
            ' in Finally runs after a commit and after a rollback alike.
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Guarda la relacion de los activos vulnerados por un evento
    ''' </summary>
    ''' <param name="activos">dataset con los activos vulnerados y el estado de la seleccion</param>
    ''' <remarks></remarks>
    Public Sub GuardarRelacionActivosEvento(ByVal activos As DsEventoActivo)

        ' Same synchronisation as GuardarRelacionAgentesEvento, driven by seleccionActivo.
        Dim daoEventoActivo As IDaoEventoActivo
        Dim dataBase As IDataBase
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim activo As DsEventoActivo.TblEventoActivoRow
        Dim idActivo As Integer
        Dim idEventoOperativo As Integer
        Dim existenciaRelacion As Integer

        Try
            ' One transaction covers all rows, so a failure on any row undoes the whole batch.
            dataBase.BeginTran()

            For Each activo In activos.TblEventoActivo
                idEventoOperativo = activo.idEventoOperativo
                idActivo = activo.idActivo

                'se verifica que exista la relacion
                '0 no existe
                ' >0 si existe
                existenciaRelacion = daoEventoActivo.ConsultarExistenciaRelacionEventoActivo(idEventoOperativo, idActivo, dataBase)

                If existenciaRelacion > 0 Then
                    If Not activo.seleccionActivo Then
                        'como el activo no esta marcado se elimina
                        daoEventoActivo.EliminarRelacionEventoActivo(idEventoOperativo, idActivo, dataBase)
                    End If
                Else
                    If activo.seleccionActivo Then
                        'la relacion no existe se adiciona
                        daoEventoActivo.InsertarRelacionEventoActivo(idEventoOperativo, idActivo, dataBase)
                    End If
                End If
            Next
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Consulta los datos de un agente para ingresar en un evento operativo en la modalidad RERO
    ''' </summary>
    ''' <param name="idEventoOperativo">identificador de un evento operativo</param>
    ''' <param name="idAgente">identificador del agente</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Un dataset con la informacion del agente generador a ingresar en un evento</returns>
    ''' <remarks></remarks>
    Public Function ConsultarDatosAgentePorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsEventoAgente
        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        Return daoEventoAgente.ConsultarDatosAgentePorIdentificadorParaRero(idEventoOperativo, idAgente, idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta los datos de un agente, buscando por la descripcion para mostrarlo en la grilla de resultados
    ''' </summary>
    ''' <param name="idEventoOperativo">identificador del evento</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <param name="nombreAgente">nombre o parte del nombre del agente</param>
    ''' <returns>Dataset con la informacion del agente buscado</returns>
    ''' <remarks></remarks>
    Public Function ConsultarDatosAgentesPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal nombreAgente As String) As DsEventoAgente
        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        Return daoEventoAgente.ConsultarDatosAgentesPorDescripcionParaRero(idEventoOperativo, idEmpresa, nombreAgente)
    End Function

    ''' <summary>
    ''' Consulta los datos de un activo para ingresar en un evento operativo en la modalidad RERO
    ''' </summary>
    ''' <param name="idEventoOperativo">identificador de un evento operativo</param>
    ''' <param name="idActivo">identificador del activo</param>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Un dataset con la informacion del activo a ingresar en un evento</returns>
    ''' <remarks></remarks>
    Public Function ConsultarDatosActivoPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo
        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        Return daoEventoActivo.ConsultarDatosActivoPorIdentificadorParaRero(idEventoOperativo, idActivo, idEmpresa)
    End Function

    ''' <summary>
    ''' Asset counterpart of ConsultarDatosAgentesPorDescripcionParaRero: it looks up assets by
    ''' description within the company for the given event.
    ''' </summary>
    Public Function ConsultarDatosActivosPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEventoActivo
        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        Return daoEventoActivo.ConsultarDatosActivosPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionActivo)
    End Function

    ''' <summary>
    ''' Guarda un activo impactado desde la modalidad rero
    ''' y tambien guarda la relacion entre el activo y el evento operativo
    ''' </summary>
    ''' <param name="activo">Dataset que contiene los datos del activo</param>
    ''' <remarks></remarks>
    Public Sub GuardarActivoRero(ByVal activo As DsActivoImpactado)
        ' Creates or updates an asset from the RERO screen and links it to the event. Only row 0
        ' of TblActivoImpactado is read, so an empty table fails at the duplicate check before any
        ' write.
        Dim daoActivoImpactado As AccesoDatos.ConfiguracionElementoSGR.IDaoActivoImpactado
        daoActivoImpactado = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActivoImpactado)

        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)

        'VALIDACIONES.
        Dim dsTmp As DsActivoImpactado
        ' Rejects a description already used by a different asset of the same company. This lookup
        ' runs before any transaction is opened, so a rejected save writes nothing.
        dsTmp = daoActivoImpactado.ConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo(activo.TblActivoImpactado(0).idEmpresa, activo.TblActivoImpactado(0).descripcionActivo)

        If dsTmp.TblActivoImpactado.Count > 0 Then
            'En dado caso que el activo ya exista y tenga el mismo identificador diferente de "-1" entonces era una modificación, caso contrario es una validación de que ya existe y no se puede crear.
            If dsTmp.TblActivoImpactado(0).idActivo <> activo.TblActivoImpactado(0).idActivo Then
                Dim errores As ExceptionLogicaNegocio
                Dim error1 As ErrorLogicaNegocio
                errores = New ExceptionLogicaNegocio()
                error1 = New ErrorLogicaNegocio()
                ' Only the first matching row is compared. The exception carries a single error
                ' whose message includes the rejected description.
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ActivoImpactadoExistePorConsultarActivoImpactadoPoridEmpresaAnddescripcionActivo, activo.TblActivoImpactado(0).descripcionActivo)
                errores.agregarError(error1)
                Throw errores
            End If
        End If


        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idActivo, idEventoOperativo As Integer

        Try
            dataBase.BeginTran()
            ' The id returned here, not the one in the dataset, is the one linked to the event. If
            ' the link insert fails, the asset save is rolled back with it.
            idActivo = daoActivoImpactado.GuardarActivoImpactado(activo, dataBase)


            idEventoOperativo = activo.TblActivoImpactado(0).idEventoOperativo

            ' The link is inserted without checking for an existing one, unlike in
            ' GuardarRelacionActivosEvento.
            daoEventoActivo.InsertarRelacionEventoActivo(idEventoOperativo, idActivo, dataBase)

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Guarda un agente generador desde la modalidad rero
    ''' y tambien guarda la relacion entre el agente y el evento operativo
    ''' </summary>
    ''' <param name="agente">Dataset que contiene los datos del agente generador</param>
    ''' <remarks></remarks>
    Public Sub GuardarAgenteRero(ByVal agente As DsAgenteGenerador)
        ' Agent counterpart of GuardarActivoRero. It validates the name, then the code, then saves
        ' the agent and its event link in one transaction. Only row 0 of TblAgenteGenerador is
        ' used.
        Dim daoAgenteGenerador As AccesoDatos.ConfiguracionElementoSGR.IDaoAgenteGenerador
        daoAgenteGenerador = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAgenteGenerador)

        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)

        'VALIDACIONES.
        Dim dsTmp As DsAgenteGenerador
        dsTmp = daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAnddescripcionValidarNombre(agente.TblAgenteGenerador(0).idEmpresa, agente.TblAgenteGenerador(0).nombreAgente)

        ' The name is checked first, so when both name and code collide only the name error is
        ' reported.
        If dsTmp.TblAgenteGenerador.Count > 0 Then
            'En dado caso que ya exista un agente con el mismo nombre en la misma empresa
            If dsTmp.TblAgenteGenerador(0).idAgente <> agente.TblAgenteGenerador(0).idAgente Then
                Dim errores As ExceptionLogicaNegocio
                Dim error1 As ErrorLogicaNegocio
                errores = New ExceptionLogicaNegocio()
                error1 = New ErrorLogicaNegocio()
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAgenteRepetido, agente.TblAgenteGenerador(0).nombreAgente)
                errores.agregarError(error1)
                Throw errores
            End If
        End If

        'Se valida si ya existe el código en la misma empresa
        If agente.TblAgenteGenerador(0).codigo <> "" Then
            dsTmp = daoAgenteGenerador.ConsultarAgenteGeneradorPoridEmpresaAndcodigo(agente.TblAgenteGenerador(0).idEmpresa, agente.TblAgenteGenerador(0).codigo)

            If dsTmp.TblAgenteGenerador.Count > 0 Then
                'En dado caso que un agente ya tenga el mismo código en la misma empresa
                If dsTmp.TblAgenteGenerador(0).idAgente <> agente.TblAgenteGenerador(0).idAgente Then
                    Dim errores As ExceptionLogicaNegocio
                    Dim error1 As ErrorLogicaNegocio
                    errores = New ExceptionLogicaNegocio()
                    error1 = New ErrorLogicaNegocio()
                    error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorCodigoAgenteRepetido, agente.TblAgenteGenerador(0).codigo)
                    errores.agregarError(error1)
                    Throw errores
                End If
            End If
        End If

        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim idAgente, idEventoOperativo As Integer

        Try
            dataBase.BeginTran()
            ' The link uses the id returned by GuardarAgenteGenerador, so a newly created agent is
            ' linked under its new id.
            idAgente = daoAgenteGenerador.GuardarAgenteGenerador(agente, dataBase)

            idEventoOperativo = agente.TblAgenteGenerador(0).idEventoOperativo

            daoEventoAgente.InsertarRelacionEventoAgente(idEventoOperativo, idAgente, dataBase)

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Guarda la relacion de los cargos afectados por un evento
    ''' </summary>
    ''' <param name="cargos">dataset con los cargos vulnerados y el estado de la seleccion</param>
    ''' <remarks></remarks>
    Public Sub GuardarRelacionCargosEvento(ByVal cargos As DsEventoCargo)

        ' Same synchronisation as the agent and asset versions, driven by seleccionCargo. Job
        ' positions themselves are never created here, only their links to the event.
        Dim daoEventoCargo As IDaoEventoCargo
        Dim dataBase As IDataBase
        daoEventoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoCargo)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim cargo As DsEventoCargo.TblEventoCargoRow
        Dim idCargo As Integer
        Dim idEventoOperativo As Integer
        Dim existenciaRelacion As Integer

        Try
            dataBase.BeginTran()

            'la logica se debe hacer row por row validando el estado de la seleccion y el dato de la bd
            For Each cargo In cargos.TblEventoCargo
                idEventoOperativo = cargo.idEventoOperativo
                idCargo = cargo.idCargo

                'se verifica que exista la relacion
                '0 no existe
                ' >0 si existe
                existenciaRelacion = daoEventoCargo.ConsultarExistenciaRelacionEventoCargo(idEventoOperativo, idCargo, dataBase)

                If existenciaRelacion > 0 Then
                    If Not cargo.seleccionCargo Then
                        'como el cargo no esta marcado se elimina
                        daoEventoCargo.EliminarRelacionEventoCargo(idEventoOperativo, idCargo, dataBase)
                    End If
                Else
                    If cargo.seleccionCargo Then
                        'la relacion no existe se adiciona
                        daoEventoCargo.InsertarRelacionEventoCargo(idEventoOperativo, idCargo, dataBase)
                    End If
                End If
            Next
            dataBase.CommitTran()

        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Consulta los cargos de una empresa relacionandolos con la informacion de un evento operativo
    ''' para soportar las operaciones relacionadas con eventos
    ''' </summary>
    ''' <param name="idEmpresa">identificador de una empresa</param>
    ''' <param name="idEventoOperativo">identificador de un evento operativo</param>
    ''' <returns>Dataset con la informacion de los cargos de una empresa y sus relaciones con un evento operativo</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCargosEmpresaAndRelacionConEvento(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer) As DsEventoCargo
        Dim daoEventoCargo As IDaoEventoCargo
        daoEventoCargo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoCargo)
        Return daoEventoCargo.ConsultarCargosEmpresaAndRelacionConEvento(idEmpresa, idEventoOperativo)

    End Function


    ''' <summary>
    ''' The DAO takes the company id first, the reverse of this method's parameters. Keep the order
    ''' straight when changing either signature.
    ''' </summary>
    Public Function ConsultarActivosPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo
        Dim daoEventoActivo As IDaoEventoActivo
        daoEventoActivo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoActivo)
        Return daoEventoActivo.ConsultarActivosPorEmpresaYRelacionConEventoRero(idEmpresa, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Same argument swap as in ConsultarActivosPorEmpresaYRelacionConEventoRero.
    ''' </summary>
    Public Function ConsultarAgentesPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoAgente
        Dim daoEventoAgente As IDaoEventoAgente
        daoEventoAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoAgente)
        Return daoEventoAgente.ConsultarAgentesPorEmpresaYRelacionConEventoRero(idEmpresa, idEventoOperativo)
    End Function
End Class
End Namespace
