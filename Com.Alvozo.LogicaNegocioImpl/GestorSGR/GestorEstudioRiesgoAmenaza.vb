' Business-layer service for a risk-management study. It links threats to study categories,
' removes those links, and derives inherent-risk, existing-protection and residual-risk profiles
' per category. Most methods fetch their data-access objects from LocalizadorAccesoDatos. Most
' writing methods open an IDataBase transaction, pass that same dataBase into their DAO calls,
' commit at the end, roll back and rethrow on any exception, and close the connection in Finally.
' Several methods also move the study through the MetodologiaSistemaGestionDeRiesgos state machine
' via ProcesadorMaquinaDeEstados and DaoProceso. The two profile-update methods commit their own
' transaction and then call a second method that writes per-category history rows through another
' IDataBase obtained from the locator.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.LogicaNegocio.Vistas
Imports Com.Alvozo.Comunes.Tablas
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Namespace GestorSGR

''' <summary>
''' All working data lives in the datasets passed in or returned. The only field of the class is the
''' shared instance held in the singleton region at the end.
''' </summary>
Public Class GestorEstudioRiesgoAmenaza


    ''' <summary>
    ''' Private, so callers obtain the shared object through getInstance instead of constructing
    ''' their own.
    ''' </summary>
    Private Sub New()
    End Sub

    '------------------------------------------------------------------------------------------------------------
    'Fecha de Creación: 24/03/2010
    'Descripcion. Permite insertar las amenazas que se han asignado para un estudio y categoria. 
    '-------------------------------------------------------------------------------------------------------------
    Public Sub GuardarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio)
        ' Saves each selected threat-category row in one transaction. For every row it inserts the
        ' study/threat/category relation only when
        ' ConsultarExistenciaRelacionEstudioAmenazaCategoria reports zero matches. Separately, it
        ' creates the study-level threat record and its control links only when the threat is not
        ' yet counted for the study, so resending rows that already exist inserts nothing.
        ' daoEstudioAmenaza and daoEstudioAmenaza2 come from the same locator key; the first
        ' inserts and the second counts.
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoEstudio As IDaoEstudio
        Dim daoEstudioAmenaza2 As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        daoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        daoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim cantidadRegistros As Integer
        Dim oGestorControles As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()
            Dim idAmenaza As Integer
            Dim idEstudio As Integer
            Dim idEmpresa As Integer
            Dim idUsuario As Integer
            Dim idEstudioAmenaza As Integer

            'Se Recorren los registros seleccionados para ser insertados en la base de datos.

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows

                ' The existence check receives the same dataBase as the insert that follows, so
                ' both calls are made with the open transaction.
                cantidadRegistros = daoEstudioRiesgoAmenaza.ConsultarExistenciaRelacionEstudioAmenazaCategoria(row, dataBase)

                'Si la cantidad de registros insertados en la tabla [AMENAZA_X_ESTUDIO_X_CATEGORIA]
                'es 0 se procede a realizar la insercion

                If (cantidadRegistros = 0) Then
                    daoEstudioRiesgoAmenaza.InsertarRelacionEstudioRiesgoAmenaza(row, dataBase)
                End If

                ' The ids are copied out of the incoming row because the study-level record below
                ' is built in a separate dataset rather than from this row.
                idAmenaza = row.idAmenaza
                idEstudio = row.idEstudio
                idEmpresa = row.idEmpresa
                idUsuario = row.idUsuario


                ' A threat may appear under several categories of one study but gets a single
                ' study-level record. Any row whose threat is already counted for the study skips
                ' this block, so an existing study-level record is never duplicated by a resend.
                ' Example: threat 8 sent for categories 2 and 3 creates its record only while the
                ' count for threat 8 in that study is 0.
                If (daoEstudioAmenaza2.ContarAmenazaEnEstudioAmenazaPorEstudio(idAmenaza, idEstudio, dataBase) = 0) Then

                    ' A new one-row dataset carries the values, and index 0 is the row just added.
                    Dim datosEstudioAmenaza As New DsEstudioAmenaza
                    datosEstudioAmenaza.TblEstudioAmenaza.AddTblEstudioAmenazaRow(datosEstudioAmenaza.TblEstudioAmenaza.NewTblEstudioAmenazaRow())

                    datosEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza = idAmenaza
                    datosEstudioAmenaza.TblEstudioAmenaza(0).idEstudio = idEstudio
                    datosEstudioAmenaza.TblEstudioAmenaza(0).idEmpresa = idEmpresa
                    datosEstudioAmenaza.TblEstudioAmenaza(0).idUsuario = idUsuario


                    ' InsertarAmenaza's return value is the id handed to
                    ' GuardarRelacionEstudioAmenazaControl, so the insert must come before the
                    ' control link. Both calls share the transaction.
                    idEstudioAmenaza = daoEstudioAmenaza.InsertarAmenaza(datosEstudioAmenaza.TblEstudioAmenaza(0), dataBase)
                    oGestorControles.GuardarRelacionEstudioAmenazaControl(idEstudioAmenaza, idUsuario, dataBase)
                End If

            Next

            ' The study id is read from row 0, so the dataset must hold at least one row. With
            ' none, the indexer throws and the Catch rolls back and rethrows.
            ' ActualizarEstudioTerminado receives False for this study on every save.
            daoEstudio.ActualizarEstudioTerminado(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, False, dataBase)
            ' DocumentacionAmenazas is set to Disponible before CommitTran, so it is rolled back
            ' together with the inserts if anything earlier fails.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DocumentacionAmenazas", EstadoPosible.Disponible, dataBase)
            ' The state updates after this commit use the same dataBase object but are not part of
            ' the committed unit of work.
            dataBase.CommitTran()


            'Si el usuario habia seguido el flujo la primera vez entonces actualizo el valor de rango en valorar.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarRiesgosPotenciales", EstadoPosible.Disponible, dataBase)

            ' DaoProceso is created directly rather than through the locator. ObtenerMenu resolves
            ' the id of the menu named AsignarAmenzasARiesgos (the spelling must match the stored
            ' name). CorregirEstados then receives that id with NoDisponible and Terminado for
            ' this study's state-machine instance.
            Dim daoProceso As New DaoProceso
            Dim idMenu As Integer

            idMenu = daoProceso.ObtenerMenu("AsignarAmenzasARiesgos")
            daoProceso.CorregirEstados(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", idMenu, EstadoPosible.NoDisponible, EstadoPosible.Terminado)

        Catch ex As Exception
            ' Rollback then rethrow: no partial set of relations is committed on failure, and the
            ' caller still receives the exception.
            dataBase.RollbackTran()
            Throw ex
        Finally
            ' Runs on success and failure alike, so the connection is released however the method
            ' ends.
            dataBase.Close()
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------
    'Fecha de Creación: 30/03/2010
    'Descripcion. Se obtienen las amenazas por estudio y categoria. 
    '-------------------------------------------------------------------------------------------------------------

    Public Function ConsultarAmenazaPoridEstudioAndidCategoria(ByVal idEstudio As Integer, ByVal idCategoria As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ' Read-only pass-through. No transaction is opened, and the DAO's dataset is returned
        ' unchanged.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarAmenazaPoridEstudioAndidCategoria(idEstudio, idCategoria)
    End Function

    '------------------------------------------------------------------------------------------------------------
    'Fecha de Creación: 30/03/2010
    'Descripcion. Permite Eliminar las amenazas del Estudio. 
    '-------------------------------------------------------------------------------------------------------------

    Public Sub EliminarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio)
        ' Removes each given threat-category relation in one transaction. When a threat is left
        ' with no category in the study, it also cleans up that threat's study-level record. Two
        ' DAO instances come from the same locator key: one deletes and the other counts what
        ' remains.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoEstudioRiesgoAmenaza2 As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoEstudioAmenaza As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)
        Dim oGestorControles As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()

            Dim oGestorEstudio As GestorEstudio = GestorEstudio.getInstance

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows

                ' The relation row is deleted first, so the count below reflects what remains
                ' after this deletion.
                daoEstudioRiesgoAmenaza.EliminarRelacionEstudioRiesgoAmenaza(row, dataBase)

                Dim idAmenaza As Integer
                Dim idEstudio As Integer
                Dim idUsuario As Integer

                idAmenaza = row.idAmenaza
                idEstudio = row.idEstudio
                idUsuario = row.idUsuario

                ' A zero count means no category of this study still uses the threat. Example:
                ' removing threat 8 from category 2 while category 3 still holds it leaves the
                ' count at 1, and the study-level record is untouched. Removing it from category 3
                ' as well drops the count to 0 and triggers the cleanup.
                If (daoEstudioRiesgoAmenaza2.ContarAmenazaEnRiesgoEstudioAmenazaPorEstudio(idAmenaza, idEstudio, dataBase) = 0) Then
                    Dim datosEstudioAmenaza As New DsEstudioAmenaza
                    datosEstudioAmenaza.TblEstudioAmenaza.AddTblEstudioAmenazaRow(datosEstudioAmenaza.TblEstudioAmenaza.NewTblEstudioAmenazaRow())

                    datosEstudioAmenaza.TblEstudioAmenaza(0).idAmenaza = idAmenaza
                    datosEstudioAmenaza.TblEstudioAmenaza(0).idEstudio = idEstudio

                    'Se consulta la estudioAmenaza
                    datosEstudioAmenaza = daoEstudioAmenaza.ConsultarEstudioAmenazaPoridEstudioAndIdAmenaza(idEstudio, idAmenaza)


                    ' The study-level lookup is called without dataBase. An empty result means
                    ' there is no record to clean, and the row is finished.
                    If (datosEstudioAmenaza.TblEstudioAmenaza.Count > 0) Then
                        Dim idEstudioAmenaza As Integer = datosEstudioAmenaza.TblEstudioAmenaza(0).idEstudioAmenaza
                        ' The record's user is updated first, then EliminarAmenazaCategoriaCascada
                        ' runs with the same idEstudioAmenaza. Both receive the open transaction.
                        daoEstudioAmenaza.ActualizarUsuarioDeEstudioAmenaza(idEstudioAmenaza, idUsuario, dataBase)
                        ' DaoEstudio is instantiated from the implementation namespace rather than
                        ' through the locator.
                        Dim daoEstudios As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudio
                        daoEstudios.EliminarAmenazaCategoriaCascada(idEstudioAmenaza, dataBase)
                    End If
                End If

            Next
            
            ' As in GuardarAmenazasEstudio, the ValorarRiesgosPotenciales and CorregirEstados
            ' updates that follow run after this commit and read the study id from row 0, so the
            ' dataset must not be empty.
            dataBase.CommitTran()

            'Si el usuario habia seguido el flujo la primera vez entonces actualizo el valor de rango en valorar.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarRiesgosPotenciales", EstadoPosible.Disponible, dataBase)

            Dim daoProceso As New DaoProceso
            Dim idMenu As Integer

            ' The same menu correction as after saving, so adding and removing threats both leave
            ' the AsignarAmenzasARiesgos menu handled the same way.
            idMenu = daoProceso.ObtenerMenu("AsignarAmenzasARiesgos")
            daoProceso.CorregirEstados(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio, "MetodologiaSistemaGestionDeRiesgos", idMenu, EstadoPosible.NoDisponible, EstadoPosible.Terminado)

        Catch ex As Exception
            ' Any failure in the loop undoes all deletions and cascades made so far, then the
            ' exception is rethrown.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------------
    'Fecha de Creación: 15/05/2010
    'Descripcion. Permite consultar el Riesgo Inherente por categoría. 
    '----------------------------------------------------------------------------------------------------

    Public Function ConsultarRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ' Loads the inherent risk per category for the study. It then decorates each row with the
        ' meaning and color from the company's criticality table and persists the matched risk id.
        ' The lookup table belongs to the company that owns the study, resolved by
        ' ObteneridEmpresaEmpresaPorIdEstudio.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim datosRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio

        Try
            dataBase.BeginTran()

            ' This read is not given dataBase, unlike the update made inside the loop below.
            datosRiesgoAmenazaEstudio = daoEstudioRiesgoAmenaza.ConsultarRiesgoInherentePorCategoriaRiesgo(idEstudio)

            Dim datosCriticidad As New DsCriticidad
            datosCriticidad.TblCriticidad.AddTblCriticidadRow(datosCriticidad.TblCriticidad.NewTblCriticidadRow())
            Dim idEmpresa As Integer
            idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
            datosCriticidad = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

            ' The nested loop joins each category row to every criticality row whose
            ' valorRiesgoInherente equals its RInherente. Example: a row with RInherente 12 and a
            ' criticality row valued 12 gets that row's idRiesgo saved, plus its meaning and
            ' colorNivel copied. A row with no equal value keeps the values it was loaded with and
            ' is not updated.
            For Each RowRAE As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows
                For Each RowC As DsCriticidad.TblCriticidadRow In datosCriticidad.TblCriticidad.Rows
                    If RowRAE.RInherente = RowC.valorRiesgoInherente Then
                        RowRAE.idRiesgo = RowC.idRiesgo
                        ' idRiesgo is set before the update so the DAO receives the matched risk.
                        ' If several criticality rows share one value, each match issues an update
                        ' and the last one wins.
                        daoEstudioRiesgoAmenaza.ActualizarRiesgoInherenteEstudioCategoria(RowRAE, dataBase)
                        RowRAE.significadoRiesgo = RowC.significadoRiesgoInherente
                    End If
                    ' significadoRiesgo and colorNivel are assigned after the update call, so they
                    ' reach only the returned dataset.
                    If RowRAE.RInherente = RowC.valorRiesgoInherente Then
                        RowRAE.colorNivel = RowC.colorNivel
                    End If
                Next
            Next

            ' The commit makes the idRiesgo updates permanent. The decorated dataset is returned
            ' after Finally closes the connection.
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try


        Return datosRiesgoAmenazaEstudio
    End Function
    '----------------------------------------------------------------------------------------------------
    'Fecha de Creación: 04/06/2010
    'Descripcion. Si ya se ha pasado por monitoreo termino un estudio entonces este meotod oose activa, 
    'actualiza el estado de: 'CategoriaRiesgoPRI' a 'Disponible y posteriormente  a 
    'terminado. 
    '----------------------------------------------------------------------------------------------------
    Public Sub ActualizarEstadoPerfilRICategoria(ByVal idEstudio As Integer)
        ' Moves the CategoriaRiesgoPRI step to Disponible and then to Terminado in one
        ' transaction, but only when the study has not already gone past that menu.
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try

            Dim oDaoProceso As New DaoProceso
            Dim idMenu As Integer

            idMenu = oDaoProceso.ObtenerMenu("CategoriaRiesgoPRI")

            Dim ordenUltimoEstado As Integer
            ' UltimoEstadoTerminado yields an order value that is compared with the menu id.
            ' Example: with menu id 7, a last finished order of 5 or 7 passes and the step is
            ' completed. A value of 9 skips the updates, so revisiting the flow leaves later
            ' states alone.
            ordenUltimoEstado = oDaoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idMenu)
            If ordenUltimoEstado <= idMenu Then
                ' The transaction is opened only on the path that writes.
                dataBase.BeginTran()
                ' The two updates run in this order within one transaction. Neither is kept unless
                ' both succeed and the commit runs.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CategoriaRiesgoPRI", EstadoPosible.Disponible, dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "CategoriaRiesgoPRI", EstadoPosible.Terminado, dataBase)
                dataBase.CommitTran()
            End If
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    'Fecha de Creación: 18/05/2010
    'Descripcion. Permite consultar el Riesgo Inherente de toda la amenaza en un estudio. 
    '----------------------------------------------------------------------------------------------------
    Public Function ConsultarNivelRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ' Pass-through to a DAO method whose name mentions idEmpresa, although only the study and
        ' category ids are passed.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarNivelRiesgoInherentePorCategoriaRiesgoAndidEmpresa(idEstudio, idCategoriaRiesgo)

    End Function

    '----------------------------------------------------------------------------------------------------
    'Fecha de Creación: 027/04/2010
    'Descripcion. Permite obtener el color y el significado del riesgo inherente de la tabla [CR_CRITICIDAD]. 
    '-----------------------------------------------------------------------------------------------------
    Public Function ConsultarDatosCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio

        ' Read-only counterpart of ConsultarRiesgoInherentePorCategoriaRiesgo for a single
        ' category. It copies only significadoRiesgo from the matching criticality row, writes
        ' nothing and opens no transaction.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)

        Dim datosRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio = daoEstudioRiesgoAmenaza.ConsultarDatosCategoria(idEstudio, idCategoriaRiesgo)
        Dim datosCriticidad As New DsCriticidad
        datosCriticidad.TblCriticidad.AddTblCriticidadRow(datosCriticidad.TblCriticidad.NewTblCriticidadRow())
        Dim idEmpresa As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
        datosCriticidad = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

        ' Matching is by equality of RInherente and valorRiesgoInherente. When several criticality
        ' rows match, the meaning of the last one stays.
        For Each RowRAE As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows
            For Each RowC As DsCriticidad.TblCriticidadRow In datosCriticidad.TblCriticidad.Rows
                If RowRAE.RInherente = RowC.valorRiesgoInherente Then
                    RowRAE.significadoRiesgo = RowC.significadoRiesgoInherente
                End If
            Next
        Next

        Return datosRiesgoAmenazaEstudio

    End Function

    ''' <summary>
    ''' Resolves a study's company by taking idEmpresa from the first row returned by
    ''' ObtenerNombreMetodoPorIdEstudio. The declaration has no As clause, so the value is returned
    ''' as Object and converted to Integer where callers assign it. The study must resolve to at
    ''' least one row, or indexing row 0 throws.
    ''' </summary>
    Private Function ObteneridEmpresaEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim daoEmpresa As AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
        Dim datosEmpresa As DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEstudio(idEstudio)
        Dim idEmpresa As Integer = datosEmpresa.tblEmpresa(0).idEmpresa

        Return idEmpresa
    End Function


    '----------------------------------------------------------------------------------------------------
    'Fecha de Creación: 19/05/2010
    'Descripcion. Permite ver la distribucion identificadas por nivel en los rangos de perdida definidos 
    'para un nivel de riesgo y estudio. 
    ' -----------------------------------------------------------------------------------------------------    
    Public Function ConsultarDistribucionAmenazasEnRangosDePerdida(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer)

        ' Returns the company's loss ranges with each range's threat count, filled in from a
        ' separate totals query for the given study, category and level, so the view receives a
        ' single dataset. Its declaration has no As clause, so callers receive Object.
        Dim daoRangoPerdida As AccesoDatos.ConfiguracionElementoSGR.IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)

        Dim idEmpresa As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        ' Ranges are read by company only. The study, category and level filters apply only to the
        ' totals query below.
        Dim dsEstudioRangoPerdidaAmenaza As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)

        'en Esta variable se copian los totales de amenazas en rangos, esta no es visible a nivel de capa vista.
        Dim dstotal As DsRangoPerdidaAmenazas = daoEstudioRiesgoAmenaza.ConsultarTotalAmenazasPorRangoPerdida(idEstudio, idCategoriaRiesgo, idNivel)
        Dim idRango As Integer = 0

        ' For each range, the first totals row with the same idRango supplies
        ' totalAmenazasPorNivel, and the inner loop stops. Example: ranges 1, 2 and 3 with totals
        ' only for 1 and 3 get those two counts, while range 2 keeps whatever the range query
        ' loaded.
        For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsEstudioRangoPerdidaAmenaza.TblRangoPerdidaEstudio.Rows
            For Each rowtotal As DsRangoPerdidaAmenazas.TblRangoPerdidaAmenazasRow In dstotal.TblRangoPerdidaAmenazas
                If row.idRango = rowtotal.idRango Then
                    row.totalAmenazasPorNivel = rowtotal.totalAmenazasPorNivel
                    Exit For
                End If
            Next
        Next

        Return dsEstudioRangoPerdidaAmenaza


    End Function

    ''' <summary>
    ''' Pass-through that looks up study and category identifiers from one threat-study relation id.
    ''' </summary>
    Public Function CargarIdentificadoresDeEstudioAndCategoriaRiesgo(ByVal idRiesgoAmenazaEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarIdentificadoresDeEstudioAndCategoriaRiesgo(idRiesgoAmenazaEstudio)
    End Function

    ''' <summary>
    ''' The same identifier lookup, keyed by the study-category id instead.
    ''' </summary>
    Public Function CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(ByVal idEstudioCategoria As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Lists the threats of one loss range, level, study and category and adds the company's
    ''' inherent-risk meaning to each, without writing anything.
    ''' </summary>
    Public Function ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
        Dim idEmpresa As Integer

        Dim datosRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio = daoEstudioRiesgoAmenaza.ConsultarAmenazasPorRangoPerdidaAndCategoria(idRango, idNivel, idEstudio, idCategoriaRiesgo)
        Dim datosCriticidad As New DsCriticidad
        datosCriticidad.TblCriticidad.AddTblCriticidadRow(datosCriticidad.TblCriticidad.NewTblCriticidadRow())

        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
        datosCriticidad = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

        For Each RowRAE As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In datosRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows
            For Each RowC As DsCriticidad.TblCriticidadRow In datosCriticidad.TblCriticidad.Rows
                ' This method joins on the RiesgoInherente column, whereas the other decorating
                ' methods here use RInherente. Any change to the criticality join must respect
                ' which column each query fills.
                If RowRAE.RiesgoInherente = RowC.valorRiesgoInherente Then
                    RowRAE.significadoRiesgo = RowC.significadoRiesgoInherente

                End If
            Next
        Next

        Return datosRiesgoAmenazaEstudio


    End Function

    '--------------------------------------------------------------------------------------
    'Descripcion: Obtiene las amenazas de las categorias con subcategorias por categoria. 
    '---------------------------------------------------------------------------------------
    Public Function ConsultarEvaluacionDCAmenazasPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        ' Pass-through returning the threats of the given study category as a DsEstudioAmenaza.
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarEvaluacionDCAmenazasPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Pass-through returning the threats of a study category for the given probability and impact
    ''' values of a traffic-light cell.
    ''' </summary>
    Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsAmenaza
        Dim daoEstudioRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Return daoEstudioRiesgoAmenaza.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(idEstudioCategoria, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Returns the existing-protection and residual-risk table of the study's company. The
    ''' declaration has no As clause, so callers receive it as Object.
    ''' </summary>
    Public Function obtenerDatosProteccionExistenteRiesgoResidual(ByVal idEstudio As Integer)
        Dim daoRR As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
       
        Dim datosProteccionRiesgo As DsProteccionRiesgo = New DsProteccionRiesgo
        datosProteccionRiesgo.TblProtExistenteRiesgoResidual.AddTblProtExistenteRiesgoResidualRow(datosProteccionRiesgo.TblProtExistenteRiesgoResidual.NewTblProtExistenteRiesgoResidualRow())


        Dim idEmpresa As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        datosProteccionRiesgo = daoRR.ConsultarDatosDeProteccionExistenteAndRiesgoResidual(idEmpresa)

        Return datosProteccionRiesgo

    End Function

    ''' <summary>
    ''' Builds a new profile dataset with one row per category of the monitoring profile. Each row
    ''' combines the category's stored protection and residual percentages, their meanings for the
    ''' company, and the threat counts per risk color. When actualizarEstado is True, it also
    ''' completes the ValorarPEyRRPErfileRiesgoPorCategorias step inside the same transaction as the
    ''' reads.
    ''' </summary>
    Public Function ConsultarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean, ByVal idMonitoreoActual As Integer) As DsRiesgoAmenazaEstudio

        Dim daoRR As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim daoCategoriaRiesgoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim aDatosPerfilRiesgo As Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento = New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento()
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dsRiesgos As New DsRiesgoAmenazaEstudio
        Dim numReg As Integer = 0

        Dim idEmpresa As Integer
        ' The company is resolved before the Try, so a failure here propagates without reaching
        ' RollbackTran or Close.
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        Try
            dataBase.BeginTran()

            Dim dsPerfilRiesgoMonitoreo As DsEstudioCategoria = aDatosPerfilRiesgo.PerfilCategoria(idEmpresa, idEstudio, idMonitoreoActual, 0)

            For Each RowPefil As DsEstudioCategoria.TblEstudioCategoriaRow In dsPerfilRiesgoMonitoreo.TblEstudioCategoria

                Dim porcentaje As Double
                porcentaje = Convert.ToDouble(RowPefil.proteccionExistenteMonitoreo)


                ' The percentage selects a protection row, whose idNivel and idProteccion then key
                ' the meaning lookup for this company. Both lookups must return at least one row,
                ' because row 0 is read without a check.
                Dim dsDatosRiesgoMonitoreo As DsProteccionRiesgo = daoRR.ConsultarDatosPorPorcentajePE(porcentaje, dataBase)
                Dim idNivel As Integer = dsDatosRiesgoMonitoreo.TblProtExistenteRiesgoResidual(0).idNivel
                Dim idProteccion As Integer = dsDatosRiesgoMonitoreo.TblProtExistenteRiesgoResidual(0).idProteccion

                Dim dsDescripcionRR As DsProteccionRiesgo
                dsDescripcionRR = daoRR.ConsultarSignificadoPEAndRR(idNivel, idProteccion, idEmpresa, dataBase)

                ' dsRiesgos starts empty and gains one row per profile row, so numReg always
                ' indexes the row just added.
                dsRiesgos.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsRiesgos.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())

                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).significadoProteccion = dsDescripcionRR.TblProtExistenteRiesgoResidual(0).significadoProteccionExistente
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).significadoRiesgo = dsDescripcionRR.TblProtExistenteRiesgoResidual(0).significadoRiesgoResidual

                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).idCategoriaRiesgo = RowPefil.idCategoriaRiesgo
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).descripcionCategoria = RowPefil.descripcionCategoria
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).idEstudioCategoria = RowPefil.idEstudioCategoria

                ' The percentages are copied as stored, not recomputed. Only the update methods
                ' below derive residual risk as 100 minus protection.
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).porcentajePE = Convert.ToDouble(RowPefil.proteccionExistenteMonitoreo)
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).porcentajeRR = Convert.ToDouble(RowPefil.riesgoResidualMonitoreo)
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).TotalAmenazas = RowPefil.TotalAmenazas
                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).colorNivel = RowPefil.colorNivel


                'se obtiene el total de amenazas por nivel de riego para esta categoria
                Dim datosAmenazasPorNivelRiesgo As New DsAmenazasPorNivelRiesgo
                datosAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo.AddTblAmenazasPorNivelRiesgoRow(datosAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo.NewTblAmenazasPorNivelRiesgoRow)

                Dim idCategoriaRiesgo As Integer
                idCategoriaRiesgo = RowPefil.idCategoriaRiesgo

                datosAmenazasPorNivelRiesgo = daoCategoriaRiesgoEstudio.ConsultarAmenazasPorNivelRiesgoMonitoreoAndCategoria(idEstudio, idCategoriaRiesgo, dataBase)


                ' Only rows of the current category are used. Each recognised color fills its own
                ' pair of fields: rojo goes to MuyAlto, naranja to Grave, amarillo to Alto and
                ' verde to Aceptable. Any other color is ignored, and a level with no row leaves
                ' its pair unset. Example: rows rojo 3 and verde 10 give TotalAmenazasMuyAlto 3
                ' and TotalAmenazasAceptable 10.
                For Each fila As DsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgoRow In datosAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo
                    If fila.idCategoriaRiesgo = RowPefil.idCategoriaRiesgo Then
                        Select Case fila.colorNivel
                            Case "rojo"
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).TotalAmenazasMuyAlto = fila.TotalAmenazas
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).colorNivelMuyAlto = "rojo"
                            Case "naranja"
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).TotalAmenazasGrave = fila.TotalAmenazas
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).colorNivelGrave = "naranja"
                            Case "amarillo"
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).TotalAmenazasAlto = fila.TotalAmenazas
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).colorNivelAlto = "amarillo"
                            Case "verde"
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).TotalAmenazasAceptable = fila.TotalAmenazas
                                dsRiesgos.TblRiesgoAmenazaEstudio(numReg).colorNivelAceptable = "verde"
                        End Select
                    End If
                Next
                ' Incremented only after all fields are set, so it stays equal to the index of the
                ' next row to be added.
                numReg = numReg + 1
            Next

            ' With actualizarEstado False, the method writes nothing and only opens and commits
            ' its transaction around the reads.
            If actualizarEstado = True Then
                Dim cDoProceso As New DaoProceso
                Dim idMenu As Integer
                Dim ordenUltimoEstado As Integer
                idMenu = cDoProceso.ObtenerMenu("ValorarPEyRRPErfileRiesgoPorCategorias")
                ' The same guard as in ActualizarEstadoPerfilRICategoria: Disponible and then
                ' Terminado are written only while the last finished order does not exceed this
                ' menu's id.
                ordenUltimoEstado = cDoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, idMenu)
                'Si este menu ya ha sido terminado entonces no volvemos a activar el estado a disponible para seguir terminandolo
                'de esta forma si el usuario esta simplemente recorriendo el flujo de nuevo a partir de la primera vez que lo 
                'realiz eviato que actualice estados nuevamente
                If ordenUltimoEstado <= idMenu Then
                    ' se actualiza el estado del proceso 5.1
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPErfileRiesgoPorCategorias", EstadoPosible.Disponible, dataBase)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPErfileRiesgoPorCategorias", EstadoPosible.Terminado, dataBase)
                End If
                
            End If

            ' The commit covers the state updates. The built dataset is returned after Finally
            ' closes the connection.
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        Return dsRiesgos

    End Function

    '----------------------------------------------------------------------------------------
    'Fecha de Creación: Junio 17 de 2013
    'Descripcion: Este metodo permite la actualización del perfil de riesgo por categoría 
    '       cuando se reliza un monitoreo.
    'Actualizado con la nueva version mayo de 2014
    '-----------------------------------------------------------------------------------------    
    Public Function ActualizarPerfilRiesgoMonitoreoPorCategoria(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
        ' Recomputes and stores, in one transaction, each current-monitoring category's protection
        ' level and percentages. Afterwards it writes the per-monitoring history through
        ' ActualizarDatosCategoriaDeMonitoreoActual. It always returns Nothing, so its whole
        ' effect is in the database.
        Dim daoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim daoRR As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim daoCategoriaRiesgoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim numReg As Integer = 0
        Dim datosEstudioCategoria As New DsEstudioCategoria

        Dim idEmpresa As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        Try
            dataBase.BeginTran()

            Dim dsPerfilRiesgoMonitoreo As DsEstudioCategoria = daoCategoriaRiesgoEstudio.ConsultarDatosCategoriasDeMonitoreoActual(idEstudio)


            For Each RowPerfil As DsEstudioCategoria.TblEstudioCategoriaRow In dsPerfilRiesgoMonitoreo.TblEstudioCategoria

                Dim idEstudioCategoria As Integer
                idEstudioCategoria = RowPerfil.idEstudioCategoria
                Dim dsPorcentajePeRrMoni As DsRiesgoAmenazaEstudio

                ' The category's protection percentage comes from this query's first row. An empty
                ' result throws and rolls back every category written so far.
                dsPorcentajePeRrMoni = daoCategoriaRiesgoEstudio.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorCategoriaRiesgo(idEstudioCategoria, dataBase)

                ' A row is appended on each pass, but only row 0 is filled and sent to the DAO, so
                ' row 0 holds the current category's values at each update.
                datosEstudioCategoria.TblEstudioCategoria.AddTblEstudioCategoriaRow(datosEstudioCategoria.TblEstudioCategoria.NewTblEstudioCategoriaRow())

                Dim porcentaje As Decimal = Convert.ToDecimal(dsPorcentajePeRrMoni.TblRiesgoAmenazaEstudio(0).porcentajePE)

                ' The percentage maps to a protection level. That level, with idProteccion and the
                ' company, yields idProteccionEmpresa, the protection id stored for the category.
                Dim dsPorcentajePE As DsProteccionRiesgo = daoRR.ConsultarDatosPorPorcentajePE(porcentaje, dataBase)

                Dim idNivel As Integer = dsPorcentajePE.TblProtExistenteRiesgoResidual(0).idNivel
                Dim idProteccion As Integer = dsPorcentajePE.TblProtExistenteRiesgoResidual(0).idProteccion

                Dim dsDescripcionRR As DsProteccionRiesgo
                dsDescripcionRR = daoRR.ConsultarSignificadoPEAndRR(idNivel, idProteccion, idEmpresa, dataBase)

                Dim idProteccionEmpresa As Integer
                idProteccionEmpresa = dsDescripcionRR.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                ' Residual risk is the complement of existing protection. Example: porcentajePE
                ' 72.5 gives porcentajeRR 27.5, and 100 gives 0. Decimal keeps the subtraction
                ' exact.
                Dim porcentajeRR As Decimal = 100 - porcentaje

                datosEstudioCategoria.TblEstudioCategoria(0).idEstudioCategoria = idEstudioCategoria

                datosEstudioCategoria.TblEstudioCategoria(0).idProteccionEmpresa = idProteccionEmpresa

                datosEstudioCategoria.TblEstudioCategoria(0).porcentajePE = porcentaje
                datosEstudioCategoria.TblEstudioCategoria(0).porcentajeRR = porcentajeRR
                ' Written with the shared transaction, so a failure on any category rolls back all
                ' of them.
                daoCategoriaRiesgoEstudio.ActualizarPerfilRiesgoMonitoreoPorCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)

            Next

            ' The commit comes before the history update called after Finally. That update reads
            ' the values written here through its own IDataBase.
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        'Nuevos espacios en la tabla estudio_categoria que sirven para consultas de monitoreo históricos
        ActualizarDatosCategoriaDeMonitoreoActual(idEstudio)

        Return Nothing
    End Function

    '----------------------------------------------------------------------------------------
    'Fecha de Creación: Junio 17 de 2013
    'Descripcion: Este metodo permite la actualización del perfil de riesgo por categoría 
    '       cuando se reliza un monitoreo.
    '-----------------------------------------------------------------------------------------    
    Protected Sub ActualizarDatosCategoriaDeMonitoreoActual(ByVal idEstudio As Integer)
        ' Copies each current-monitoring category's protection data into a history record keyed by
        ' category and the study's idMonitoreoActual. It inserts the record the first time and
        ' updates it on later runs. No BeginTran or CommitTran is called here; Finally only closes
        ' the connection.
        Dim daoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim daoCategoriaRiesgoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim datosEstudioCategoria As New DsEstudioCategoria

        Try
        Dim datosEstudio As DsEstudio = daoEstudio.ConsultarDatosPoridEstudio(idEstudio, dataBase)
        ' The study's current monitoring id keys every history record, so rerunning within one
        ' monitoring updates the existing records instead of adding more.
        Dim idMonitoreoActual As Integer = datosEstudio.TblEstudio(0).idMonitoreoActual

        Dim dsPerfilRiesgoMonitoreo As DsEstudioCategoria = daoCategoriaRiesgoEstudio.ConsultarDatosCategoriasDeMonitoreoActual(idEstudio)

        Dim dsPorcentajePeRrMoni As DsEstudioCategoria
        For Each RowPerfil As DsEstudioCategoria.TblEstudioCategoriaRow In dsPerfilRiesgoMonitoreo.TblEstudioCategoria

            ' Categories with idProteccionEmpresaMonitoreo 0 are skipped, so only rows with a
            ' non-zero protection id reach the history.
            If RowPerfil.idProteccionEmpresaMonitoreo <> 0 Then

                datosEstudioCategoria.TblEstudioCategoria.AddTblEstudioCategoriaRow(datosEstudioCategoria.TblEstudioCategoria.NewTblEstudioCategoriaRow())
                datosEstudioCategoria.TblEstudioCategoria(0).idEstudioCategoria = RowPerfil.idEstudioCategoria
                datosEstudioCategoria.TblEstudioCategoria(0).idProteccionEmpresaMonitoreo = RowPerfil.idProteccionEmpresaMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).proteccionExistenteMonitoreo = RowPerfil.proteccionExistenteMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).riesgoResidualMonitoreo = RowPerfil.riesgoResidualMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).idMonitoreo = idMonitoreoActual

                'Se verfica si existe la subcat en el historico
                dsPorcentajePeRrMoni = daoCategoriaRiesgoEstudio.ConsultarCategoriaEnEstudioCategoriaMonitoreo(RowPerfil.idEstudioCategoria, idMonitoreoActual, dataBase)

                ' Insert-or-update. Example: the first run for monitoring 4 inserts one record per
                ' category, and a second run for monitoring 4 finds those records and updates
                ' them.
                If dsPorcentajePeRrMoni.TblEstudioCategoria.Count = 0 Then
                    daoCategoriaRiesgoEstudio.InsertarDatosDePeYRrPorMonitoreoPorCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)
                Else
                    daoCategoriaRiesgoEstudio.ActualizarDatosDePeYRrPorMonitoreoPorCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)
                End If

            End If

        Next
        Finally
            dataBase.Close()
        End Try
    End Sub

    '----------------------------------------------------------------------------------------
    'Fecha de Creación: Octubre 03 de 2013
    'Descripcion: Este metodo permite la actualización del perfil de riesgo por categoría 
    '       cuando se reliza un Auditoria de cumplimiento de controles.
    'Modificacion: Mayo 2 de 2014
    'Nota: Se cambia con la nueva version mayo de 2014
    '-----------------------------------------------------------------------------------------    
    Public Function ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
        ' Audit counterpart of ActualizarPerfilRiesgoMonitoreoPorCategoria. Each category's
        ' protection percentage comes from the controls-compliance audit query, then the same
        ' level lookup and 100-minus complement are applied, and the result is stored through the
        ' audit update. The history write then runs keyed by idPlanAuditoria. Always returns
        ' Nothing.
        Dim daoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        Dim daoRR As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim daoCategoriaRiesgoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim numReg As Integer = 0
        Dim datosEstudioCategoria As New DsEstudioCategoria

        Dim idEmpresa As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        Try
            dataBase.BeginTran()

            ' Categories are taken from the same current-monitoring query the monitoring variant
            ' uses, while the percentages below come from the audit query.
            Dim dsPerfilRiesgoMonitoreo As DsEstudioCategoria = daoCategoriaRiesgoEstudio.ConsultarDatosCategoriasDeMonitoreoActual(idEstudio)


            For Each RowPerfil As DsEstudioCategoria.TblEstudioCategoriaRow In dsPerfilRiesgoMonitoreo.TblEstudioCategoria

                Dim idEstudioCategoria As Integer
                idEstudioCategoria = RowPerfil.idEstudioCategoria
                Dim dsPorcentajePeRrMoni As DsRiesgoAmenazaEstudio

                dsPorcentajePeRrMoni = daoCategoriaRiesgoEstudio.ConsultarPorcentajesPEAndRRAuditoriaCumplControlesPorCategoriaRiesgo(idEstudioCategoria, dataBase)

                datosEstudioCategoria.TblEstudioCategoria.AddTblEstudioCategoriaRow(datosEstudioCategoria.TblEstudioCategoria.NewTblEstudioCategoriaRow())

                ' Row 0 of the audit percentages must exist, because its porcentajePE drives the
                ' level lookup.
                Dim porcentaje As Decimal = Convert.ToDecimal(dsPorcentajePeRrMoni.TblRiesgoAmenazaEstudio(0).porcentajePE)

                Dim dsDatosRiesgoMonitoreo As DsProteccionRiesgo = daoRR.ConsultarDatosPorPorcentajePE(porcentaje, dataBase)
                Dim idNivel As Integer = dsDatosRiesgoMonitoreo.TblProtExistenteRiesgoResidual(0).idNivel
                Dim idProteccion As Integer = dsDatosRiesgoMonitoreo.TblProtExistenteRiesgoResidual(0).idProteccion
                Dim dsDescripcionRR As DsProteccionRiesgo
                dsDescripcionRR = daoRR.ConsultarSignificadoPEAndRR(idNivel, idProteccion, idEmpresa, dataBase)

                Dim idProteccionEmpresa As Integer
                idProteccionEmpresa = dsDescripcionRR.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa

                ' The same complement as the monitoring variant: 60 percent protection gives 40
                ' percent residual risk.
                Dim porcentajeRR As Decimal = 100 - porcentaje

                datosEstudioCategoria.TblEstudioCategoria(0).idEstudioCategoria = idEstudioCategoria
                datosEstudioCategoria.TblEstudioCategoria(0).idProteccionEmpresa = idProteccionEmpresa
                datosEstudioCategoria.TblEstudioCategoria(0).porcentajePE = porcentaje
                datosEstudioCategoria.TblEstudioCategoria(0).porcentajeRR = porcentajeRR
                daoCategoriaRiesgoEstudio.ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)

            Next

            ' Committed before the history write for the plan, which runs after Finally with its
            ' own IDataBase.
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

        'Datos para históricos
        ActualizarPromediosPEyRRCategoriaAuditoriaCumplControlParaHistoricos(idPlanAuditoria, idEstudio)

        Return Nothing
    End Function

    '----------------------------------------------------------------------------------------
    'Fecha de Creación: Octubre 07 de 2013
    'Descripcion: Este metodo permite la actualización del perfil de riesgo por categoría 
    '       cuando se reliza un Auditoria de cumplimiento de controles, se guardan los datos
    '       promedios para consultas de históricos.
    '-----------------------------------------------------------------------------------------    
    Protected Sub ActualizarPromediosPEyRRCategoriaAuditoriaCumplControlParaHistoricos(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
        ' Writes the audit history. For each audited category with a non-zero protection id, it
        ' inserts or updates one record keyed by category and idPlanAuditoria, which is stored in
        ' idMonitoreo. Like the monitoring history method, it opens no transaction and only closes
        ' the connection in Finally.
        Dim daoCategoriaRiesgoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim datosEstudioCategoria As New DsEstudioCategoria
        Try
        ' Categories here come from the audit-specific query, and the values copied are the
        ' monitoring-named protection fields of those rows.
        Dim dsPerfilRiesgoAuditoria As DsEstudioCategoria = daoCategoriaRiesgoEstudio.ConsultarDatosCategoriasPertenecientesAuditoriaCumplControles(idEstudio)

        Dim dsPorcentajePeRrAuditoria As DsEstudioCategoria
        For Each RowPerfil As DsEstudioCategoria.TblEstudioCategoriaRow In dsPerfilRiesgoAuditoria.TblEstudioCategoria

            If RowPerfil.idProteccionEmpresaMonitoreo <> 0 Then
                datosEstudioCategoria.TblEstudioCategoria.AddTblEstudioCategoriaRow(datosEstudioCategoria.TblEstudioCategoria.NewTblEstudioCategoriaRow())
                datosEstudioCategoria.TblEstudioCategoria(0).idEstudioCategoria = RowPerfil.idEstudioCategoria
                datosEstudioCategoria.TblEstudioCategoria(0).idProteccionEmpresaMonitoreo = RowPerfil.idProteccionEmpresaMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).proteccionExistenteMonitoreo = RowPerfil.proteccionExistenteMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).riesgoResidualMonitoreo = RowPerfil.riesgoResidualMonitoreo
                datosEstudioCategoria.TblEstudioCategoria(0).idMonitoreo = idPlanAuditoria

                'Se verfica si existe la subcat en el historico
                dsPorcentajePeRrAuditoria = daoCategoriaRiesgoEstudio.ConsultarCategoriaEnEstudioCategoriaAuditoria(RowPerfil.idEstudioCategoria, idPlanAuditoria, dataBase)

                ' Insert on the first write for this plan and update on later ones, so one plan
                ' keeps a single record per category.
                If dsPorcentajePeRrAuditoria.TblEstudioCategoria.Count = 0 Then
                    daoCategoriaRiesgoEstudio.InsertarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)
                Else
                    daoCategoriaRiesgoEstudio.ActualizarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(datosEstudioCategoria.TblEstudioCategoria(0), dataBase)
                End If

            End If

        Next
        Finally
            dataBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Pass-through returning the compliance percentage per category for one audit plan.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorCategorias(ByVal idPlanAuditoria As Integer) As DsEstudioCategoria
        Dim daoCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoCategoria.ConsultarPorcentajeCumplimientoControlesPorCategorias(idPlanAuditoria)
    End Function

    ''' <summary>
    ''' Pass-through returning the compliance findings of one study category.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorCategoria(ByVal idEstudioCategoria As Integer) As DsHallazgoCumplimientoControl
        Dim daoCategoria As IDaoCategoriaRiesgoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoCategoria.ConsultarHallazgosCumplControlesPorCategoria(idEstudioCategoria)

    End Function

#Region "Singleton del Gestor de instancias de GestorEstudioRiesgoAmenaza"

    ''' <summary>
    ''' Shared instance, left as Nothing until the first getInstance call.
    ''' </summary>
    Private Shared instance As GestorEstudioRiesgoAmenaza = Nothing

    ''' <summary>
    ''' Creates the instance on first use and returns that same object on every later call.
    ''' </summary>
    Public Shared Function getInstance() As GestorEstudioRiesgoAmenaza
        If IsNothing(instance) Then
            instance = New GestorEstudioRiesgoAmenaza()
        End If
        Return instance
    End Function

#End Region

End Class
End Namespace
