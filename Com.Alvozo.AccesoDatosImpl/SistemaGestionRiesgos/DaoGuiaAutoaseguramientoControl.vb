' Reads and writes the self-assurance guide rows of GuiaAutoaseguramientoControl, where each row
' ties an area, office, threat-area, threat and control of a study to one monitoring. It also
' looks up the threats and the supervisor and executor positions linked to those rows. The two
' save methods use the IDataBase passed in by the caller, while every query gets its own from
' LocalizadorAccesoDatos. Each query runs parameterized SQL into an untyped DataSet and merges its
' first table into a new typed dataset, which it returns. Answer ids move between 0 and NULL:
' queries read a NULL idRespuestaEmpresa as 0 through ISNULL, and the update stores 0 back as
' NULL.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
''' <summary>
''' Holds no fields, so each call depends only on its arguments and the database.
''' </summary>
Public Class DaoGuiaAutoaseguramientoControl
    Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl

    '----------------------------------------------------------------------------------
    '   Método encargado de almacenar una fila específica de una guia de autoaseguramiento
    '   Retorna el identificador autogenerado para la guia
    '----------------------------------------------------------------------------------
    Function GuardarFilaGuiaAutoaseguramiento(ByVal fila As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, _
                                    ByVal db As AccesoDatos.IDataBase) As Integer _
                                            Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.GuardarFilaGuiaAutoaseguramiento
        'Se crea la consulta de tipo insert
        Dim sql As String = "INSERT INTO GuiaAutoaseguramientoControl (" & _
                                "idEstudioArea ," & _
                                "idArea ," & _
                                "idEstudioOficina, " & _
                                "idOficina, " & _
                                "idEstudioAmenazaArea, " & _
                                "idEstudioAmenaza, " & _
                                " idAmenaza, " & _
                                "idEstudioControl ," & _
                                "idControl ," & _
                                "idMonitoreo) " & _
                                "VALUES(" & _
                                        "@idEstudioArea, " & _
                                        "@idArea, " & _
                                        "@idEstudioOficina," & _
                                        "@idOficina, " & _
                                        "@idEstudioAmenazaArea, " & _
                                        "@idEstudioAmenaza, " & _
                                        "@idAmenaza, " & _
                                        "@idEstudioControl, " & _
                                        "@idControl, " & _
                                        "@idMonitoreo) SELECT SCOPE_IDENTITY(); "

        ' Ten entries, one for each placeholder of the INSERT. Each entry is built with its
        ' placeholder name, and @idEstudioAmenazaArea is added last even though it is the fifth
        ' column, so keep each name paired with its value when adding columns.
        Dim parameters(9) As CmdParameter
        'Se establece el parámetro del identificador de Estudio Área
        parameters(0) = New CmdParameter("@idEstudioArea", fila.idEstudioArea)
        parameters(1) = New CmdParameter("@idArea", fila.idArea)
        parameters(2) = New CmdParameter("@idEstudioOficina", fila.idEstudioOficina)
        parameters(3) = New CmdParameter("@idOficina", fila.idOficina)
        parameters(4) = New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza)
        parameters(5) = New CmdParameter("@idAmenaza", fila.idAmenaza)
        parameters(6) = New CmdParameter("@idEstudioControl", fila.idEstudioControl)
        parameters(7) = New CmdParameter("@idControl", fila.idControl)
        parameters(8) = New CmdParameter("@idMonitoreo", fila.idMonitoreo)
        parameters(9) = New CmdParameter("@idEstudioAmenazaArea", fila.idEstudioAmenazaArea)


        Dim idGuia As Integer
        ' The batch runs the INSERT and then SELECT SCOPE_IDENTITY(), so the scalar is the
        ' identity generated by this insert in this scope. SQL Server returns it as a decimal, and
        ' CInt narrows it to Integer.
        idGuia = CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

        ' Storing the new key in the caller's row lets that row later be passed to
        ' GuardarEvaluacionMonitoreoCumplimientoPorAmenaza, whose WHERE clause uses
        ' idGuiaAutoaseguramientoControl.
        fila.idGuiaAutoaseguramientoControl = idGuia

        ' Returns the same value just written into the row, so callers can use either one.
        Return idGuia

    End Function

    '-----------------------------------------------------------------------------------------
    '   Consulta las Guias de autoaseguramiento almacenadas para una oficina en el estudio actual.
    '-----------------------------------------------------------------------------------------
    Public Function ConsultarGuiaPorIdOficina(ByVal idEstudioOficina As Integer, ByVal idMonitoreoActual As Integer) As DsGuiaAutoaseguramientoControl _
                                            Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.ConsultarGuiaPorIdOficina
        'Obtiene la base de datos
        Dim db As IDataBase
        ' Queries take the database from the service locator rather than from the caller. CType
        ' fails at run time if the registered service does not implement IDataBase.
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' The join to Control only supplies descripcionControl, but it also drops any guide row
        ' whose control has no Control entry. ISNULL makes an unanswered idRespuestaEmpresa read
        ' as 0, which is the value the update method turns back into NULL. Sorting by area,
        ' office, threat and control keeps each threat's controls together.
        sql = "SELECT g.idGuiaAutoaseguramientoControl, g.idEstudioArea, g.idEstudioOficina," & _
                        "g.idEstudioAmenaza, g.idAmenaza," & _
                        "g.idEstudioControl, g.idControl, c.descripcionControl, " & _
                        "ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa " & _
                        "FROM GuiaAutoaseguramientoControl g, Control c " & _
                        "WHERE(g.idEstudioOficina = @idEstudioOficina And g.idMonitoreo = @idMonitoreo) " & _
                        "AND g.idControl = c.idControl " & _
                        "ORDER BY g.idEstudioArea, g.idEstudioOficina, g.idAmenaza, g.idControl "

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsGuiaAutoaseguramientoControl
        ' The result first lands in an untyped DataSet, and Merge then copies the rows of its
        ' first table into the typed table, matching columns by name.
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(1) As CmdParameter
        ' Both values come from the caller. idMonitoreoActual keeps rows from earlier monitorings
        ' of the same office out of the result.
        parameters(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
        parameters(1) = New CmdParameter("@idMonitoreo", idMonitoreoActual)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblGuiaAutoaseguramientoControl.Merge(ds.Tables(0))

        ' When nothing matches, the typed table is empty; the dataset itself is still returned.
        Return respuesta
    End Function

    '-----------------------------------------------------------------------------------------
    '   Consulta las amenazas registradas en una guía de autoaseguramiento dada una oficina 
    '   en el estudio actual.
    '-----------------------------------------------------------------------------------------
    Public Function ConsultarAmenazasDeGuiaPorIdEstudioOficina(ByVal idEstudioOficina As Integer) _
            As DsEstudioAmenazaOficina _
                Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.ConsultarAmenazasDeGuiaPorIdEstudioOficina
        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Threats come from EstudioAmenazaOficina for the office, not from stored guide rows. A
        ' threat is kept only if its study threat has tieneControl = 1 and has at least one
        ' selected study control (eac.seleccion = 1) linked through an AmenazaControl of the same
        ' threat. That join gives one row per matching control, so DISTINCT collapses them: a
        ' threat with three selected controls yields three identical joined rows and one returned
        ' row. A missing idProteccionEmpresaMonitoreo reads as 0.
        sql = "SELECT DISTINCT a.idAmenaza, a.descripcionAmenaza," & _
                        "eo.idEstudioAmenaza, eo.idEstudioOficina, " & _
                            "eo.idEstudioAmenazaOficina, " & _
                            "ISNULL(eo.idProteccionEmpresaMonitoreo,0) " & _
                            "AS idProteccionEmpresaMonitoreo " & _
                            "FROM EstudioAmenazaOficina eo,EstudioAmenaza ea, Amenaza a, " & _
                            "EstudioAmenazaControl eac, AmenazaControl ac " & _
                            "WHERE(eo.idEstudioOficina = @idEstudioOficina) " & _
                            "AND eo.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                            "AND ea.idAmenaza = a.idAmenaza " & _
                            "AND ea.tieneControl = 1 " & _
                        "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                        "AND eac.seleccion = 1 " & _
                        "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                        "AND ac.idAmenaza = ea.idAmenaza " & _
                            "ORDER BY a.idAmenaza"
        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsEstudioAmenazaOficina
        ' The rows are merged into TblEstudioAmenazaOficina, so the caller receives threat rows of
        ' another dataset type, not guide rows.
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblEstudioAmenazaOficina.Merge(ds.Tables(0))

        Return respuesta
    End Function

    '----------------------------------------------------------------------------------------------
    '   Consulta los controles involucrados en una guìa de autoaseguramiento dada una
    '   oficina y una amenaza en el estudio actual.
    '----------------------------------------------------------------------------------------------
    Public Function ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(ByVal idEstudioOficina As Integer, ByVal idEstudioAmenaza As Integer) As DsGuiaAutoaseguramientoControl _
                              Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza
        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Guide rows are filtered by office and study threat with no monitoring condition, so rows
        ' from every monitoring of that pair are returned. EstudioAreaControl is matched on both
        ' idEstudioArea and idEstudioControl to find the positions set for that control in that
        ' area. The LEFT OUTER JOINs keep rows whose positions have no Cargo entry: the executor
        ' id and name become 0 and an empty string, nombreCargoSupervisor stays NULL, and a
        ' missing comentario reads as a single space.
        sql = "SELECT g.idGuiaAutoaseguramientoControl, " & _
                        "g.idControl, c.descripcionControl, " & _
                        "eac.idCargoSupervisor, c1.nombreCargo as nombreCargoSupervisor, " & _
                        "ISNULL(eac.idCargoEjecutor, 0) AS idCargoEjecutor, " & _
                        "ISNULL(c2.nombrecargo, '') as nombreCargoEjecutor, " & _
                        "ISNULL(g.idRespuestaEmpresa,0) AS idRespuestaEmpresa, " & _
                        "ISNULL(g.comentario, ' ') as comentario,g.idEstudioAmenazaArea " & _
            "FROM dbo.GuiaAutoaseguramientoControl g, Control c, EstudioAreaControl eac  " & _
                "LEFT OUTER JOIN Cargo c1 ON " & _
                        "eac.idCargoSupervisor  = c1.idcargo " & _
                        "LEFT OUTER JOIN Cargo c2 ON " & _
                        "eac.idCargoEjecutor  = c2.idCargo " & _
                        "WHERE(g.idEstudioOficina = @idEstudioOficina) " & _
                        "AND g.idEstudioAmenaza = @idEstudioAmenaza " & _
                        "AND g.idEstudioArea  = eac.idEstudioArea " & _
                        "AND g.idControl  = c.idControl " & _
                        "AND eac.idEstudioControl  = g.idEstudioControl " & _
                        "ORDER BY g.idControl "

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsGuiaAutoaseguramientoControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
        parameters(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblGuiaAutoaseguramientoControl.Merge(ds.Tables(0))

        Return respuesta
    End Function

    '----------------------------------------------------------------------------------
    '   Permite almacenar las evaluaciones de control registradas en una guÍa de
    '   autoaseguramiento relativas al monitoreo del estudio actual para los 
    '   controles dada una oficina y una amenaza en el estudio actual.
    '----------------------------------------------------------------------------------
    Public Function GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(ByVal filaGuiaAutoaseguramiento As DsGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControlRow, _
                                    ByVal db As IDataBase) As Integer _
                                            Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza
        'Se crea la consulta de tipo update
        Dim sql As String = "UPDATE GuiaAutoaseguramientoControl " & _
                                "SET idRespuestaEmpresa = @idRespuestaEmpresa, " & _
                                    "idRespuesta = @idRespuesta, " & _
                                    "valorRespuesta = @valorRespuesta, " & _
                                    "comentario = @comentario " & _
                            "WHERE idGuiaAutoaseguramientoControl = @idGuiaAutoaseguramientoControl"

        ' Five entries: the key plus the four SET columns. A value of 0 is the marker the queries
        ' produce for a missing answer, and it is sent as DBNull so the column stores NULL rather
        ' than 0.
        Dim parameters(4) As CmdParameter
        'Se establece el parámetro del identificador de la guía
        parameters(0) = New CmdParameter("@idGuiaAutoaseguramientoControl", filaGuiaAutoaseguramiento.idGuiaAutoaseguramientoControl)
        ' comentario is sent as the row holds it, with no 0-to-NULL rule. The controls query reads
        ' a missing comment back as a single space.
        parameters(1) = New CmdParameter("@comentario", filaGuiaAutoaseguramiento.comentario)

        If filaGuiaAutoaseguramiento.idRespuestaEmpresa = 0 Then
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", System.DBNull.Value)
        Else
            parameters(2) = New CmdParameter("@idRespuestaEmpresa", filaGuiaAutoaseguramiento.idRespuestaEmpresa)
        End If
        ' idRespuesta also governs valorRespuesta: when it is 0, both go to NULL and the row's
        ' valorRespuesta is ignored. For example, idRespuestaEmpresa 4, idRespuesta 0 and
        ' valorRespuesta 7 are stored as 4, NULL, NULL.
        If filaGuiaAutoaseguramiento.idRespuesta = 0 Then
            parameters(3) = New CmdParameter("@idRespuesta", System.DBNull.Value)
            parameters(4) = New CmdParameter("@valorRespuesta", System.DBNull.Value)
        Else
            parameters(3) = New CmdParameter("@idRespuesta", filaGuiaAutoaseguramiento.idRespuesta)
            parameters(4) = New CmdParameter("@valorRespuesta", filaGuiaAutoaseguramiento.valorRespuesta)
        End If

        ' The result of ExecuteCommand is not used. The method returns the key taken from the row,
        ' which is the same value that picked the row to update.
        db.ExecuteCommand(sql, CommandType.Text, parameters)
        Return filaGuiaAutoaseguramiento.idGuiaAutoaseguramientoControl
    End Function

    '----------------------------------------------------------------------------------
    '   Consulta una fila específica de una guia de autoaseguramiento
    '   de acuerdo a su identificador
    '----------------------------------------------------------------------------------
    Public Function ConsultarFilaGuiaPoridGuia(ByVal idGuia As Integer) As DsGuiaAutoaseguramientoControl _
                                         Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.ConsultarFilaGuiaPoridGuia
        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' SELECT * returns every column of the guide row with the given identity. If no row
        ' matches, the returned table is empty.
        sql = "SELECT * FROM GuiaAutoaseguramientoControl " & _
            "WHERE idGuiaAutoaseguramientoControl= @idGuiaAutoaseguramientoControl "

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsGuiaAutoaseguramientoControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idGuiaAutoaseguramientoControl", idGuia)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblGuiaAutoaseguramientoControl.Merge(ds.Tables(0))

        Return respuesta
    End Function

    '---------------------------------------------------------------------------------------------
    '   Retorna las guias de autoaseguramiento registradas en el estudio actual que no tienen 
    '   respuesta empresa del control.
    '---------------------------------------------------------------------------------------------
    Public Function GenerarGuiasAutoaseguramientoSinResponder(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl _
            Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.GenerarGuiasAutoaseguramientoSinResponder

        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Keeps guide rows of the study's current monitoring (gac.idMonitoreo =
        ' e.idMonitoreoActual), and only for offices whose EstudioOficina row of that same
        ' monitoring has seleccionImprimir = 1. The remaining conditions require the guide's area,
        ' office, threat, threat-area and control to belong to the same study, and the office to
        ' belong to the guide's area. Every join is inner, so a row that fails any link is
        ' dropped. Rows come back grouped by area, then office, threat and control.
        sql = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, " & _
            "a.idAmenaza, a.descripcionAmenaza, c.idControl, c.descripcionControl, " & _
            "o.creadaPorUsuario, gac.idEstudioArea, gac.idEstudioControl " & _
            "FROM GuiaAutoaseguramientoControl gac,Estudio e, EstudioArea ea, AreaOrganizacional ao, EstudioOficina eo, " & _
                     "Oficina o, EstudioAmenaza eam, Amenaza a, EstudioAmenazaArea eaa, EstudioControl ec, " & _
                     "Control c " & _
            "WHERE(e.idEstudio = @idEstudio) " & _
                        "AND e.idMonitoreoActual = gac.idMonitoreo " & _
                        "AND e.idEstudio = ea.idEstudio " & _
                        "AND ea.idEstudioArea = gac.idEstudioArea " & _
                        "AND gac.idArea = ao.idArea " & _
                        "AND e.idEstudio = eo.idEstudio " & _
            "AND e.idMonitoreoActual = eo.idMonitoreoActual " & _
            "AND eo.seleccionImprimir=1 " & _
                        "AND eo.idEstudioOficina = gac.idEstudioOficina " & _
                        "AND gac.idOficina = o.idOficina " & _
                        "AND o.idArea= ao.idArea " & _
                        "AND e.idEstudio = eam.idEstudio " & _
                        "AND eam.idEstudioAmenaza =gac.idEstudioAmenaza " & _
                        "AND gac.idAmenaza = a.idAmenaza " & _
                        "AND gac.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea " & _
                        "AND eaa.idEstudioArea = ea.idEstudioArea " & _
                        "AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza " & _
                        "AND e.idEstudio = ec.idEstudio " & _
                        "AND ec.idEstudioControl = gac.idEstudioControl " & _
                        "AND gac.idControl = c.idControl " & _
            "ORDER BY ao.idArea,  o.idOficina,  a.idAmenaza,c.idControl"

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsGuiaAutoaseguramientoControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        ' idEstudio is the only input. The monitoring is read from Estudio.idMonitoreoActual
        ' inside the SQL, so the result follows whichever monitoring is current when the call
        ' runs.
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblGuiaAutoaseguramientoControl.Merge(ds.Tables(0))

        Return respuesta
    End Function


    '---------------------------------------------------------------------------------------------
    '   Retorna la información referente al cargo supervisor y ejecutor de un control para 
    '   una área específica.
    '---------------------------------------------------------------------------------------------
    Public Function ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl(ByVal idEstudioArea As Integer, ByVal idEstudioControl As Integer) As DsEstudioAreaControl _
    Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.ConsultarCargoSupervisorYEjecutorPorIdEstudioAreaAndIdEstudioControl

        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Reads the positions of one control in one area straight from EstudioAreaControl, with
        ' the same NULL handling as the controls query: a missing executor reads as 0 with an
        ' empty name, and a missing supervisor name stays NULL.
        sql = "SELECT  eac.idCargoSupervisor, c1.nombreCargo as nombreCargoSupervisor, " & _
                                        "ISNULL(eac.idCargoEjecutor, 0) AS idCargoEjecutor, " & _
                                        "ISNULL(c2.nombrecargo, '') as nombreCargoEjecutor  " & _
                                "FROM  EstudioAreaControl eac " & _
                                        "LEFT OUTER JOIN Cargo c1 ON  eac.idCargoSupervisor = c1.idCargo " & _
                                        "LEFT OUTER JOIN Cargo c2 ON  eac.idCargoEjecutor = c2.idCargo " & _
                                "WHERE(eac.idEstudioArea = @idEstudioArea) " & _
                                    "AND eac.idEstudioControl = @idEstudioControl "
        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsEstudioAreaControl
        ' Rows go into TblEstudioAreaControl of DsEstudioAreaControl. If no area-control pair
        ' matches, that table is empty.
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
        parameters(1) = New CmdParameter("@idEstudioControl", idEstudioControl)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblEstudioAreaControl.Merge(ds.Tables(0))

        Return respuesta

    End Function

    '---------------------------------------------------------------------------------------------
    '   Retorna las guias de autoaseguramiento registradas en el estudio actual que tienen 
    '   respuesta empresa del control.
    '---------------------------------------------------------------------------------------------
    Public Function GenerarGuiasAutoaseguramientoDiligenciada(ByVal idEstudio As Integer) As DsGuiaAutoaseguramientoControl _
              Implements AccesoDatos.SistemaGestionRiesgos.IDaoGuiaAutoaseguramientoControl.GenerarGuiasAutoaseguramientoDiligenciada

        'Obtiene la base de datos
        Dim db As IDataBase
        db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        'Arma la sentencia para validar
        Dim sql As String
        ' Applies the same study, current-monitoring, print-selection and same-study conditions as
        ' GenerarGuiasAutoaseguramientoSinResponder. It then inner-joins the company answer, its
        ' DescripcionModificada text and its Respuesta row. An equality against NULL never
        ' matches, so a guide row with no idRespuestaEmpresa is left out. Each remaining row
        ' carries valorRespuesta, the answer text and the comment.
        sql = "SELECT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, " & _
            "a.idAmenaza, a.descripcionAmenaza, c.idControl, c.descripcionControl, o.creadaPorUsuario, re.idRespuestaEmpresa," & _
            "r.valorRespuesta, d.texto, gac.comentario, gac.idEstudioArea, gac.idEstudioControl " & _
            "FROM GuiaAutoaseguramientoControl gac,Estudio e, EstudioArea ea, AreaOrganizacional ao, EstudioOficina eo, " & _
                        "Oficina o, EstudioAmenaza eam, Amenaza a, EstudioAmenazaArea eaa, EstudioControl ec, " & _
                        "Control c, RespuestaEmpresa re, DescripcionModificada d,Respuesta r " & _
            "WHERE(e.idEstudio = @idEstudio) " & _
                        "AND e.idMonitoreoActual = gac.idMonitoreo " & _
                        "AND e.idEstudio = ea.idEstudio " & _
                        "AND ea.idEstudioArea = gac.idEstudioArea " & _
                        "AND gac.idArea = ao.idArea " & _
                        "AND e.idEstudio = eo.idEstudio " & _
            "AND e.idMonitoreoActual = eo.idMonitoreoActual " & _
            "AND eo.seleccionImprimir=1 " & _
                        "AND eo.idEstudioOficina = gac.idEstudioOficina " & _
                        "AND gac.idOficina = o.idOficina " & _
                        "AND o.idArea= ao.idArea " & _
                        "AND e.idEstudio = eam.idEstudio " & _
                        "AND eam.idEstudioAmenaza =gac.idEstudioAmenaza " & _
                        "AND gac.idAmenaza = a.idAmenaza " & _
                        "AND gac.idEstudioAmenazaArea = eaa.idEstudioAmenazaArea " & _
                        "AND eaa.idEstudioArea = ea.idEstudioArea " & _
                        "AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza " & _
                        "AND e.idEstudio = ec.idEstudio " & _
                        "AND ec.idEstudioControl = gac.idEstudioControl " & _
                        "AND gac.idControl = c.idControl " & _
                        "AND gac.idRespuestaEmpresa= re.idRespuestaEmpresa " & _
            "AND re.idDescripcion = d.idDescripcion " & _
            "AND re.idRespuesta = r.idRespuesta " & _
            "ORDER BY ao.idArea,  o.idOficina,  a.idAmenaza,c.idControl"

        'Instancia la respuesta a la consulta de SQL
        Dim respuesta As New DsGuiaAutoaseguramientoControl
        Dim ds As New DataSet

        'Arma los parámetros de búsqueda
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        'Ejecuta la consulta
        db.ExecuteQuery(ds, sql, CommandType.Text, parameters)

        'Copia el resultado al dataSet de la respuesta
        respuesta.TblGuiaAutoaseguramientoControl.Merge(ds.Tables(0))

        Return respuesta
    End Function

End Class
End Namespace
