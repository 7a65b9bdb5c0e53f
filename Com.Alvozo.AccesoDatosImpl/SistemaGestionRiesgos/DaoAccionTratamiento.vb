' Reads and writes treatment actions (AccionTratamiento), their alerts, the officials each alert
' is sent to, and the report datasets built from them. Each method builds one SQL text with
' @-placeholders and runs it through an IDataBase, then merges the first result table into a typed
' dataset or returns a raw DataSet or a scalar. Methods without a db parameter get their own
' IDataBase from LocalizadorAccesoDatos; those with one run on the caller's instance, so a caller
' can chain several writes on the same object. The Guardar methods for actions, alerts and alert
' relations send a row with an id above 0 to an update and any other row to an insert, which
' writes the generated id back into the row.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Data
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Has no fields, so no state is kept between calls; the only shared object is an IDataBase
    ''' that a caller passes into the methods that accept one.
    ''' </summary>
    Public Class DaoAccionTratamiento : Implements IDaoAccionTratamiento

        ''' <summary>
        ''' Realiza la consulta de una Accion de Tratamiento
        ''' </summary>
        ''' <param name="idAccionTratamiento">Identificador de la Accion</param>
        Public Function ConsultarAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionTratamiento
            ' Obtains its own IDataBase from the locator instead of taking one from the caller, as
            ' every read that lacks a db parameter does.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The comma-listed tables are inner joined through the WHERE clause. The action comes
            ' back only if its priority, alternative, both description rows, plan amenaza, estudio
            ' amenaza, amenaza and general plan all exist, so an action with a NULL idPrioridad
            ' yields an empty result. Only Cargo and AreaOrganizacional are outer joined. ISNULL
            ' turns their missing ids into 0 and names into a single space, and it also maps NULL
            ' supervisor and funcionario ids to 0. dmal supplies the alternative's text and dmp
            ' the priority's text, through two aliases of the same DescripcionModificada table.
            Dim sql As String = "SELECT pmg.idPlanMejoramientoGeneral, at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, " & _
                "ISNULL(at.idCargoEjecutor, 0) as idCargoEjecutor, " & _
                "ISNULL(c.nombreCargo, ' ') as nombreCargo, " & _
                "ISNULL(ao.idArea, 0) as idAreaEjecutora, " & _
                "ISNULL(ao.nombreArea, ' ') as nombreArea, " & _
                "ISNULL(at.idCargoSupervisor, 0) as idCargoSupervisor, " & _
                "ISNULL(at.idAreaSupervisora, 0) as idAreaSupervisora, " & _
                "ISNULL(at.idFuncionarioSupervisor, 0) as idFuncionarioSupervisor, " & _
                "ISNULL(at.idFuncionarioEjecutor, 0) as idFuncionarioEjecutor, " & _
                "dmal.texto as alternativa, " & _
                "dmp.texto as prioridad, " & _
                "at.idEstadoAccion, at.idPlanMejoramientoAmenaza, a.idAmenaza, " & _
                "a.descripcionAmenaza, ea.idEstudioAmenaza, p.idPrioridad, eaa.idEstudioAmenazaAlternativa, " & _
                "at.fechaCompromiso, at.fechaSeguimiento, ea.idEstudio, ea.idEmpresa " & _
                "FROM DescripcionModificada dmal, DescripcionModificada dmp, PrioridadAccionTratamiento p, " & _
                "EstudioAmenazaAlternativa eaa, AlternativaTratamiento alt, " & _
                "PlanMejoramientoGeneral pmg, EstudioAmenaza ea, Amenaza a, " & _
                "PlanMejoramientoAmenaza pma, AccionTratamiento at " & _
                "LEFT OUTER JOIN Cargo c ON at.idCargoEjecutor = c.idCargo " & _
                "LEFT OUTER JOIN AreaOrganizacional ao ON at.idAreaEjecutora = ao.idArea " & _
                "WHERE at.idAccionTratamiento = @idAccionTratamiento AND " & _
                "at.idPrioridad = p.idPrioridad AND " & _
                "eaa.idAlternativa = alt.idAlternativa AND " & _
                "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
                "p.idDescripcion = dmp.idDescripcion AND " & _
                "alt.idDescripcion = dmal.idDescripcion AND " & _
                "at.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND " & _
                "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND " & _
                "ea.idAmenaza = a.idAmenaza AND " & _
                "at.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND " & _
                "pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            ' The id is bound as a parameter value and is never concatenated into the SQL text.
            parameters = New CmdParameter() {New CmdParameter("@idAccionTratamiento", idAccionTratamiento)}
            ' ExecuteQuery fills dts, and the rows of the SELECT end up in its first table, which
            ' the next step reads.
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            
            ' Merge copies the rows of the untyped result into the typed TblAccionTratamiento.
            ' With the default MissingSchemaAction.Add, any result column the typed schema does
            ' not define is added rather than dropped. When nothing matches, the typed table is
            ' empty, not Nothing.
            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento

        End Function

        ''' <summary>
        ''' Realiza la consulta de las acciones de tratamiento de una amenaza del Plan de Mejoramiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoAmenaza">identificador de la amenaza en el plan</param>
        Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Unlike ConsultarAccionTratamiento, this query maps missing cargo and area names to
            ' an empty string, not a space. The inner joins on priority, alternative, both
            ' descriptions and EstadoRecomendacion drop any action whose idPrioridad,
            ' idEstudioAmenazaAlternativa or idEstadoAccion is NULL or has no match. The list can
            ' therefore be shorter than the AccionTratamiento rows of that plan amenaza.
            ' ConsultarExistenciaDeAccionesTratamientoPorIdPlanMejoramientoAmenaza reads those
            ' rows with no joins. er.valorRecomendacion brings the state's value next to each
            ' action.
            Dim sql As String = "SELECT at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, " & _
            "at.fechaCompromiso, at.fechaSeguimiento, ISNULL(c.nombreCargo, '') as nombreCargo, " & _
            "ISNULL(ao.nombreArea, '') as nombreArea, dmal.texto as alternativa, dmp.texto as prioridad, " & _
            "at.idPlanMejoramientoAmenaza, eaa.idEstudioAmenaza, at.idEstadoAccion, er.valorRecomendacion " & _
            "FROM DescripcionModificada dmal, DescripcionModificada dmp, PrioridadAccionTratamiento p, EstudioAmenazaAlternativa eaa, AlternativaTratamiento alt, EstadoRecomendacion er, " & _
            "AccionTratamiento at " & _
            "LEFT OUTER JOIN Cargo c ON at.idCargoEjecutor = c.idCargo " & _
            "LEFT OUTER JOIN AreaOrganizacional ao ON at.idAreaEjecutora = ao.idArea " & _
            "WHERE at.idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza AND " & _
            "at.idPrioridad = p.idPrioridad AND " & _
            "eaa.idAlternativa = alt.idAlternativa AND " & _
            "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
            "p.idDescripcion = dmp.idDescripcion AND " & _
            "alt.idDescripcion = dmal.idDescripcion AND " & _
            "at.idEstadoAccion = er.idEstadoAccion"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            ' Any number of rows, from none to many, merge into the same typed table, one per
            ' action that passes every join.
            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento

        End Function

        ''' <summary>
        ''' Writes only the idManejabilidad of one PlanMejoramientoAmenaza row on the caller's db
        ''' and returns that row's idPlanMejoramientoAmenaza boxed as Object. No other column of the
        ''' row is written.
        ''' </summary>
        Public Function ActualizarManejoRiesgoEnPlanMejoramientoAmenaza(ByVal amenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow, _
                                                                       ByVal db As IDataBase) As Object Implements IDaoAccionTratamiento.ActualizarManejoRiesgoEnPlanMejoramientoAmenaza

            Dim parameters() As CmdParameter
            Dim sql As String = "UPDATE PlanMejoramientoAmenaza " & _
                                "SET idManejabilidad = @idManejabilidad " & _
                                "WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza"

            ' ReDim takes the upper index, not the length, so parameters(1) gives two slots, 0 and
            ' 1.
            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", amenaza.idPlanMejoramientoAmenaza)

            ' Comparing an Integer with Nothing compares it with 0. An idManejabilidad of 0 is
            ' therefore stored as NULL, while 3 is stored as 3. A typed row getter throws
            ' StrongTypingException on a DBNull column, so the row must carry 0, not DBNull, to
            ' mean no manejabilidad.
            If amenaza.idManejabilidad = Nothing Then
                parameters(1) = New CmdParameter("@idManejabilidad", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idManejabilidad", amenaza.idManejabilidad)
            End If

            ' If no PlanMejoramientoAmenaza has that id, the UPDATE affects no row, and the id is
            ' still returned below.
            db.ExecuteCommand(sql, CommandType.Text, parameters)

            Return amenaza.idPlanMejoramientoAmenaza

        End Function

        ''' <summary>
        ''' Loads one action with its comentario and state text, the same two fields that
        ''' GuardarComentarioYEstadoAT writes back. Only AccionTratamiento is required, so an action
        ''' with no state or description still comes back.
        ''' </summary>
        Public Function ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The nested syntax joins EstadoRecomendacion to DescripcionModificada first, then
            ' left-joins that result to the action by idEstadoAccion. An action with a NULL state,
            ' or a state with no description, still returns. ISNULL then gives idEstadoAccion 0
            ' and an empty estadoAccion and comentario.
            Dim sql As String = "SELECT  at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, at.idPlanMejoramientoAmenaza, " & _
                "ISNULL(at.comentario,'') AS comentario, ISNULL(at.idEstadoAccion,0) AS idEstadoAccion, ISNULL(dm.texto,'') AS estadoAccion " & _
                "FROM AccionTratamiento at LEFT OUTER JOIN EstadoRecomendacion er LEFT OUTER JOIN DescripcionModificada dm ON " & _
                " dm.idDescripcion = er.idDescripcion ON er.idEstadoAccion = at.idEstadoAccion " & _
                "WHERE  at.idAccionTratamiento = @idAccionTratamiento"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAccionTratamiento", idAccionTratamiento)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            ' Merges the single expected row, or none when the id is unknown, into the typed
            ' table.
            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento

        End Function

        ''' <summary>
        ''' Writes comentario and idEstadoAccion from row 0 only, and any further rows in the table
        ''' are ignored. It uses its own IDataBase, not a caller's, so it cannot join a chain of
        ''' writes on a shared db.
        ''' </summary>
        Public Sub GuardarComentarioYEstadoAT(ByVal accionTratamiento As DsAccionTratamiento) Implements IDaoAccionTratamiento.GuardarComentarioYEstadoAT
            'Se crea la instancia para la base de datos
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String
            Dim parameters() As CmdParameter

            sql = "UPDATE AccionTratamiento SET comentario = @comentario, " & _
                    "idEstadoAccion = @idEstadoAccion WHERE idAccionTratamiento = @idAccionTratamiento"

            ' Three slots, indexes 0 to 2, one for each placeholder in the UPDATE.
            ReDim parameters(2)

            parameters(0) = New CmdParameter("@idAccionTratamiento", accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento)
            ' comentario is bound as read from the typed row, so the row must hold a value, which
            ' may be an empty string, because the typed getter throws on DBNull.
            parameters(1) = New CmdParameter("@comentario", accionTratamiento.TblAccionTratamiento(0).comentario)

            ' An idEstadoAccion of 0 clears the state to NULL, while a state of 4 is stored as 4.
            ' GuardarEstadoAccionTratamiento differs: it writes the integer exactly as given.
            If accionTratamiento.TblAccionTratamiento(0).idEstadoAccion = Nothing Then
                parameters(2) = New CmdParameter("@idEstadoAccion", DBNull.Value)
            Else
                parameters(2) = New CmdParameter("@idEstadoAccion", accionTratamiento.TblAccionTratamiento(0).idEstadoAccion)
            End If

            db.ExecuteCommand(sql, CommandType.Text, parameters)

        End Sub

        ''' <summary>
        ''' Consulta la acción de tratamiento por descripcion y plan de mejoramiento de amenazas
        ''' </summary>
        ''' <param name="idPlanMejoramientoAmenaza">Identificador del Plan de Mejoramiento de la Amenaza</param>
        ''' <param name="descripcionAccion">Descripción de la acción</param>
        Public Function ConsultarAccionTratamientoPorDescripcionAccionAndidPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal descripcionAccion As String) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionTratamientoPorDescripcionAccionAndidPlanMejoramientoAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Uses exact equality on descripcionAccion within one plan amenaza and returns every
            ' column of each match. An empty typed table means that no action with that text
            ' exists for the plan amenaza.
            Dim sql As String = "SELECT * FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza " & _
             " AND descripcionAccion = @descripcionAccion"

            'consultara la lista de acciones 
            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            ' Two parameters bind in array order, but the SQL matches them by name, so their order
            ' does not matter here.
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza), _
                                             New CmdParameter("@descripcionAccion", descripcionAccion)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento


        End Function

        ''' <summary>
        ''' Realiza el proceso de guardado de una Accion de Tratamiento
        ''' </summary>
        ''' <param name="accionTratamiento">Instancia de la Accion a guardar</param>
        Public Function GuardarAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento, ByVal db As IDataBase) As Integer Implements IDaoAccionTratamiento.GuardarAccionTratamiento
            ' Only row 0 decides. IsidAccionTratamientoNull is tested first because reading a
            ' DBNull id through the typed property would throw.
            If Not accionTratamiento.TblAccionTratamiento(0).IsidAccionTratamientoNull Then
                ' A non-null id above 0, such as 12, goes to the update. An id of 0 or any
                ' negative value goes to the insert, as a null id does in the outer Else. Both
                ' paths return the record's id.
                If accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento > 0 Then
                    Return ActualizarAccionTratamiento(accionTratamiento, db)
                Else
                    Return InsertarAccionTratamiento(accionTratamiento, db)
                End If
            Else
                Return InsertarAccionTratamiento(accionTratamiento, db)
            End If
        End Function

        ''' <summary>
        ''' Realiza el proceso de insercion de una Accion de Tratamiento
        ''' </summary>
        ''' <param name="accionTratamiento">Instancia de la Accion a insertar</param>
        Private Function InsertarAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento, ByVal db As IDataBase) As Integer
            ' Inserts row 0 of the dataset as a new AccionTratamiento on the caller's db and
            ' stores the generated key back into that row. GuardarAccionTratamiento calls it when
            ' the row has no positive id.
            Dim idAccionTratamiento As Integer

            Dim parameters() As CmdParameter
            ' The vbTab characters are only whitespace inside the SQL. idAccionTratamiento is not
            ' listed, so the database generates it, and the SELECT SCOPE_IDENTITY() in the same
            ' batch returns the identity created by this INSERT's scope as the scalar result.
            ' Supervisor, funcionario, comentario and date columns are not listed, so they take
            ' whatever the table gives unlisted columns.
            Dim sql As String = "INSERT INTO AccionTratamiento (" &
                                        vbTab & "descripcionAccion," &
                                        vbTab & "detalleAccion," &
                                        vbTab & "idPlanMejoramientoAmenaza," &
                                        vbTab & "idprioridad," &
                                        vbTab & "idAreaEjecutora," &
                                        vbTab & "idCargoEjecutor, idEstudioAmenazaAlternativa, idEstadoAccion" &
                                        ") VALUES(" &
                                        vbTab & "@descripcionAccion," &
                                        vbTab & "@detalleAccion," &
                                        vbTab & "@idPlanMejoramientoAmenaza," &
                                        vbTab & "@idprioridad," &
                                        vbTab & "@idAreaEjecutora," &
                                        vbTab & "@idCargoEjecutor, " &
                                        "@idEstudioAmenazaAlternativa, " &
                                        "@idEstadoAccion); SELECT SCOPE_IDENTITY(); "


            ' Eight slots, indexes 0 to 7, one for each VALUES placeholder.
            ReDim parameters(7)
            parameters(0) = New CmdParameter("@descripcionAccion", accionTratamiento.TblAccionTratamiento(0).descripcionAccion)
            parameters(1) = New CmdParameter("@detalleAccion", accionTratamiento.TblAccionTratamiento(0).detalleAccion)
            parameters(2) = New CmdParameter("@idPlanMejoramientoAmenaza", accionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza)
            ' For the four optional foreign keys (priority, area, cargo and alternative), 0 means
            ' none and is written as NULL. For example, an idAreaEjecutora of 0 becomes NULL and 5
            ' stays 5.
            If accionTratamiento.TblAccionTratamiento(0).idPrioridad = Nothing Then
                parameters(3) = New CmdParameter("@idprioridad", DBNull.Value)
            Else
                parameters(3) = New CmdParameter("@idprioridad", accionTratamiento.TblAccionTratamiento(0).idPrioridad)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = Nothing Then
                parameters(4) = New CmdParameter("@idAreaEjecutora", DBNull.Value)
            Else
                parameters(4) = New CmdParameter("@idAreaEjecutora", accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = Nothing Then
                parameters(5) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                parameters(5) = New CmdParameter("@idCargoEjecutor", accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa = Nothing Then
                parameters(6) = New CmdParameter("@idEstudioAmenazaAlternativa", DBNull.Value)
            Else
                parameters(6) = New CmdParameter("@idEstudioAmenazaAlternativa", accionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa)
            End If
            ' idEstadoAccion gets no 0-to-NULL mapping, so a 0 is inserted as 0.
            parameters(7) = New CmdParameter("@idEstadoAccion", accionTratamiento.TblAccionTratamiento(0).idEstadoAccion)

            ' SCOPE_IDENTITY() comes back inside an Object as a SQL numeric, and CType converts it
            ' to Integer, so 41 comes back as 41. A value beyond the Integer range would make the
            ' conversion throw.
            idAccionTratamiento = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)
            ' Writing the new id into row 0 lets a later GuardarAccionTratamiento call with the
            ' same dataset take the update path, because the id is now above 0.
            accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = idAccionTratamiento
            Return idAccionTratamiento
        End Function

        ''' <summary>
        ''' Realiza el proceso de actualizar una Accion de Tratamiento
        ''' </summary>
        ''' <param name="accionTratamiento">Instancia de la Accion a Actualizada</param>
        Private Function ActualizarAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento, ByVal db As IDataBase) As Integer
            ' Overwrites the eight editable columns of the record keyed by row 0's
            ' idAccionTratamiento with row 0's values. It applies the same 0-to-NULL rules as
            ' InsertarAccionTratamiento. Columns outside the SET list, such as comentario, the
            ' dates and the supervisors, keep their stored values.
            Dim parameters() As CmdParameter
            Dim sql As String = "UPDATE AccionTratamiento SET descripcionAccion = @descripcionAccion, " &
                                                      "detalleAccion = @detalleAccion, " &
                                                      "idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza, " &
                                                      "idprioridad = @idprioridad, " &
                                                      "idAreaEjecutora = @idAreaEjecutora, " &
                                                      "idCargoEjecutor = @idCargoEjecutor, " &
                                                      "idEstudioAmenazaAlternativa = @idEstudioAmenazaAlternativa, " &
                                                      "idEstadoAccion = @idEstadoAccion " &
                                                  "WHERE idAccionTratamiento = @idAccionTratamiento "

            ' Nine slots: 0 to 7 match the SET placeholders, and 8 holds the key for the WHERE
            ' clause.
            ReDim parameters(8)
            parameters(0) = New CmdParameter("@descripcionAccion", accionTratamiento.TblAccionTratamiento(0).descripcionAccion)
            parameters(1) = New CmdParameter("@detalleAccion", accionTratamiento.TblAccionTratamiento(0).detalleAccion)
            parameters(2) = New CmdParameter("@idPlanMejoramientoAmenaza", accionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza)
            ' The same 0-to-NULL mapping as the insert, so the two paths store identical values
            ' for identical rows.
            If accionTratamiento.TblAccionTratamiento(0).idPrioridad = Nothing Then
                parameters(3) = New CmdParameter("@idprioridad", DBNull.Value)
            Else
                parameters(3) = New CmdParameter("@idprioridad", accionTratamiento.TblAccionTratamiento(0).idPrioridad)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = Nothing Then
                parameters(4) = New CmdParameter("@idAreaEjecutora", DBNull.Value)
            Else
                parameters(4) = New CmdParameter("@idAreaEjecutora", accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = Nothing Then
                parameters(5) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                parameters(5) = New CmdParameter("@idCargoEjecutor", accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor)
            End If
            If accionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa = Nothing Then
                parameters(6) = New CmdParameter("@idEstudioAmenazaAlternativa", DBNull.Value)
            Else
                parameters(6) = New CmdParameter("@idEstudioAmenazaAlternativa", accionTratamiento.TblAccionTratamiento(0).idEstudioAmenazaAlternativa)
            End If
            ' The state is written as given, so 0 stays 0, exactly as in the insert.
            parameters(7) = New CmdParameter("@idEstadoAccion", accionTratamiento.TblAccionTratamiento(0).idEstadoAccion)

            parameters(8) = New CmdParameter("@idAccionTratamiento", accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
            ' Returns the id it was given. If no record has that id, the UPDATE changes nothing,
            ' and the caller still receives the id.
            Return accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento
        End Function

        ''' <summary>
        ''' Realiza la consulta de motivo estado de recomendaciones
        ''' </summary>
        ''' <param name="idAccionTratamiento">Identificador de la Accion de Tratamiento</param>
        Public Function ConsultarMotivosPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsMotivoEstadoRecomendacion Implements IDaoAccionTratamiento.ConsultarMotivosPorIdAccionTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns every MotivoEstadoRecomendacion row recorded for the action. The result may
            ' be empty, and it is merged into that dataset's TbMotivoEstadoRecomendacion table.
            Dim sql As String = "SELECT * FROM MotivoEstadoRecomendacion WHERE " & _
            " idAccionTratamiento = @idAccionTratamiento"

            Dim dtsMotivoEstado As New DsMotivoEstadoRecomendacion
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAccionTratamiento", idAccionTratamiento)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsMotivoEstado.TbMotivoEstadoRecomendacion.Merge(dts.Tables(0))

            Return dtsMotivoEstado
        End Function


        ''' <summary>
        ''' Realiza el proceso de actualización del estado de la Accion de Tratamiento 
        ''' </summary>
        Public Sub GuardarEstadoAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstadoAccion As Integer) Implements IDaoAccionTratamiento.GuardarEstadoAccionTratamiento
            ' Unlike GuardarComentarioYEstadoAT, this writes the state exactly as passed, so 0 is
            ' stored as 0, not NULL, and comentario is left alone. It runs on its own IDataBase.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "UPDATE AccionTratamiento SET idEstadoAccion = @idEstadoAccion" &
                                    " WHERE idAccionTratamiento = @idAccionTratamiento"

            Dim parameters() As CmdParameter
            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idAccionTratamiento", idAccionTratamiento)
            parameters(1) = New CmdParameter("@idEstadoAccion", idEstadoAccion)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Realiza la consulta de una Accion de Tratamiento por identificador de estudio
        ''' </summary>
        ''' <param name="idEstudio">Identificador del Estudio</param>
        Public Function ConsultarAccionesTratamientoPorIdEstudio(ByVal idEstudio As Integer) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionesTratamientoPorIdEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' DISTINCT over description, detail and priority merges actions that share all of
            ' them. For example, two plan amenazas of the same estudio, each holding an action
            ' with identical description, detail and priority, produce one row. No id column is
            ' selected, so the rows cannot be traced back to a single action. Actions with a NULL
            ' priority are excluded by the inner join to PrioridadAccionTratamiento.
            Dim sql As String = "SELECT DISTINCT at.descripcionAccion, at.detalleAccion, at.idPrioridad, dm.texto as prioridad FROM AccionTratamiento at, EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PrioridadAccionTratamiento pat, DescripcionModificada dm " & _
                "WHERE ea.idEstudio = @idEstudio AND " & _
                "pma.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                "at.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND " & _
                "at.idPrioridad = pat.idPrioridad AND " & _
                "pat.idDescripcion = dm.idDescripcion"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento

        End Function

        ''' <summary>
        ''' Realiza el proceso de busqueda de existencias de acciones de tratamiento 
        ''' </summary>
        ''' <param name="idPlanMejoramientoAmenaza">Identificador del Plan de Mejoramiento de Amenazas </param>
        ''' <param name="db">Instancia de la base de datos</param>
        Public Function ConsultarExistenciaDeAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, _
                                                                                            ByVal db As IDataBase) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarExistenciaDeAccionesTratamientoPorIdPlanMejoramientoAmenaza
            ' A single-table read with no joins, so every action of the plan amenaza appears
            ' whatever its priority, alternative or state. It runs on the caller's db, and an
            ' empty typed table means none exist.
            Dim sql As String = "SELECT * FROM AccionTratamiento " & _
            "WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento

        End Function

        ''' <summary>
        ''' Realiza el proceso de eliminación de una Accion de Tratamiento por identificador de amenazas de Plan de Mejoramiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoAmenaza">Identificador del Plan de Mejoramiento de Amenazas</param>
        Public Sub EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) Implements IDaoAccionTratamiento.EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza
            ' This overload takes no db and gets one from the locator. The work is done by the
            ' stored procedure SP_EliminarTratamientoRiesgo, as defined in the database.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SP_EliminarTratamientoRiesgo"
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            ' The procedure's parameter is named @idPlanMejoramiento but receives the plan-amenaza
            ' id passed to this method.
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramiento", idPlanMejoramientoAmenaza)}

            ' Runs through ExecuteQuery with CommandType.StoredProcedure. Any rows the procedure
            ' returns land in dts, which is discarded when the method ends.
            db.ExecuteQuery(dts, sql, CommandType.StoredProcedure, parameters)
        End Sub

        ''' <summary>
        ''' Realiza el proceso de eliminación de una Accion de Tratamiento por identificador de amenazas de Plan de Mejoramiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoAmenaza">Identificador del Plan de Mejoramiento de Amenazas</param>
        Public Sub EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, ByVal db As IDataBase) Implements IDaoAccionTratamiento.EliminarAccionTratamientoPorIdPlanMejoramientoAmenaza
            ' This overload deletes the plan amenaza's AccionTratamiento rows directly with a
            ' DELETE on the caller's db, and touches no other table.
            Dim parameters() As CmdParameter
            Dim sql As String = "DELETE FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza"

            ' ReDim parameters(0) allocates exactly one slot, since the upper index is 0.
            ReDim parameters(0)
            parameters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Realiza el proceso de eliminación de una Accion de tratamiento por identificador
        ''' </summary>
        ''' <param name="idAccionTratamiento">Identificador de la Accion de Tratamiento</param>
        Public Sub EliminarAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal db As IDataBase) Implements IDaoAccionTratamiento.EliminarAccionTratamiento
            ' Deletes one action by id on the caller's db. An unknown id deletes nothing and
            ' raises no error from the SQL itself.
            Dim parameters() As CmdParameter
            Dim sql As String = "DELETE FROM AccionTratamiento WHERE idAccionTratamiento = @idAccionTratamiento"

            ReDim parameters(0)
            parameters(0) = New CmdParameter("@idAccionTratamiento", idAccionTratamiento)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub


        ''' <summary>
        ''' Realiza la consulta de acciones de tratamiento por identificador de plan de mejoramiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del plan de mejoramiento</param>
        Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As DsAccionTratamiento Implements IDaoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' at.* returns every action column. The join through PlanMejoramientoAmenaza keeps
            ' only actions whose plan amenaza belongs to the given general plan.
            Dim sql As String = "SELECT at.* " & _
                "FROM AccionTratamiento at, PlanMejoramientoAmenaza pma " & _
                "WHERE(pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral) AND " & _
                " pma.idPlanmejoramientoAmenaza = at.idplanMejoramientoAmenaza"

            Dim dtsAccionTratamiento As New DsAccionTratamiento
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAccionTratamiento.TblAccionTratamiento.Merge(dts.Tables(0))

            Return dtsAccionTratamiento
        End Function

        ''' <summary>
        '''Realiza la consulta del número de acciones por estado de acción y plan de mejoramiento 
        ''' </summary>
        ''' <param name="idEstadoAccion">Identificador del estado de la Accion</param>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del plan de mejoramiento</param>
        Public Function ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Integer Implements IDaoAccionTratamiento.ConsultarNumeroAccionesTratamientoPorIdEstadoAccion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim numeroAcciones As Integer

            ' COUNT always yields exactly one row, so the scalar is 0, not NULL, when nothing
            ' matches. For example, three actions in state 2 spread over two plan amenazas of
            ' general plan 7 give 3. Actions of plan amenazas in other general plans are not
            ' counted.
            Dim sql As String = "SELECT COUNT(at.idAccionTratamiento) " & _
                                "FROM AccionTratamiento at,PlanMejoramientoAmenaza pma " & _
                                "WHERE(at.idEstadoAccion = @idEstadoAccion) AND " & _
                                "at.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND " & _
                                "pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral"

            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstadoAccion", idEstadoAccion), _
                                             New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}
            ' CType unboxes the count into an Integer, which the method then returns.
            numeroAcciones = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)

            Return numeroAcciones

        End Function

        ''' <summary>
        ''' Realiza la consulta de una alerta
        ''' </summary>
        ''' <param name="idAccionTratamiento">Identificador de la Accion de Tratamiento</param>
        Public Function ConsultarAlertasPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarAlertasPorAccionTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Each alert row also carries the type's tipoAlerta text. An alert whose idTipoAlerta
            ' has no TipoAlerta row is dropped by the inner join.
            Dim sql As String = "SELECT a.*, tp.tipoAlerta " & _
                "FROM Alerta a, TipoAlerta tp " & _
                "WHERE a.idAccionTratamiento = @idAccionTratamiento AND a.idTipoAlerta = tp.idTipoAlerta"

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAccionTratamiento", idAccionTratamiento)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta

        End Function

        ''' <summary>
        ''' Realiza la consulta de funcionarios alertados por identificador de Alerta
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la Alerta</param>
        Public Function ConsultarFuncionariosAlertadosPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarFuncionariosAlertadosPorIdAlerta
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns one row per AlertaFuncionario relation of the alert. Names are resolved
            ' through Funcionario, then Cargo, then AreaOrganizacional, so the area shown is the
            ' cargo's area. mensajeAlerta repeats on every row. The join to AccionTratamiento adds
            ' no column, but it drops every relation when the alert's action no longer exists. A
            ' funcionario without a cargo, or a cargo without an area, is dropped as well.
            Dim sql As String = "SELECT af.*, ao.nombreArea, c.nombreCargo, f.nombreFuncionario, a.mensajeAlerta " &
                                    "FROM AlertaFuncionario af, Alerta a, AccionTratamiento at, AreaOrganizacional ao, Cargo c, Funcionario f " &
                                    "WHERE af.idAlerta = @idAlerta AND af.idAlerta = a.idAlerta AND a.idAccionTratamiento = at.idAccionTratamiento " &
                                    "AND af.idFuncionario = f.idFuncionario AND f.idCargo = c.idCargo " & _
                                    " And c.idArea = ao.idArea"

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            ' Relation rows go into the same TblAlerta that holds alerts, so callers read relation
            ' columns from that typed table.
            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza el proceso de actualización de las tareas de planeación de una accion de tratamiento
        ''' </summary>
        ''' <param name="accionTratamiento">Accion de tratamiento</param>
        Public Sub GuardarPlaneacionSeguimientoAccionTratamiento(ByVal accionTratamiento As DsAccionTratamiento) Implements IDaoAccionTratamiento.GuardarPlaneacionSeguimientoAccionTratamiento
            ' Sets the executor and supervisor triples (area, cargo and funcionario) and the two
            ' dates for row 0's action. Descriptions, priority, alternative and state stay as
            ' stored. It gets its own IDataBase.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim parameters() As CmdParameter
            Dim sql As String = "UPDATE AccionTratamiento " & _
                        "SET idAreaEjecutora = @idAreaEjecutora, idCargoEjecutor = @idCargoEjecutor, " & _
                        "idFuncionarioEjecutor = @idFuncionarioEjecutor, " & _
                        "idAreaSupervisora = @idAreaSupervisora, idCargoSupervisor = @idCargoSupervisor, " & _
                        "idFuncionarioSupervisor = @idFuncionarioSupervisor, fechaCompromiso = @fechaCompromiso, fechaSeguimiento = @fechaSeguimiento " & _
                        "WHERE idAccionTratamiento = @idAccionTratamiento"

            ' Nine slots: 0 holds the key, 1 to 6 the ids, and 7 and 8 the dates.
            ReDim parameters(8)
            parameters(0) = New CmdParameter("@idAccionTratamiento", accionTratamiento.TblAccionTratamiento(0).idAccionTratamiento)

            ' Each of the six ids maps 0 to NULL. For example, an idFuncionarioSupervisor of 0
            ' clears the supervisor, while 14 stores 14.
            If accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora = Nothing Then
                parameters(1) = New CmdParameter("@idAreaEjecutora", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idAreaEjecutora", accionTratamiento.TblAccionTratamiento(0).idAreaEjecutora)
            End If

            If accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor = Nothing Then
                parameters(2) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                parameters(2) = New CmdParameter("@idCargoEjecutor", accionTratamiento.TblAccionTratamiento(0).idCargoEjecutor)
            End If

            If accionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor = Nothing Then
                parameters(3) = New CmdParameter("@idFuncionarioEjecutor", DBNull.Value)
            Else
                parameters(3) = New CmdParameter("@idFuncionarioEjecutor", accionTratamiento.TblAccionTratamiento(0).idFuncionarioEjecutor)
            End If

            If accionTratamiento.TblAccionTratamiento(0).idAreaSupervisora = Nothing Then
                parameters(4) = New CmdParameter("@idAreaSupervisora", DBNull.Value)
            Else
                parameters(4) = New CmdParameter("@idAreaSupervisora", accionTratamiento.TblAccionTratamiento(0).idAreaSupervisora)
            End If

            If accionTratamiento.TblAccionTratamiento(0).idCargoSupervisor = Nothing Then
                parameters(5) = New CmdParameter("@idCargoSupervisor", DBNull.Value)
            Else
                parameters(5) = New CmdParameter("@idCargoSupervisor", accionTratamiento.TblAccionTratamiento(0).idCargoSupervisor)
            End If

            If accionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor = Nothing Then
                parameters(6) = New CmdParameter("@idFuncionarioSupervisor", DBNull.Value)
            Else
                parameters(6) = New CmdParameter("@idFuncionarioSupervisor", accionTratamiento.TblAccionTratamiento(0).idFuncionarioSupervisor)
            End If

            ' The dates get no NULL mapping, so the typed row must hold both dates, since its
            ' getter throws on DBNull.
            parameters(7) = New CmdParameter("@fechaCompromiso", accionTratamiento.TblAccionTratamiento(0).fechaCompromiso)
            parameters(8) = New CmdParameter("@fechaSeguimiento", accionTratamiento.TblAccionTratamiento(0).fechaSeguimiento)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Realiza la inserción o actualización de una alerta
        ''' </summary>
        ''' <param name="alerta">Instancia de la alerta</param>
        Public Function GuardarAlertaAccionTratamiento(ByVal alerta As DsAlerta, ByVal db As IDataBase) As Object Implements IDaoAccionTratamiento.GuardarAlertaAccionTratamiento
            ' The same dispatch as GuardarAccionTratamiento, applied to row 0 of TblAlerta. A
            ' non-null idAlerta above 0 updates, and a null, zero or negative id inserts.
            ' IsidAlertaNull is tested first so that the typed getter never reads a DBNull.
            If Not alerta.TblAlerta(0).IsidAlertaNull Then
                If alerta.TblAlerta(0).idAlerta > 0 Then
                    Return ActualizarAlertaAccionTratamiento(alerta, db)
                Else
                    Return InsertarAlertaAccionTratamiento(alerta, db)
                End If
            Else
                Return InsertarAlertaAccionTratamiento(alerta, db)
            End If
        End Function


        ''' <summary>
        ''' Public, although not listed in the interface, and the insert branch of
        ''' GuardarAlertaAccionTratamiento. It stores row 0 as a new Alerta and writes the generated
        ''' idAlerta back into that row, so a second save updates instead of inserting again.
        ''' </summary>
        Public Function InsertarAlertaAccionTratamiento(ByVal alerta As DsAlerta, ByVal db As IDataBase) As Object
            Dim idAlerta As Integer

            Dim parameters() As CmdParameter
            ' The batch ends with SELECT @@Identity. This returns the last identity value
            ' generated in the current session, which ExecuteScalar hands back as the new alert's
            ' id.
            Dim sql As String = "INSERT INTO Alerta (" & _
                                        "idAccionTratamiento, " & _
                                        "idTipoAlerta, " & _
                                        "fechaAlerta, " & _
                                        "asuntoAlerta, " & _
                                        "mensajeAlerta, " & _
                                        "enviada) " & _
                                "VALUES (" & _
                                        "@idAccionTratamiento, " & _
                                        "@idTipoAlerta, " & _
                                        "@fechaAlerta, " & _
                                        "@asuntoAlerta, " & _
                                        "@mensajeAlerta, " & _
                                        "@enviada); SELECT @@Identity; "

            ReDim parameters(5)
            ' All six values are bound exactly as stored in row 0, with no 0-to-NULL mapping.
            ' Every column must therefore hold a value, because the typed getters throw on DBNull.
            parameters(0) = New CmdParameter("@idAccionTratamiento", alerta.TblAlerta(0).idAccionTratamiento)
            parameters(1) = New CmdParameter("@idTipoAlerta", alerta.TblAlerta(0).idTipoAlerta)
            parameters(2) = New CmdParameter("@fechaAlerta", alerta.TblAlerta(0).fechaAlerta)
            parameters(3) = New CmdParameter("@asuntoAlerta", alerta.TblAlerta(0).asuntoAlerta)
            parameters(4) = New CmdParameter("@mensajeAlerta", alerta.TblAlerta(0).mensajeAlerta)
            parameters(5) = New CmdParameter("@enviada", alerta.TblAlerta(0).enviada)

            ' The identity arrives inside an Object, and CType converts it to Integer before it is
            ' stored in row 0 and returned boxed as Object.
            idAlerta = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)
            alerta.TblAlerta(0).idAlerta = idAlerta
            Return idAlerta
        End Function

        ''' <summary>
        ''' Overwrites every Alerta column from row 0, keyed by idAlerta, and returns that id boxed
        ''' as Object. An unknown id changes nothing, and the id is still returned.
        ''' </summary>
        Public Function ActualizarAlertaAccionTratamiento(ByVal alerta As DsAlerta, ByVal db As IDataBase) As Object
            Dim parameters() As CmdParameter
            Dim sql As String = "UPDATE Alerta SET " & _
                                        "idAccionTratamiento = @idAccionTratamiento, " & _
                                        "idTipoAlerta = @idTipoAlerta, " & _
                                        "fechaAlerta = @fechaAlerta, " & _
                                        "asuntoAlerta = @asuntoAlerta, " & _
                                        "mensajeAlerta = @mensajeAlerta, " & _
                                        "enviada = @enviada " & _
                                    "WHERE idAlerta = @idAlerta "

            ' Seven slots: the key at 0 and the six SET values at 1 to 6.
            ReDim parameters(6)
            parameters(0) = New CmdParameter("@idAlerta", alerta.TblAlerta(0).idAlerta)
            parameters(1) = New CmdParameter("@idAccionTratamiento", alerta.TblAlerta(0).idAccionTratamiento)
            parameters(2) = New CmdParameter("@idTipoAlerta", alerta.TblAlerta(0).idTipoAlerta)
            parameters(3) = New CmdParameter("@fechaAlerta", alerta.TblAlerta(0).fechaAlerta)
            parameters(4) = New CmdParameter("@asuntoAlerta", alerta.TblAlerta(0).asuntoAlerta)
            parameters(5) = New CmdParameter("@mensajeAlerta", alerta.TblAlerta(0).mensajeAlerta)
            parameters(6) = New CmdParameter("@enviada", alerta.TblAlerta(0).enviada)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
            Return alerta.TblAlerta(0).idAlerta
        End Function

        ''' <summary>
        ''' Works on a single TblAlertaRow that carries AlertaFuncionario columns. A non-null
        ''' idAlertaFuncionario above 0 updates the relation, and a null, zero or negative one
        ''' inserts it. Both paths return the row's idAlerta, not the relation's id.
        ''' </summary>
        Public Function GuardarFuncionariosAlertados(ByVal alertaFuncionario As DsAlerta.TblAlertaRow, ByVal db As IDataBase) As Object Implements IDaoAccionTratamiento.GuardarFuncionariosAlertados
            If Not alertaFuncionario.IsidAlertaFuncionarioNull Then
                If alertaFuncionario.idAlertaFuncionario > 0 Then
                    Return ActualizarFuncionariosAlertados(alertaFuncionario, db)
                Else
                    Return InsertarFuncionariosAlertados(alertaFuncionario, db)
                End If
            Else
                Return InsertarFuncionariosAlertados(alertaFuncionario, db)
            End If
        End Function

        ''' <summary>
        ''' Inserts one AlertaFuncionario relation for the row's idAlerta and idFuncionario. Nothing
        ''' here checks for an existing pair;
        ''' ConsultarRelacionAlertaFuncionarioPorIdAlertaAndIdFuncionario reads that pair when a
        ''' caller needs to know.
        ''' </summary>
        Public Function InsertarFuncionariosAlertados(ByVal alertaFuncionario As DsAlerta.TblAlertaRow, _
                                                      ByVal db As IDataBase) As Object
            ' The value selected after the INSERT is stored into the row's idAlertaFuncionario field.
            Dim idAlerta As Integer

            Dim parameters() As CmdParameter
            ' The vbTab characters are only whitespace. SELECT @@Identity returns the session's
            ' last generated identity, which becomes the new relation id.
            Dim sql As String = "INSERT INTO AlertaFuncionario (" & _
                                        vbTab & "idAlerta," & _
                                        vbTab & "idFuncionario) " & _
                                    "VALUES(" & _
                                        vbTab & "@idAlerta," & _
                                        vbTab & "@idFuncionario); SELECT @@Identity; "

            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idAlerta", alertaFuncionario.idAlerta)
            parameters(1) = New CmdParameter("@idFuncionario", alertaFuncionario.idFuncionario)

            ' The local named idAlerta receives the new relation's identity, not the alert's id.
            idAlerta = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)
            alertaFuncionario.idAlertaFuncionario = idAlerta
            ' Returns the alert id that the relation points to, which matches what
            ' ActualizarFuncionariosAlertados returns.
            Return alertaFuncionario.idAlerta
        End Function

        ''' <summary>
        ''' Rewrites both columns of the relation keyed by idAlertaFuncionario and returns the row's
        ''' idAlerta. An unknown relation id updates nothing.
        ''' </summary>
        Public Function ActualizarFuncionariosAlertados(ByVal alertaFuncionario As DsAlerta.TblAlertaRow, _
                                                        ByVal db As IDataBase) As Object
            Dim parameters() As CmdParameter
            Dim sql As String = "UPDATE AlertaFuncionario SET " & _
                                        "idAlerta = @idAlerta, " & _
                                        "idFuncionario = @idFuncionario " & _
                                    "WHERE idAlertaFuncionario = @idAlertaFuncionario "

            ' Three slots: the relation key, then the two values for the SET clause.
            ReDim parameters(2)
            parameters(0) = New CmdParameter("@idAlertaFuncionario", alertaFuncionario.idAlertaFuncionario)
            parameters(1) = New CmdParameter("@idAlerta", alertaFuncionario.idAlerta)
            parameters(2) = New CmdParameter("@idFuncionario", alertaFuncionario.idFuncionario)

            db.ExecuteCommand(sql, CommandType.Text, parameters)
            Return alertaFuncionario.idAlerta
        End Function

        ''' <summary>
        ''' Realiza la consulta de tipos de alerta
        ''' </summary>
        Public Function ConsultarTipoAlerta() As DsAlerta Implements IDaoAccionTratamiento.ConsultarTipoAlerta
            'Se crea la instancia para la base de datos
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' se crea el sql
            Dim sql As String = "SELECT * FROM TipoAlerta"

            ' The query has no placeholders, so ExecuteQuery is called without a parameter array.
            Dim dtsTipoAlerta As New DsAlerta
            Dim dts As New DataSet
            db.ExecuteQuery(dts, sql, CommandType.Text)

            ' TipoAlerta rows are merged into TblAlerta, and any TipoAlerta column that the typed
            ' table lacks is added by Merge.
            dtsTipoAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsTipoAlerta
        End Function

        ''' <summary>
        ''' Realiza la consulta de una alerta por identificador
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la Alerta</param>
        Public Function ConsultarAlertaPorIdAlerta(ByVal idAlerta As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarAlertaPorIdAlerta
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns all Alerta columns for rows with that idAlerta. An empty table means the
            ' alert does not exist.
            Dim sql As String = "SELECT  * FROM Alerta" & _
            " WHERE  idAlerta = @idAlerta"

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza el proceso de eliminación de una alerta por identificador
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la Alerta</param>
        Public Sub EliminarAlerta(ByVal idAlerta As Integer) Implements IDaoAccionTratamiento.EliminarAlerta
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Deletes only from Alerta. The AlertaFuncionario rows of the same alert are removed
            ' by EliminarRelacionAlertaFuncionarioPorIdAlerta, a separate call on its own
            ' IDataBase.
            Dim sql As String = "DELETE FROM Alerta" & _
            " WHERE idAlerta = @idAlerta"
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta)}

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Realiza la consulta del de un alerta en la relación alerta funcionario de un funcionario
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la Alerta</param>
        Public Function ConsultarIdAlertaEnAlertaFuncionario(ByVal idAlerta As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarIdAlertaEnAlertaFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns every relation row of the alert, with no name resolution.
            ' ConsultarFuncionariosAlertadosPorIdAlerta returns the same relations with names
            ' attached.
            Dim sql As String = "SELECT * FROM AlertaFuncionario WHERE(idAlerta = @idAlerta) "

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza la eliminación de la relación de funcionarios en funcion del identificador de alerta
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la Alerta</param>
        Public Sub EliminarRelacionAlertaFuncionarioPorIdAlerta(ByVal idAlerta As Integer) Implements IDaoAccionTratamiento.EliminarRelacionAlertaFuncionarioPorIdAlerta
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Removes every relation of the alert in one statement. An alert with no relations
            ' deletes nothing.
            Dim sql As String = "DELETE FROM AlertaFuncionario" & _
            " WHERE idAlerta = @idAlerta"
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta)}

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Realiza la consulta de la relación alerta funcionario por identificador
        ''' </summary>
        ''' <param name="idAlertaFuncionario">Identificador de la relación</param>
        Public Function ConsultarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarRelacionAlertaFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns one relation together with the funcionario's cargo and that cargo's area.
            ' The ids are derived through the chain Funcionario, Cargo, AreaOrganizacional, so a
            ' funcionario lacking any link yields no row.
            Dim sql As String = "SELECT af.*, ao.idArea, c.idCargo, f.idFuncionario " & _
                                    "FROM AlertaFuncionario af, AreaOrganizacional ao, Cargo c, Funcionario f " & _
                                    "WHERE af.idAlertaFuncionario = @idAlertaFuncionario " & _
                                    "AND af.idFuncionario = f.idFuncionario " & _
                                    "AND f.idCargo = c.idCargo " & _
                                    "AND c.idArea = ao.idArea"

            Dim dtsAlerta As New DsAlerta

            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlertaFuncionario", idAlertaFuncionario)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza la eliminación de una relación alerta funcicnario pr identificador
        ''' </summary>
        ''' <param name="idAlertaFuncionario">Identificador de la relación</param>
        Public Sub EliminarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) Implements IDaoAccionTratamiento.EliminarRelacionAlertaFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Deletes a single relation by its own id and leaves the other relations of the same
            ' alert in place.
            Dim sql As String = "DELETE FROM AlertaFuncionario" & _
            " WHERE idAlertaFuncionario = @idAlertaFuncionario"
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlertaFuncionario", idAlertaFuncionario)}

            db.ExecuteCommand(sql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' consulta la relacion de una alerta y un funcionario
        ''' </summary>
        ''' <param name="idAlerta">Identificador de la alerta</param>
        ''' <param name="idFuncionario">Identidicador del funcionario</param>
        Public Function ConsultarRelacionAlertaFuncionarioPorIdAlertaAndIdFuncionario(ByVal idAlerta As Integer, ByVal idFuncionario As Integer) As DsAlerta Implements IDaoAccionTratamiento.ConsultarRelacionAlertaFuncionarioPorIdAlertaAndIdFuncionario
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Returns the relation rows for this exact alert and funcionario pair. An empty table
            ' means no such relation exists yet.
            Dim sql As String = "SELECT  * FROM AlertaFuncionario" & _
            " WHERE  idAlerta = @idAlerta" & _
            " AND  idFuncionario = @idFuncionario"

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAlerta", idAlerta), _
                                             New CmdParameter("@idFuncionario", idFuncionario)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza la consulta de existencia de alerta
        ''' </summary>
        ''' <param name="idAccionTratamiento">Identificador de la Accion de Tratamiento</param>
        ''' <param name="idTipoAlerta">Identificador del tipo de Alerta</param>
        ''' <param name="mensajeAlerta">Mensaje de la Alerta</param>
        Public Function ConsultarExistenciaDeAlerta(ByVal idAccionTratamiento As Integer, ByVal idTipoAlerta As Integer, ByVal mensajeAlerta As String) As Object Implements IDaoAccionTratamiento.ConsultarExistenciaDeAlerta
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Tests existence by exact match on action, alert type and message text, returning all
            ' matching Alerta rows as a DsAlerta boxed in Object. Rows present mean such an alert
            ' exists, and a message differing by even one character counts as a different alert.
            ' The trailing empty string adds nothing to the SQL.
            Dim sql As String = "SELECT  * FROM Alerta" & _
            " WHERE  idAccionTratamiento = @idAccionTratamiento" & _
            " AND  idTipoAlerta = @idTipoAlerta" & _
            " AND  mensajeAlerta = @mensajeAlerta " & _
            ""

            Dim dtsAlerta As New DsAlerta
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idAccionTratamiento", idAccionTratamiento), _
                                             New CmdParameter("@idTipoAlerta", idTipoAlerta), _
                                             New CmdParameter("@mensajeAlerta", mensajeAlerta)}
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)

            dtsAlerta.TblAlerta.Merge(dts.Tables(0))

            Return dtsAlerta
        End Function

        ''' <summary>
        ''' Realiza la consulta del reporte de Accion de Tratamiento
        ''' </summary>
        ''' <param name="idEstudio">Identificador del Estudio</param>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del Plan de Mejoramiento General</param>
        Public Function ReporteAccionesTratamiento(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As System.Data.DataSet Implements IDaoAccionTratamiento.ReporteAccionesTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Builds one report row for each action, scenario and evaluation combination of the
            ' general plan within the estudio, all through inner joins. Evaluation text comes from
            ' the protection referenced by EstudioAmenazaEscenario. The condition
            ' pma.idEstudioEscenario = eae.idEstudioEscenario keeps only the scenario row the plan
            ' amenaza points to. Actions with no cargo ejecutor, plan amenazas with a NULL
            ' idManejabilidad, and amenazas without a matching scenario row are all excluded.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, dpe.texto as Evaluacion, at.idAccionTratamiento, at.descripcionAccion, " & _
                                    " dal.texto as AlternativaDeManejo, dmrr.texto as Manejabilidad, c.nombreCargo as CargoResponsable, e.idEscenario, e.descripcionEscenario, pma.idEstudioEscenario " & _
                                    "FROM AccionTratamiento at, EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, " & _
                                    "Amenaza a, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, " & _
                                    "EstudioAmenazaAlternativa eaa, AlternativaTratamiento al, DescripcionModificada dal," & _
                                    " Cargo c, ManejabilidadRiesgoResidual mrr, DescripcionModificada dmrr, " & _
                                    "EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                    "WHERE ea.idEstudio = @idEstudio AND pmg.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND " & _
                                    "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND " & _
                                    "pmg.idPlanMejoramientoGeneral = pma.idPlanMejoramientoGeneral AND " & _
                                    "pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
                                    "pma.idManejabilidad = mrr.idManejabilidad AND " & _
                                    "mrr.idDescripcion = dmrr.idDescripcion AND " & _
                                    "ea.idAmenaza = a.idAmenaza AND " & _
                                    "eae.idProteccionEmpresa = pee.idProteccionEmpresa AND " & _
                                    "pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                    "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
                                    "eaa.idAlternativa = al.idAlternativa AND " & _
                                    "al.idDescripcion = dal.idDescripcion AND " & _
                                    "at.idCargoEjecutor = c.idCargo AND " & _
                                    "eae.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                    "ee.idEstudioEscenario = eae.idEstudioEscenario AND " & _
                                    "e.idEscenario = ee.idEscenario AND " & _
                                    "pma.idEstudioEscenario = eae.idEstudioEscenario"

            ' The rows are returned in a raw DataSet, not a typed one, so callers read the aliased
            ' columns such as Evaluacion and CargoResponsable by name.
            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio), _
                                             New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}

            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            Return dts

        End Function

        Public Function ReporteAccionesMejoramiento(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As System.Data.DataSet Implements IDaoAccionTratamiento.ReporteAccionesMejoramiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Differs from ReporteAccionesTratamiento in two ways. The evaluation comes from the
            ' estudio amenaza's idProteccionEmpresaMonitoreo instead of a scenario row, and the
            ' scenario is reached directly from pma.idEstudioEscenario, without
            ' EstudioAmenazaEscenario. Each action appears once for each matching evaluation and
            ' scenario. Actions without a cargo ejecutor, or plan amenazas without a
            ' manejabilidad, are still excluded by the inner joins.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, dpe.texto as Evaluacion, at.idAccionTratamiento, at.descripcionAccion, " & _
                                    " dal.texto as AlternativaDeManejo, dmrr.texto as Manejabilidad, c.nombreCargo as CargoResponsable, ee.idEstudioEscenario, e.idEscenario, e.descripcionEscenario " & _
                                    "FROM AccionTratamiento at, EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, " & _
                                    "Amenaza a, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, " & _
                                    "EstudioAmenazaAlternativa eaa, AlternativaTratamiento al, DescripcionModificada dal," & _
                                    " cargo c, ManejabilidadRiesgoResidual mrr, DescripcionModificada dmrr, EstudioEscenario ee, Escenario e " & _
                                    "WHERE ea.idEstudio = @idEstudio AND pmg.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND " & _
                                    "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND " & _
                                    "pmg.idPlanMejoramientoGeneral = pma.idPlanMejoramientoGeneral AND " & _
                                    "pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
                                    "pma.idManejabilidad = mrr.idManejabilidad AND " & _
                                    "mrr.idDescripcion = dmrr.idDescripcion AND " & _
                                    "ea.idAmenaza = a.idAmenaza AND " & _
                                    "ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND " & _
                                    "pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                    "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
                                    "eaa.idAlternativa = al.idAlternativa AND " & _
                                    "al.idDescripcion = dal.idDescripcion AND " & _
                                    "at.idCargoEjecutor = c.idCargo AND " & _
                                    "pma.idEstudioEscenario = ee.idEstudioEscenario AND " & _
                                    "e.idEscenario = ee.idEscenario"

            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio), _
                                             New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}

            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            ' Returns the untyped DataSet exactly as ExecuteQuery filled it.
            Return dts
        End Function
        ''' <summary>
        ''' Consulta la estadistica de Accion de Tratamiento
        ''' </summary>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del Plan de Mejoramiento General</param>
        Public Function ReporteEstadisticaAccionesTratamiento(ByVal idPlanMejoramientoGeneral As Integer) As DataSet Implements IDaoAccionTratamiento.ReporteEstadisticaAccionesTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Groups the plan's actions by state and labels each group with the state's value and
            ' text. A state with valorRecomendacion 3 and text Abierta becomes "3 - Abierta", with
            ' TotalAcciones counting its actions. Porcentaje is 0.0 in every row, and no
            ' percentage is computed here. Actions with a NULL or unmatched state fall out of the
            ' inner join and are not counted. A NULL text makes the whole label NULL under SQL
            ' Server's default concatenation rules.
            Dim sql As String = "SELECT (CONVERT(VARCHAR, er.valorRecomendacion)+' - ' +der.texto) as EstadoAccionTratamiento, COUNT(at.idAccionTratamiento)AS TotalAcciones, 0.0 AS Porcentaje " & _
                "FROM AccionTratamiento at, PlanMejoramientoAmenaza pma, EstadoRecomendacion er, DescripcionModificada der " & _
                "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND " & _
                " pma.idPlanmejoramientoAmenaza = at.idplanMejoramientoAmenaza AND " & _
                "at.idEstadoAccion = er.idEstadoAccion AND " & _
                "er.idDescripcion = der.idDescripcion " & _
                "GROUP BY er.valorRecomendacion, der.texto "

            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}

            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            Return dts
        End Function

        Public Function ConsultarIdEstudioPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer, _
                                                                       ByVal db As IDataBase) As Integer Implements IDaoAccionTratamiento.ConsultarIdEstudioPorIdPlanMejoramientoAmenaza
            ' Finds the estudio through the plan amenaza's estudio amenaza, in one SQL step, on
            ' the caller's db.
            Dim sql As String = "SELECT ea.idEstudio " & _
                  "FROM PlanMejoramientoAmenaza pm, EstudioAmenaza ea " & _
                  "WHERE pm.idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza AND pm.idEstudioAmenaza = ea.idEstudioAmenaza"
            Dim idEstudio As Integer

            Dim paramaters() As CmdParameter
            ReDim paramaters(0)
            paramaters(0) = New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)
            ' ExecuteScalar's Object result is converted implicitly to Integer by the assignment,
            ' which compiles only with Option Strict off.
            idEstudio = db.ExecuteScalar(sql, CommandType.Text, paramaters)

            Return idEstudio
        End Function

        Public Function ConsultarIdEstudioPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer, _
                                                                       ByVal db As IDataBase) As Integer Implements IDaoAccionTratamiento.ConsultarIdEstudioPorIdPlanMejoramientoGeneral
            ' Reads idEstudio straight from PlanMejoramientoGeneral, without joins, on the
            ' caller's db.
            Dim sql As String = "SELECT idEstudio " & _
                  "FROM PlanMejoramientoGeneral " & _
                  "WHERE idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral"
            Dim idEstudio As Integer

            Dim paramaters() As CmdParameter
            ReDim paramaters(0)
            paramaters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            ' The same implicit Object-to-Integer conversion as in
            ' ConsultarIdEstudioPorIdPlanMejoramientoAmenaza.
            idEstudio = db.ExecuteScalar(sql, CommandType.Text, paramaters)

            Return idEstudio
        End Function

        ''' <summary>
        ''' Realiza la consulta de la impresion de accion de tratamiento para el plan de mejoramiento agrupada por areas.
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del plan de mejoramiento.</param>
        Public Function ReporteAccionesTratamientoParaAgrupamientoPorAreas(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As System.Data.DataSet Implements IDaoAccionTratamiento.ReporteAccionesTratamientoParaAgrupamientoPorAreas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Same row shape as ReporteAccionesTratamiento, with the action's area ejecutora
            ' added. Rows are sorted by ao.idArea, so all actions of one area arrive together for
            ' grouping, but the order within an area is not fixed by the query. ee.idEstudio =
            ' ea.idEstudio keeps scenario rows inside the same estudio. Actions without an area
            ' ejecutora or cargo ejecutor are dropped by the inner joins.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, dpe.texto as Evaluacion, at.idAccionTratamiento, at.descripcionAccion, " & _
                                    " dal.texto as AlternativaDeManejo, dmrr.texto as Manejabilidad, c.nombreCargo as CargoResponsable, ao.idArea, ao.nombreArea as AreaResponsable, e.idEscenario, e.descripcionEscenario " & _
                                    "FROM AccionTratamiento at, EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, " & _
                                    "Amenaza a, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, " & _
                                    "EstudioAmenazaAlternativa eaa, AlternativaTratamiento al, DescripcionModificada dal," & _
                                    " Cargo c, ManejabilidadRiesgoResidual mrr, DescripcionModificada dmrr, " & _
                                    "AreaOrganizacional ao, EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e " & _
                                    "WHERE ea.idEstudio = @idEstudio AND pmg.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND " & _
                                    "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND " & _
                                    "pmg.idPlanMejoramientoGeneral = pma.idPlanMejoramientoGeneral AND " & _
                                    "pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
                                    "pma.idManejabilidad = mrr.idManejabilidad AND mrr.idDescripcion = dmrr.idDescripcion AND " & _
                                    "ea.idAmenaza = a.idAmenaza AND " & _
                                    "pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                    "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
                                    "eaa.idAlternativa = al.idAlternativa AND al.idDescripcion = dal.idDescripcion AND " & _
                                    "at.idCargoEjecutor = c.idCargo  AND " & _
                                    "at.idAreaEjecutora = ao.idArea AND " & _
                                    "eae.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                                    "ee.idEstudioEscenario = eae.idEstudioEscenario AND " & _
                                    "e.idEscenario = ee.idEscenario AND " & _
                                    "ee.idEstudio = ea.idEstudio AND " & _
                                    "pma.idEstudioEscenario = ee.idEstudioEscenario AND " & _
                                    "eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                                    "ORDER BY ao.idArea"

            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio), _
                                             New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}

            ' Returns the rows in the order produced by ORDER BY ao.idArea.
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            Return dts

        End Function

        ''' <summary>
        ''' Realiza la consulta de la impresion de accion de tratamiento para el plan de mejoramiento agrupada por areas.
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        ''' <param name="idPlanMejoramientoGeneral">Identificador del plan de mejoramiento.</param>
        Public Function ReporteAccionesMejoramientoParaAgrupamientoPorAreas(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As System.Data.DataSet Implements IDaoAccionTratamiento.ReporteAccionesMejoramientoParaAgrupamientoPorAreas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The area-grouped form of ReporteAccionesMejoramiento, without scenario columns.
            ' Evaluation comes from the estudio amenaza's idProteccionEmpresaMonitoreo, and rows
            ' are sorted by ao.idArea only. Actions without an area ejecutora, a cargo ejecutor or
            ' a manejabilidad on their plan amenaza do not appear.
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza, dpe.texto as Evaluacion, at.idAccionTratamiento, at.descripcionAccion, " & _
                                    " dal.texto as AlternativaDeManejo, dmrr.texto as Manejabilidad, c.nombreCargo as CargoResponsable, ao.idArea, ao.nombreArea as AreaResponsable " & _
                                    "FROM AccionTratamiento at, EstudioAmenaza ea, PlanMejoramientoAmenaza pma, PlanMejoramientoGeneral pmg, " & _
                                    "Amenaza a, ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, " & _
                                    "EstudioAmenazaAlternativa eaa, AlternativaTratamiento al, DescripcionModificada dal," & _
                                    " Cargo c, ManejabilidadRiesgoResidual mrr, DescripcionModificada dmrr, " & _
                                    "AreaOrganizacional ao " & _
                                    "WHERE ea.idEstudio = @idEstudio AND pmg.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral AND " & _
                                    "ea.idEstudioAmenaza = pma.idEstudioAmenaza AND " & _
                                    "pmg.idPlanMejoramientoGeneral = pma.idPlanMejoramientoGeneral AND " & _
                                    "pma.idPlanMejoramientoAmenaza = at.idPlanMejoramientoAmenaza AND " & _
                                    "pma.idManejabilidad = mrr.idManejabilidad AND mrr.idDescripcion = dmrr.idDescripcion AND " & _
                                    "ea.idAmenaza = a.idAmenaza AND " & _
                                    "pee.idDescripcionPE = dpe.idDescripcion AND " & _
                                    "at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa AND " & _
                                    "eaa.idAlternativa = al.idAlternativa AND al.idDescripcion = dal.idDescripcion AND " & _
                                    "at.idCargoEjecutor = c.idCargo AND " & _
                                    "at.idAreaEjecutora = ao.idArea AND " & _
                                    "ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                                    "ORDER BY ao.idArea "

            Dim dts As New DataSet
            Dim parameters() As CmdParameter
            parameters = New CmdParameter() {New CmdParameter("@idEstudio", idEstudio), _
                                             New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)}

            ' The result is the raw DataSet, which has one table ordered by area identifier.
            db.ExecuteQuery(dts, sql, CommandType.Text, parameters)
            Return dts

        End Function

    End Class
End Namespace
