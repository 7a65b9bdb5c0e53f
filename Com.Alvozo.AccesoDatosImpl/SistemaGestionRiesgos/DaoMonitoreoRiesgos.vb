' Reads and writes monitoring records (Monitoreo) for risk studies and builds the result sets for
' monitoring history and improvement-plan reports. A study's current monitoreo is the one
' Estudio.idMonitoreoActual points to; CargarMonitoreoActual and EstudioTieneMonitoreo both follow
' that link. AbrirNuevoMonitoreo inserts a row but does not set that link. Only
' AbrirNuevoMonitoreo takes its IDataBase from the caller; every other method gets one from
' LocalizadorAccesoDatos on each call. Several queries filter on estadoMonitoreo: the history
' queries take only 3, while EstudioTieneMonitoreo takes values below 3.
Imports Com.Alvozo.AccesoDatos

Namespace SistemaGestionRiesgos
Public Class DaoMonitoreoRiesgos
    Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos

    ''' <summary>
    ''' Returns the study's current monitoreo through the idMonitoreoActual link. If that column is
    ''' NULL or points to no row, the equality fails and TblMonitoreo comes back empty. idEstudio is
    ''' not selected, so that column of the returned row holds no value.
    ''' </summary>
    Public Function CargarMonitoreoActual(ByVal idEstudio As Integer) As LogicaNegocio.DsMonitoreo Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.CargarMonitoreoActual
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlStmt As String = "SELECT m.idMonitoreo, m.estadoMonitoreo, m.tipoMonitoreo, m.fechaMonitoreo FROM Monitoreo m, Estudio e WHERE (e.idEstudio = @idEstudio) AND e.idMonitoreoActual = m.idMonitoreo"
        Dim ds As New LogicaNegocio.DsMonitoreo
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ds.TblMonitoreo.Merge(data.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Inserts row 0 of monitoreoActual as a new Monitoreo and returns its generated key. The batch
    ''' ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar yields that key, which is also written
    ''' back to row 0's idMonitoreo.
    ''' </summary>
    Public Function AbrirNuevoMonitoreo(ByVal monitoreoActual As Alvozo.LogicaNegocio.DsMonitoreo, ByVal db As IDataBase) As Integer Implements Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.AbrirNuevoMonitoreo
        Dim sqlStmt As String = "INSERT INTO Monitoreo (" & _
            "	tipoMonitoreo," & _
            "	fechaMonitoreo," & _
            "	estadoMonitoreo, idEstudio" & _
            ") VALUES(" & _
            "	@tipoMonitoreo," & _
            "	@fechaMonitoreo," & _
            "	@estadoMonitoreo, @idEstudio" & _
            "); SELECT SCOPE_IDENTITY(); "

        Dim parameters As CmdParameter()
        ReDim parameters(3)

        parameters(0) = New CmdParameter("@tipoMonitoreo", monitoreoActual.TblMonitoreo(0).tipoMonitoreo)
        parameters(1) = New CmdParameter("@fechaMonitoreo", monitoreoActual.TblMonitoreo(0).fechaMonitoreo)
        ' A state of 0 is stored as NULL, not 0. Such a row then fails both the = 3 filter of the
        ' history queries and the < 3 filter of EstudioTieneMonitoreo, because SQL comparisons
        ' with NULL are never true.
        If monitoreoActual.TblMonitoreo(0).estadoMonitoreo = 0 Then
            parameters(2) = New CmdParameter("@estadoMonitoreo", DBNull.Value)
        Else
            parameters(2) = New CmdParameter("@estadoMonitoreo", monitoreoActual.TblMonitoreo(0).estadoMonitoreo)
        End If

        parameters(3) = New CmdParameter("@idEstudio", monitoreoActual.TblMonitoreo(0).idEstudio)

        Dim idMonitoreo As Integer = CType(db.ExecuteScalar(sqlStmt, CommandType.Text, parameters), Integer)
        monitoreoActual.TblMonitoreo(0).idMonitoreo = idMonitoreo
        Return idMonitoreo
    End Function

    ''' <summary>
    ''' Fetches one monitoreo by key and, unlike CargarMonitoreoActual, includes idEstudio. An
    ''' unknown key yields an empty table.
    ''' </summary>
    Public Function ConsultarMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer) As LogicaNegocio.DsMonitoreo Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.ConsultarMonitoreoPorIdMonitoreo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlStmt As String = "SELECT m.idMonitoreo," & _
        "m.tipoMonitoreo," & _
        "m.fechaMonitoreo," & _
        "m.estadoMonitoreo, m.idEstudio " & _
        "FROM Monitoreo m " & _
        "WHERE m.idMonitoreo =@idMonitoreo "
        Dim ds As New LogicaNegocio.DsMonitoreo
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idMonitoreo", idMonitoreo)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ds.TblMonitoreo.Merge(data.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Sets the state of a single monitoreo. The value is sent as given, so here 0 is stored as 0,
    ''' not turned into NULL as in AbrirNuevoMonitoreo.
    ''' </summary>
    Public Sub ActualizarEstadoMonitoreoPorIdMonitoreo(ByVal idMonitoreo As Integer, ByVal estadoMonitoreo As Integer) Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.ActualizarEstadoMonitoreoPorIdMonitoreo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlStmt As String = "UPDATE Monitoreo SET estadoMonitoreo = @estadoMonitoreo " &
        "WHERE idMonitoreo= @idMonitoreo"
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idMonitoreo", idMonitoreo)
        parameters(1) = New CmdParameter("@estadoMonitoreo", estadoMonitoreo)
        db.ExecuteCommand(sqlStmt, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' Returns one row per monitoreo in state 3 across all studies of the company, with the study
    ''' name and its macroprocess type name. A study with three such monitoreos appears three times.
    ''' The inner join also drops studies with no matching TipoMacroproceso row.
    ''' </summary>
    Public Function ConsultarFechasUltimosMonitoreosDeRiesgoPorEmpresa(ByVal IdEmpresa As Integer) As LogicaNegocio.DsMonitoreo Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.ConsultarFechasUltimosMonitoreosDeRiesgoPorEmpresa
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sqlStmt As String = "SELECT Estudio.idEstudio, " &
        "Estudio.nombreEstudio, " &
        "Monitoreo.fechaMonitoreo, " &
        "TipoMacroproceso.nombreTipo " &
        "FROM Estudio " &
        "INNER JOIN Monitoreo ON Estudio.idEstudio = Monitoreo.idEstudio " &
        "INNER JOIN TipoMacroproceso ON TipoMacroproceso.idTipoMacro = Estudio.idTipoMacroproceso " &
        "WHERE Estudio.idEmpresa = @idEmpresa " &
        "AND Monitoreo.estadoMonitoreo = 3"

        Dim ds As New LogicaNegocio.DsMonitoreo
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", IdEmpresa)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        ds.TblMonitoreo.Merge(data.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Sets four monitoring columns to NULL on every EstudioAmenaza row of the study in one
    ''' statement and leaves the other columns untouched. A study with no EstudioAmenaza rows
    ''' changes nothing.
    ''' </summary>
    Public Sub EliminarValoresPEParaNuevoMonitoreo(ByVal idEstudio As Integer) Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.EliminarValoresPEParaNuevoMonitoreo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlStmt As String = "UPDATE EstudioAmenaza SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, riesgoResidualMonitoreo = @riesgoResidualMonitoreo, idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, idPorcentajeMonitoreo = @idPorcentajeMonitoreo  WHERE idEstudio= @idEstudio"
        Dim parameters(4) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        parameters(1) = New CmdParameter("@proteccionExistenteMonitoreo", DBNull.Value)
        parameters(2) = New CmdParameter("@riesgoResidualMonitoreo", DBNull.Value)
        parameters(3) = New CmdParameter("@idProteccionEmpresaMonitoreo", DBNull.Value)
        parameters(4) = New CmdParameter("@idPorcentajeMonitoreo", DBNull.Value)

        db.ExecuteCommand(sqlStmt, CommandType.Text, parameters)
    End Sub

    ''' <summary>
    ''' True only when the study's current monitoreo, joined on both idEstudio and
    ''' idMonitoreoActual, has a state below 3. State 2 gives True, while state 3 or NULL gives
    ''' False. It is also False when idMonitoreoActual points to a monitoreo of another study.
    ''' </summary>
    Public Function EstudioTieneMonitoreo(ByVal idEstudio As Integer) As Boolean Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.EstudioTieneMonitoreo

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sqlStmt As String = "SELECT * FROM Monitoreo " & _
                                "INNER JOIN Estudio ON Estudio.idEstudio = Monitoreo.idEstudio AND Estudio.idMonitoreoActual = Monitoreo.idMonitoreo " & _
                                "WHERE Estudio.idEstudio = @idEstudio AND estadoMonitoreo < 3"

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        Dim data As New DataSet
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)

        ' The whole result is loaded only to count rows; any count above zero returns True.
        Return data.Tables(0).Rows.Count > 0

    End Function

    ''' <summary>
    ''' Returns at most five state-3 monitoreos of the given type for one study, newest
    ''' fechaMonitoreo first. With eight qualifying rows, only the five latest dates come back.
    ''' Nothing is returned if the study does not belong to idEmpresa.
    ''' </summary>
    Public Function UltimosMonitoreosPorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal tipoMonitoreo As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.UltimosMonitoreosPorEstudio

        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim sqlStmt As String = "SELECT TOP 5 Monitoreo.fechaMonitoreo, Monitoreo.idMonitoreo, Monitoreo.estadoMonitoreo FROM Estudio " & _
                                "INNER JOIN Monitoreo ON Estudio.idEstudio = Monitoreo.idEstudio " & _
                                "WHERE Estudio.idEmpresa = @idEmpresa AND Estudio.idEstudio = @idEstudio AND Monitoreo.tipoMonitoreo = @tipoMonitoreo " & _
                                "AND Monitoreo.estadoMonitoreo = 3 ORDER BY Monitoreo.fechaMonitoreo DESC"

        Dim data As New DataSet
        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idEstudio", idEstudio)
        parameters(2) = New CmdParameter("@tipoMonitoreo", tipoMonitoreo)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        Return data

    End Function

    ''' <summary>
    ''' Lists the treatment actions of the improvement plans tied to one study, monitoreo and plan
    ''' type. Plan, plan-threat and action are inner-joined, so an action appears only under a
    ''' matching plan. Lookups are left-joined: a missing cargo or area becomes '' through IsNull,
    ''' and a missing supervisor, executor or state text comes back NULL.
    ''' </summary>
    Public Function AccionMejoramientoPorMonitoreo(ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal tipoPlan As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.AccionMejoramientoPorMonitoreo
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sqlStmt As String = "SELECT AccionTratamiento.idAccionTratamiento, AccionTratamiento.descripcionAccion, AccionTratamiento.fechaCompromiso, AccionTratamiento.fechaSeguimiento, DescripcionModificada.texto, IsNull(Cargo.nombreCargo, '') AS nombreCargo, IsNull(AreaOrganizacional.nombreArea, '') AS nombreArea, funSup.nombreFuncionario AS Supervisor, funEje.nombreFuncionario AS Ejecutor " & _
        "FROM PlanMejoramientoGeneral " & _
        "INNER JOIN PlanMejoramientoAmenaza ON PlanMejoramientoGeneral.idPlanMejoramientoGeneral = PlanMejoramientoAmenaza.idPlanMejoramientoGeneral " & _
        "INNER JOIN AccionTratamiento ON PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza = AccionTratamiento.idPlanMejoramientoAmenaza " & _
        "LEFT JOIN Cargo ON Cargo.idCargo = AccionTratamiento.idCargoEjecutor LEFT JOIN AreaOrganizacional ON AreaOrganizacional.idArea = AccionTratamiento.idAreaEjecutora LEFT JOIN PrioridadAccionTratamiento ON PrioridadAccionTratamiento.idPrioridad = AccionTratamiento.idPrioridad " &
        "LEFT JOIN EstadoRecomendacion ON EstadoRecomendacion.idEstadoAccion = AccionTratamiento.idEstadoAccion LEFT JOIN EstudioAmenazaAlternativa ON EstudioAmenazaAlternativa.idEstudioAmenazaAlternativa = AccionTratamiento.idEstudioAmenazaAlternativa LEFT JOIN AlternativaTratamiento ON AlternativaTratamiento.idAlternativa = EstudioAmenazaAlternativa.idAlternativa LEFT JOIN DescripcionModificada ON DescripcionModificada.idDescripcion = EstadoRecomendacion.idDescripcion " &
        "LEFT JOIN Funcionario funSup ON funSup.idFuncionario = AccionTratamiento.idFuncionarioSupervisor " & _
        "LEFT JOIN Funcionario funEje ON funEje.idFuncionario = AccionTratamiento.idFuncionarioEjecutor " & _
        "WHERE PlanMejoramientoGeneral.idEstudio = @idEstudio AND " &
        "PlanMejoramientoGeneral.idMonitoreo = @idMonitoreo AND PlanMejoramientoGeneral.tipoPlan = @tipoPlan "
        Dim data As New DataSet
        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        parameters(1) = New CmdParameter("@idMonitoreo", idMonitoreo)
        parameters(2) = New CmdParameter("@tipoPlan", tipoPlan)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        Return data
    End Function

    ''' <summary>
    ''' Builds a report across every monitoreo of the study that has plan actions, with no filter on
    ''' monitoreo or state and no ORDER BY. Every lookup is an INNER JOIN, unlike
    ''' AccionMejoramientoPorMonitoreo. An action lacking any linked cargo, funcionario, area,
    ''' priority, state or alternative is therefore left out entirely.
    ''' </summary>
    Public Function ReporteMonitoreoAnterior(ByVal idEstudio As Integer) As DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos.ReporteMonitoreoAnterior
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The threat is joined through EstudioAmenazaArea, so an action whose threat is linked to
        ' two areas of the study appears twice, once per AreaMonitoreada. The IsNull wrappers only
        ' cover NULL names, because the inner joins already require the rows to exist.
        Dim sqlStmt As String = "SELECT Monitoreo.idMonitoreo, " & _
        "Monitoreo.fechaMonitoreo, " & _
        "Monitoreo.estadoMonitoreo, " & _
        "PlanMejoramientoAmenaza.idPlanMejoramientoGeneral, " & _
        "Amenaza.idAmenaza, " & _
        "AccionTratamiento.detalleAccion, " & _
        "Amenaza.descripcionAmenaza, " & _
        "AreaM.idArea, " & _
        "AreaM.nombreArea AS AreaMonitoreada, " & _
        "AccionTratamiento.idAccionTratamiento, " & _
        "AccionTratamiento.descripcionAccion, " & _
        "dmal.texto AS alternativa, " & _
        "funSup.nombreFuncionario AS Supervisor, " & _
        "funEje.nombreFuncionario AS Ejecutor, " & _
        "AccionTratamiento.fechaCompromiso, " & _
        "AccionTratamiento.fechaSeguimiento, " & _
        "dmp.texto AS prioridad, " & _
        "IsNull(carEje.nombreCargo, '') AS cargoEjecutor, " & _
        "IsNull(carSup.nombreCargo, '') AS cargoSupervisor, " & _
        "IsNull(AreaOrganizacional.nombreArea, '') AS nombreArea, " & _
        "dme.texto, " & _
        "AccionTratamiento.idEstadoAccion, " & _
        "EstadoRecomendacion.valorRecomendacion, " & _
        "dme.Texto " & _
        "FROM Monitoreo " & _
        "INNER JOIN PlanMejoramientoGeneral ON Monitoreo.idMonitoreo = PlanMejoramientoGeneral.idMonitoreo AND Monitoreo.idEstudio = PlanMejoramientoGeneral.idEstudio " & _
        "INNER JOIN PlanMejoramientoAmenaza ON PlanMejoramientoGeneral.idPlanMejoramientoGeneral = PlanMejoramientoAmenaza.idPlanMejoramientoGeneral " & _
        "INNER JOIN AccionTratamiento ON PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza = AccionTratamiento.idPlanMejoramientoAmenaza " & _
        "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = PlanMejoramientoAmenaza.idEstudioAmenaza " & _
        "INNER JOIN EstudioAmenazaArea ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaArea.idEstudioAmenaza " & _
        "INNER JOIN EstudioArea ON EstudioArea.idEstudioArea = EstudioAmenazaArea.idEstudioArea AND EstudioArea.idEstudio = EstudioAmenaza.idEstudio " & _
        "INNER JOIN AreaOrganizacional AreaM ON AreaM.idArea = EstudioArea.idArea " & _
        "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza " & _
        "INNER JOIN Cargo carEje ON carEje.idCargo = AccionTratamiento.idCargoEjecutor " & _
        "INNER JOIN Cargo carSup ON carSup.idCargo = AccionTratamiento.idCargoSupervisor " & _
        "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = AccionTratamiento.idAreaEjecutora " & _
        "INNER JOIN PrioridadAccionTratamiento ON PrioridadAccionTratamiento.idPrioridad = AccionTratamiento.idPrioridad " & _
        "INNER JOIN EstadoRecomendacion ON EstadoRecomendacion.idEstadoAccion = AccionTratamiento.idEstadoAccion " & _
        "INNER JOIN EstudioAmenazaAlternativa ON EstudioAmenazaAlternativa.idEstudioAmenazaAlternativa = AccionTratamiento.idEstudioAmenazaAlternativa " & _
        "INNER JOIN AlternativaTratamiento ON AlternativaTratamiento.idAlternativa = EstudioAmenazaAlternativa.idAlternativa " & _
        "INNER JOIN DescripcionModificada dmal ON dmal.idDescripcion = AlternativaTratamiento.idDescripcion " & _
        "INNER JOIN DescripcionModificada dmp ON dmp.idDescripcion = PrioridadAccionTratamiento.idDescripcion " & _
        "INNER JOIN DescripcionModificada dme ON dme.idDescripcion = EstadoRecomendacion.idDescripcion " & _
        "INNER JOIN Funcionario funSup ON funSup.idFuncionario = AccionTratamiento.idFuncionarioSupervisor " & _
        "INNER JOIN Funcionario funEje ON funEje.idFuncionario = AccionTratamiento.idFuncionarioEjecutor " & _
        "WHERE PlanMejoramientoGeneral.idEstudio = @idEstudio "
        ' The result is returned untyped, so its columns are known only by the names and aliases
        ' in the SELECT, such as AreaMonitoreada, Supervisor and Ejecutor.
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(data, sqlStmt, CommandType.Text, parameters)
        Return data
    End Function
End Class
End Namespace
