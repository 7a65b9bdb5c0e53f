' Manages the links between a study's threats and its organizational areas, and reads the per-area
' inherent-risk data built from those links. Callers get the single shared instance through
' getInstance, and every method fetches fresh DAOs from LocalizadorAccesoDatos, so no state is
' carried between calls. GuardarRelacionAmenazaArea works inside a transaction the caller owns.
' ConsultarRiesgoInherentePorAreaOrganizacional and ActualizarEstadoPerfilRIPorArea open, commit
' or roll back, and close their own connection. Several queries look up the study's company
' through ObteneridEmpresaEmpresaPorIdEstudio, then match the returned rows against that company's
' criticity table to fill in risk meaning, color or idRiesgo.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Namespace GestorSGR

Public Class GestorEstudioAmenazaArea

#Region "Atributos"
    ''' <summary>
    ''' Lazily created singleton. The class has no other fields, so every method depends only on its
    ''' arguments and the database.
    ''' </summary>
    Private Shared instance As GestorEstudioAmenazaArea = Nothing
#End Region

#Region "Constructores y Destructores"
    ''' <summary>
    ''' Private so that instances can only be obtained through getInstance.
    ''' </summary>
    Private Sub New()

    End Sub

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Retorna una instancia de GestorEstudioAmenazaArea
    ''' </summary>
    ''' <remarks>
    ''' PATRON DE DISEÑO: Singlenton
    ''' </remarks>
    Public Shared Function getInstance() As GestorEstudioAmenazaArea
        ' The instance is built on the first call, and that same object is returned on every later
        ' call.
        If IsNothing(instance) Then
            instance = New GestorEstudioAmenazaArea
        End If
        Return instance
    End Function
    ''' <summary>
    ''' Plain pass-through to the DAO; the dataset is neither cached nor enriched here.
    ''' </summary>
    Public Function ConsultarAreasAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        'Consultar tabla EstudioAmenazaArea por idEstudioAmenaza e idEstudio
        Return daoEstudioAmenazaArea.ConsultarAreasAmenaza(idEstudioAmenaza, idEstudio)
    End Function
    ''' <summary>
    ''' Runs inside the caller's db transaction and never commits or closes it, so the caller
    ''' decides whether the inserts and deletes persist. A selected row that already has an id is
    ''' left untouched. An unselected row with id 0 was never stored, so it is skipped too.
    ''' </summary>
    Public Sub GuardarRelacionAmenazaArea(dsEstudioAmenazaArea As LogicaNegocio.DsEstudioAmenazaArea, db As AccesoDatos.IDataBase)
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim existeEstudioAmenazaArea As Integer
        Dim gestorEstudio As GestorEstudio = GestorEstudio.getInstance
        For Each rowAmenaza As LogicaNegocio.DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
            If rowAmenaza.seleccionado = True Then
                If rowAmenaza.idEstudioAmenazaArea = 0 Then

                    ' A new row is inserted only if the DAO counts no matching record, so saving
                    ' the same selection twice does not create duplicates.
                    existeEstudioAmenazaArea = daoEstudioAmenazaArea.ContarAreaEnEstudioAmenazaArea(rowAmenaza, db)
                    If existeEstudioAmenazaArea = 0 Then
                        daoEstudioAmenazaArea.InsertarEstudioAmenazaArea(rowAmenaza, db)
                    End If
                End If

            ElseIf rowAmenaza.seleccionado = False Then
                If rowAmenaza.idEstudioAmenazaArea <> 0 Then
                    ' Removal goes through GestorEstudio's cascade delete, using this table and
                    ' key name, within the same db so dependent rows are removed in the caller's
                    ' transaction.
                    gestorEstudio.EliminacionEnCascada("EstudioAmenazaArea", "idEstudioAmenazaArea", rowAmenaza.idEstudioAmenazaArea, db)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens its own transaction because it writes idRiesgo back for each matched area row while it
    ''' builds the result.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorAreaOrganizacional(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()
            'Consultar tabla EstudioAmenazaArea por idEstudio
            Dim dsEstudioAmenazaArea As LogicaNegocio.DsEstudioAmenazaArea = daoEstudioAmenazaArea.ConsultarRiesgoInherentePorAreaOrganizacional(idEstudio)
            Dim idEmpresa As Integer
            Dim dsNivelRiesgoDefecto As New LogicaNegocio.DsCriticidad
            dsNivelRiesgoDefecto.TblCriticidad.AddTblCriticidadRow(dsNivelRiesgoDefecto.TblCriticidad.NewTblCriticidadRow)
            idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
            ' This replaces the whole dataset with the company's criticity table, which maps each
            ' valorRiesgoInherente to an idRiesgo, a meaning and a color.
            dsNivelRiesgoDefecto = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)
            For Each rowEstado As LogicaNegocio.DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
                For Each row As LogicaNegocio.DsCriticidad.TblCriticidadRow In dsNivelRiesgoDefecto.TblCriticidad.Rows
                    ' Matching is by equality. For example, an area row with RInherente 6 takes
                    ' the idRiesgo, meaning and color of the criticity row whose
                    ' valorRiesgoInherente is 6, and is updated in the database. A row with no
                    ' equal value is neither changed nor updated. If several criticity rows share
                    ' a value, the update runs once per match and the last match's values stay.
                    If rowEstado.RInherente = row.valorRiesgoInherente Then
                        rowEstado.idRiesgo = row.idRiesgo
                        daoEstudioAmenazaArea.ActualizarRiesgoInherenteEstudioArea(rowEstado, dataBase)
                        ' Filled after the update call, for the rows returned to the caller.
                        rowEstado.significadoRiesgo = row.significadoRiesgoInherente
                    End If
                    If rowEstado.RInherente = row.valorRiesgoInherente Then
                        rowEstado.colorNivel = row.colorNivel
                    End If
                Next
            Next
            ' The commit happens only after every row has been processed. Any exception rolls back
            ' all the idRiesgo updates and is rethrown, and Finally closes the connection on both
            ' paths.
            dataBase.CommitTran()
            Return dsEstudioAmenazaArea
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Function
    ''' <summary>
    ''' Marks the study's "DependenciaPRI" step as done, unless the workflow has already finished a
    ''' step beyond it. For example, with orden 4 and ultimoEstado 3 the step is updated, while with
    ''' ultimoEstado 5 nothing is written. The connection is closed either way.
    ''' </summary>
    Public Sub ActualizarEstadoPerfilRIPorArea(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' Created directly rather than taken from the locator, unlike the other DAOs here.
            Dim daoProceso As New Dao.DaoProceso
            Dim orden As Integer = daoProceso.ObtenerMenu("DependenciaPRI")
            Dim ultimoEstado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, orden)
            If ultimoEstado <= orden Then
                dataBase.BeginTran()
                ' The two transitions run in order, so the state machine records EnProgreso before
                ' Terminado. Because both share one transaction, either both persist or neither
                ' does.
                Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciaPRI", EstadoPosible.EnProgreso, dataBase)
                Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DependenciaPRI", EstadoPosible.Terminado, dataBase)
                dataBase.CommitTran()
            End If
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub
    Public Function ConsultarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        'Consultar tabla EstudioAmenazaArea por idEstudio
        Return daoEstudioAmenazaArea.ConsultarDatosArea(idEstudio, idArea)
    End Function
    ''' <summary>
    ''' Metodo para consultar el nivel de riesgo inherente de un área organizacional específica
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio a consultar</param>
    ''' <param name="idArea">Identificador del área organizacional</param>
    ''' <returns>Dataset con la información a devolver</returns>
    Public Function ConsultarNivelRiesgoInherentePorArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        'Consultar tabla EstudioArea por idEstudio
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        ' Unlike the range-based query below, this result is returned without matching it against
        ' the criticity table.
        Return daoEstudioAmenazaArea.ConsultarNivelRiesgoInherentePorAreaAndidEmpresa(idEstudio, idArea)
    End Function
    ''' <summary>
    ''' Metodo para carga los identificadores de un estudio y un área organizacional
    ''' </summary>
    ''' <param name="idEstudioAmenazaArea">Identificadores a cargar</param>
    ''' <returns>Dataset con la información a devolver</returns>
    Public Function CargarIdentificadoresDeEstudioAndAreaOrganizacional(ByVal idEstudioAmenazaArea As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Return daoEstudioAmenazaArea.ConsultarIdentificadoresDeEstudioAndAreaOrganizacional(idEstudioAmenazaArea)
    End Function
    ''' <summary>
    ''' Retorna el Dataset con los rangos de perdidas que tiene un estudio, con la sumatoria
    ''' de las amenazas agrupadas por rango de perdida
    ''' </summary>
    ''' <lastChange>
    ''' <dateChange>22/03/2011</dateChange>
    ''' <changeDescription>Se agrega el consultoR para el color del nivel de riesgo</changeDescription>
    ''' </lastChange>
    Public Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal idNivel As Integer)
        ' No return type is declared, so callers receive the DsRangoPerdidaEstudio as Object and
        ' must cast it.
        Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim idEmpresa As Integer
        Dim total As Integer
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
        ' Holds all of the company's loss ranges, so ranges that have no threats in this area and
        ' level still appear in the result, with whatever totals the DAO supplied.
        Dim dsRangoPerdidaEstudio As LogicaNegocio.DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
        Dim dsRangoPerdidaAmenazas As LogicaNegocio.DsRangoPerdidaAmenazas = daoEstudioAmenazaArea.ConsultarTotalAmenazasPorRangoPerdidaAndPorArea(idEstudio, idArea, idNivel)
        total = 0
        ' For each range, the first threat row with the same idRango supplies the total and color,
        ' and Exit For stops the search there. For example, with ranges 1, 2 and 3 and threat rows
        ' for 1 and 3, range 2 is left as loaded.
        For Each rowRangoEstudio As LogicaNegocio.DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Rows
            For Each rowAmenaza As LogicaNegocio.DsRangoPerdidaAmenazas.TblRangoPerdidaAmenazasRow In dsRangoPerdidaAmenazas.TblRangoPerdidaAmenazas
                If rowRangoEstudio.idRango = rowAmenaza.idRango Then
                    rowRangoEstudio.totalAmenazasPorNivel = rowAmenaza.totalAmenazasPorNivel
                    rowRangoEstudio.colorNivel = rowAmenaza.colorNivel
                    Exit For
                End If
            Next
        Next
        Return dsRangoPerdidaEstudio
    End Function
    ''' <summary>
    ''' Obtiene las amenazas agrupadas por el rango de pérdida.
    ''' </summary>
    ''' <param name="idRango">Identificador del rango de pérdida.</param>
    ''' <returns>Dataset con los datos requeridos</returns>
    Public Function ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idArea As Integer) As LogicaNegocio.DsEstudioAmenazaArea
        ' Read-only and without a transaction. It fills only significadoRiesgo and matches on
        ' RiesgoInherente, a different column from the RInherente used in
        ' ConsultarRiesgoInherentePorAreaOrganizacional.
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim daoCriticidad As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
        Dim idEmpresa As Integer
        'Consultar tabla EstudioAmenazaArea por idEstudio
        Dim dsEstudioAmenazaArea As LogicaNegocio.DsEstudioAmenazaArea = daoEstudioAmenazaArea.ConsultarAmenazasPorRangoPerdidaAndArea(idRango, idNivel, idEstudio, idArea)
        Dim dsColor As New LogicaNegocio.DsCriticidad
        dsColor.TblCriticidad.AddTblCriticidadRow(dsColor.TblCriticidad.NewTblCriticidadRow)
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)
        ' The company's criticity table replaces dsColor entirely.
        dsColor = daoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)
        For Each rowEstado As LogicaNegocio.DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsEstudioAmenazaArea.TblEstudioAmenazaArea.Rows
            For Each row As LogicaNegocio.DsCriticidad.TblCriticidadRow In dsColor.TblCriticidad.Rows
                If rowEstado.RiesgoInherente = row.valorRiesgoInherente Then
                    rowEstado.significadoRiesgo = row.significadoRiesgoInherente
                End If
            Next
        Next

        Return dsEstudioAmenazaArea
    End Function
    ''' <summary>
    ''' Returns Object, because no type is declared. It takes the company from the first row only,
    ''' and throws if the DAO returns no company row for the study.
    ''' </summary>
    Private Function ObteneridEmpresaEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEstudio(idEstudio)
        Dim idEmpresa As Integer = dsEmpresa.tblEmpresa(0).idEmpresa
        Return idEmpresa
    End Function
    ''' <summary>
    ''' Returns False as soon as one area of the study has no threat relations, and True only when
    ''' every area has at least one. For example, counts 2, 0, 5 stop at the second area and give
    ''' False. A study with no areas returns True.
    ''' </summary>
    Public Function ConsultarAreasNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean
        'Instancia de la capa de datos'
        Dim daoEstudioArea As IDaoEstudioArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea)
        Dim dsEstudioArea As LogicaNegocio.DsEstudioArea = daoEstudioArea.ConsultarAreasPorIdEstudio(idEstudio)
        Dim daoEstudioAmenazaArea As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim noRelacionada As Boolean = True
        Dim idEstudioArea, contador As Integer
        For Each Area As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In dsEstudioArea.TblEstudioArea.Rows
            idEstudioArea = Area.idEstudioArea
            ' The count runs without a db argument, so it is read outside any caller transaction.
            contador = daoEstudioAmenazaArea.ContarIdEstudioAreaEnEstudioAmenazaArea(idEstudioArea)
            If contador = 0 Then
                noRelacionada = False
                Exit For
            Else
                noRelacionada = True
            End If
        Next
        Return noRelacionada
    End Function

#End Region

End Class
End Namespace
