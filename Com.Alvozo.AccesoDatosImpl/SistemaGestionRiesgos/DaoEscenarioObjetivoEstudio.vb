' Reads and maintains the EscenarioObjetivoEstudio table, which records which escenario-objective
' pairing is included in which estudio-escenario, and answers several report queries about
' studies. Most methods get an IDataBase from LocalizadorAccesoDatos on each call, build
' parameterized SQL text and run it. Results are either merged from the first result table into a
' typed dataset (DsEscenarioObjetivo, DsEscenarioObjetivoEstudio, DsControl) or returned as the
' raw DataSet. The insert and delete methods instead use the IDataBase the caller passes in, so
' several of them can run on a connection the caller controls. The class has no fields, so no
' state carries over between calls and they need no set order.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Each query method is self-contained: it obtains its own database service, fills a scratch
    ''' DataSet and hands back a new result object, so callers own every dataset they receive.
    ''' </summary>
    Public Class DaoEscenarioObjetivoEstudio
        Implements IDaoEscenarioObjetivoEstudio

        ''' <summary>Método que permite consultar las relaciones entre escenarios objetivos y no estudioescenario</summary>
        ''' <date>03-07-2009</date>
        ''' <param name="idEscenario">Identificador del escenario</param>
        ''' <param name="idEstudioEscenario">Identificador del estudioescenario</param>
        ''' <returns>Datos del escenario con los objetivos que no están relacionados con el estudioescenario dado</returns>
        Public Function ConsultarRelacionEscenarioObjetivoYNoEstudio(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivo Implements IDaoEscenarioObjetivoEstudio.ConsultarRelacionEscenarioObjetivoYNoEstudio
            ' The service is looked up again on every call rather than kept in a field.
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Returns the objectives linked to the escenario that are not yet linked to the given
            ' estudio-escenario. For example, if escenario 5 has objectives 1, 2 and 3 and
            ' estudio-escenario 9 already holds a link for objective 2's EscenarioObjetivo row,
            ' rows for 1 and 3 come back, ordered by idObjetivo. If no EstudioEscenario row has
            ' the given id, the subquery never matches and every objective of the escenario is
            ' returned.
            Dim sql As String = "SELECT o.idObjetivo, " & _
            "o.descripcionObjetivo,eo.idEscenarioObjetivo, eo.idEscenario " & _
            "FROM ObjetivoControl o,EscenarioObjetivo eo " & _
            "WHERE eo.idEscenario = @idEscenario AND eo.idObjetivo = o.idObjetivo " & _
            "AND NOT EXISTS (SELECT 1 FROM EscenarioObjetivoEstudio eoe, " & _
            "EstudioEscenario ee WHERE eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND " & _
            "eoe.idEstudioEscenario = ee.idEstudioEscenario AND " & _
            "ee.idEstudioEscenario = @idEstudioEscenario ) " & _
            "ORDER BY o.idObjetivo "
            Dim ds As New DsEscenarioObjetivo
            ' Scratch DataSet that ExecuteQuery fills; only its first table is used below.
            Dim dst As New DataSet()
            ' In VB the array bound is the upper index, so args(1) holds two parameters, index 0
            ' and 1; each name must match a placeholder in the SQL text.
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEscenario", idEscenario)
            args(1) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(dst, sql, System.Data.CommandType.Text, args)
            ' Merge copies the rows into the typed table, matching columns by name, so the SELECT
            ' column names must line up with TblEscenarioObjetivo's columns.
            ds.TblEscenarioObjetivo.Merge(dst.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Método que permite consultar los objetivos de un estudioescenario dado
        ''' </summary>
        ''' <date>07-07-2009</date>
        ''' <param name="idEstudioEscenario">Identificador del estudioescenario</param>
        ''' <returns>Objetivos del estudioescenario</returns>
        Public Function ConsultarObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio Implements IDaoEscenarioObjetivoEstudio.ConsultarObjetivosPorIdEstudioEscenario
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' ISNULL turns a missing idProteccionEmpresa into 0, so a link with no protection
            ' assigned yet through AsignarPEAndRRToObjetivoControl still appears, with 0 in that
            ' column. The inner joins drop links whose EscenarioObjetivo or ObjetivoControl row
            ' cannot be found.
            Dim sql As String = "SELECT o.idObjetivo, " & _
            "o.descripcionObjetivo,eo.idEscenarioObjetivo,eoe.idEscenarioObjetivoEstudio, ISNULL(eoe.idProteccionEmpresa,0) as idProteccionEmpresa " & _
            "FROM ObjetivoControl o, EscenarioObjetivoEstudio eoe,EscenarioObjetivo eo " & _
            "WHERE eoe.idEstudioEscenario = @idEstudioEscenario  AND " & _
            "eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND eo.idObjetivo = o.idObjetivo " & _
            "ORDER BY o.idObjetivo "
            Dim ds As New DsEscenarioObjetivoEstudio
            Dim dst As New DataSet()
            ' A bound of 0 gives a single-element parameter array.
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(dst, sql, System.Data.CommandType.Text, args)
            ' Same merge-by-column-name rule as the other typed queries; the idProteccionEmpresa
            ' alias must match the typed column.
            ds.TblEscenarioObjetivoEstudio.Merge(dst.Tables(0))
            Return ds
        End Function

        ''' <summary>Método que permite insertar la relación entre objetivo y estudio escenario</summary>
        ''' <date>07-07-2009</date>
        ''' <param name="fila">Fila con los datos a insertar en la relación entre objetivo y estudio escenario</param>
        ''' <param name="db">Conexión a la base de datos</param>
        ''' <returns>Identificador de la relación insertada</returns>
        Public Function InsertarRelacionEscenarioObjetivoEstudio(ByVal fila As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow, ByVal db As IDataBase) As Integer Implements IDaoEscenarioObjetivoEstudio.InsertarRelacionEscenarioObjetivoEstudio
            ' Runs on the caller's IDataBase, so the insert shares that connection with whatever
            ' else the caller does on it.
            Dim idEscenarioObjetivoEstudio As Integer
            ' The INSERT and SELECT SCOPE_IDENTITY() go in one batch, so the identity read is the
            ' one generated by this insert in the same scope. idProteccionEmpresa is not written
            ' here and is left to the database default until a protection is assigned.
            Dim sql As String = "INSERT INTO EscenarioObjetivoEstudio (idEstudioEscenario, " & _
            "idEscenarioObjetivo) VALUES(@idEstudioEscenario, @idEscenarioObjetivo); " & _
            "SELECT SCOPE_IDENTITY(); "
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudioEscenario", fila.idEstudioEscenario)
            args(1) = New CmdParameter("@idEscenarioObjetivo", fila.idEscenarioObjetivo)
            ' ExecuteScalar returns the first column of the first row, the new identity, which VB
            ' converts to Integer on assignment.
            idEscenarioObjetivoEstudio = db.ExecuteScalar(sql, System.Data.CommandType.Text, args)
            ' The new key is written back into the caller's row as well as returned, so the row
            ' can later be passed to EliminarRelacionEscenarioObjetivoEstudio.
            fila.idEscenarioObjetivoEstudio = idEscenarioObjetivoEstudio
            Return idEscenarioObjetivoEstudio
        End Function

        ''' <summary>Método que permite eliminar la relación entre objetivo y estudio escenario</summary>
        ''' <date>07-07-2009</date>
        ''' <param name="fila">Fila con los datos a eliminar en la relación entre objetivo y estudio escenario</param>
        ''' <param name="db">Conexión a la base de datos</param>
        Public Sub EliminarRelacionEscenarioObjetivoEstudio(ByVal fila As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow, ByVal db As IDataBase) Implements IDaoEscenarioObjetivoEstudio.EliminarRelacionEscenarioObjetivoEstudio
            ' Deletes by key alone; fila.idEscenarioObjetivoEstudio must already hold the stored
            ' id, for example from the insert above or from a query. If no row matches, nothing is
            ' deleted and this code raises no error.
            Dim sql As String = "DELETE FROM EscenarioObjetivoEstudio WHERE idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio"
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEscenarioObjetivoEstudio", fila.idEscenarioObjetivoEstudio)
            db.ExecuteCommand(sql, System.Data.CommandType.Text, args)
        End Sub

        ''' <summary>Método que permite contar las veces que está en una relación EstudioEscenario con objetivo vivo en el estudio.</summary>
        ''' <date>22-06-2009</date>
        ''' <param name="id">Identificador del EstudioEscenario a contar</param>
        ''' <returns>Número de repeticiones del EstudioEscenario</returns>
        Public Function ContarEstudioEscenarioEnEscenarioObjetivoEstudio(ByVal id As Integer) As Integer Implements IDaoEscenarioObjetivoEstudio.ContarEstudioEscenarioEnEscenarioObjetivoEstudio
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Counts link rows for one estudio-escenario across all its objectives; 0 means the
            ' estudio-escenario has no objectives linked.
            Dim sql As String = "SELECT COUNT(*) FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario = @idEstudioEscenario"
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudioEscenario", id)
            ' The COUNT result arrives as an object from ExecuteScalar and is converted to Integer
            ' on assignment.
            Dim numRepeticiones As Integer = db.ExecuteScalar(sql, CommandType.Text, args)
            Return numRepeticiones
        End Function

        ''' <summary>Método que permite consultar un escenarioobjetivoestudio por su identificador</summary>
        ''' <param name="idEscenarioObjetivoEstudio">Identificador del escenarioobjetivoestudio</param>
        ''' <returns>Datos del escenarioobjetivoestudio consultado</returns>
        Public Function ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio Implements IDaoEscenarioObjetivoEstudio.ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            ' Loads one link by its id together with its estudio, escenario and objective data.
            ' The inner joins mean an empty table comes back if the id is unknown or any of the
            ' joined rows is missing.
            Dim sql As String = "SELECT eoe.idEscenarioObjetivoEstudio,eoe.idEstudioEscenario,ee.idEstudio, ee.idEscenario,eoe.idEscenarioObjetivo, o.idObjetivo, o.descripcionObjetivo FROM EscenarioObjetivoEstudio eoe, EstudioEscenario ee,EscenarioObjetivo eo,ObjetivoControl o WHERE eoe.idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio AND eoe.idEstudioEscenario = ee.idEstudioEscenario AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND eo.idObjetivo = o.idObjetivo"
            Dim ds As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
            Dim dst As New DataSet()
            Dim args(0) As Com.Alvozo.AccesoDatos.CmdParameter
            args(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)
            db.ExecuteQuery(dst, sql, System.Data.CommandType.Text, args)

            ' The typed table receives extra context columns (idEstudio, idEscenario,
            ' descripcionObjetivo) beside the link's own fields, matched by name.
            ds.TblEscenarioObjetivoEstudio.Merge(dst.Tables(0))
            Return ds
        End Function

        ''' <summary>Método que permite contar las veces que está en una relación EscenarioObjetivoEstudio con objetivo vivo en el estudio.</summary>
        ''' <date>22-06-2009</date>
        ''' <param name="idEscenarioObjetivo">Identificador del EscenarioObjetivo a contar</param>
        ''' <returns>Número de repeticiones del EscenarioObjetivo</returns>
        Public Function ContarEscenarioObjetivoEnEscenarioObjetivoEstudio(ByVal idEscenarioObjetivo As Integer) As Integer Implements IDaoEscenarioObjetivoEstudio.ContarEscenarioObjetivoEnEscenarioObjetivoEstudio
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Counts links for one EscenarioObjetivo across every estudio-escenario, not just one
            ' study; a result above 0 means that escenario-objective pairing is in use somewhere.
            Dim sql As String = "SELECT COUNT(*) FROM EscenarioObjetivoEstudio WHERE idEscenarioObjetivo = @idEscenarioObjetivo"
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEscenarioObjetivo", idEscenarioObjetivo)
            Dim numRepeticiones As Integer = db.ExecuteScalar(sql, CommandType.Text, args)
            Return numRepeticiones
        End Function

        ''' <summary>Método que retorna los objetivos relacionados con un estudioescenario, su protecciones existentes y riesgo residual(si los tienes)</summary>
        ''' <date>22-07-2009</date>
        ''' <param name="idEstudioEscenario">Identificador del estudioescenario</param>
        ''' <returns>Dataset con la información requerida</returns>
        Public Function ConsultarPEyRRDeObjetivosAsociadosAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio Implements IDaoEscenarioObjetivoEstudio.ConsultarPEyRRDeObjetivosAsociadosAIdEstudioEscenario
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            ' DescripcionModificada is joined twice: dm gives the text for the existing protection
            ' (idDescripcionPE) and dm1 the residual-risk text (idDescripcionRR), while colorNivel
            ' comes from the protection's NivelRiesgo. Because every join is inner, a link with no
            ' idProteccionEmpresa is left out here even though
            ' ConsultarObjetivosPorIdEstudioEscenario reports it with 0. For example, an
            ' estudio-escenario with three links, two of them assigned a protection, yields two
            ' rows. There is no ORDER BY, so row order depends on the database.
            Dim sql As String = "SELECT o.idObjetivo, o.descripcionObjetivo,eo.idEscenarioObjetivo,eoe.idEscenarioObjetivoEstudio, " & _
            "p.valorProteccion, dm.texto as proteccionExistente,dm1.texto as riesgoResidual, n.colorNivel " & _
            "FROM ObjetivoControl o, EscenarioObjetivoEstudio eoe,EscenarioObjetivo eo, ProtExistenteRiesgoResidualEmpresa pe, " & _
            "DescripcionModificada dm, DescripcionModificada dm1,ProtExistenteRiesgoResidual p, NivelRiesgo n " & _
            "WHERE(eoe.idEstudioEscenario = @idEstudioEscenario) AND " & _
            "eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND eo.idObjetivo = o.idObjetivo AND " & _
            "eoe.idProteccionEmpresa=pe.idProteccionEmpresa AND pe.idProteccion = p.idProteccion AND " & _
            "pe.idDescripcionPE = dm.idDescripcion AND  pe.idDescripcionRR = dm1.idDescripcion AND p.idNivel = n.idNivel"
            Dim ds As New Com.Alvozo.LogicaNegocio.DsEscenarioObjetivoEstudio
            Dim dst As New DataSet()
            Dim args(0) As Com.Alvozo.AccesoDatos.CmdParameter
            args(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(dst, sql, System.Data.CommandType.Text, args)

            ' The protection, description and color columns are merged into
            ' TblEscenarioObjetivoEstudio by name along with the link keys.
            ds.TblEscenarioObjetivoEstudio.Merge(dst.Tables(0))
            Return ds
        End Function

        ''' <summary>Método que asigna una protección de empresa a la relación Escenario-Objetivo-Estudio</summary>
        ''' <param name="idEscenarioObjetivoEstudio">Identificadorddel objeto objetivo-estudio-escenario</param>
        ''' <param name="idProteccionEmpresa">Identificadorddela protección de la empresa a actualizar en objetivo-estudio-escenario</param>
        Public Sub AsignarPEAndRRToObjetivoControl(ByVal idEscenarioObjetivoEstudio As Integer, ByVal idProteccionEmpresa As Integer) Implements IDaoEscenarioObjetivoEstudio.AsignarPEAndRRToObjetivoControl
            Dim db As Com.Alvozo.AccesoDatos.IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
            ' Overwrites any protection already on the link. Afterwards
            ' ConsultarObjetivosPorIdEstudioEscenario shows the new id instead of 0, and the link
            ' starts to appear in ConsultarPEyRRDeObjetivosAsociadosAIdEstudioEscenario.
            Dim sql As String = "UPDATE EscenarioObjetivoEstudio " & _
            "SET idProteccionEmpresa = @idProteccionEmpresa " & _
            "WHERE idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio"
            Dim filas As Integer
            Dim args(1) As Com.Alvozo.AccesoDatos.CmdParameter
            args(0) = New Com.Alvozo.AccesoDatos.CmdParameter("@idProteccionEmpresa", idProteccionEmpresa)
            args(1) = New Com.Alvozo.AccesoDatos.CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)
            ' The statement is sent through ExecuteScalar, which runs the UPDATE; an unknown
            ' idEscenarioObjetivoEstudio simply changes no rows.
            filas = db.ExecuteScalar(sql, CommandType.Text, args)
        End Sub

        ''' <summary>Método que permite cargar a partir de una relación Escenario-Objetivo-Estudio con Control los datos de los controles utilizados para 
        ''' contrarrestar a las amenazas relacionados con más de un objetivo o más de una vez con un mismo objetivo.</summary>
        ''' <date>27-06-2009</date>
        ''' <param name="idEscenarioObjetivoEstudio">Identificador de la relación Escenario-Objetivo-Estudio</param>
        ''' <returns>Datos de los controles utilizados para contrarrestar una amenaza relacionada con más de un objetivo o con más
        '''  de una vez a un mismo objetivo existentes para una relación Escenario - Objetivo - Estudio existentes</returns>
        Public Function ConsultarControlesRelacionadosConObjetivos(ByVal idEscenarioObjetivoEstudio As Integer) As DsControl Implements IDaoEscenarioObjetivoEstudio.ConsultarControlesRelacionadosConObjetivos
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Follows the path link to EstudioAmenazaObjetivo (threats tied to this link), then
            ' EstudioEscenarioAmenazaControl (controls set for each threat-escenario), then
            ' Control. The EstudioAmenazaEscenario join keeps only threat-escenario rows belonging
            ' to the link's own estudio-escenario. DISTINCT collapses a control reached through
            ' several threats: a control 4 attached to two threats of the same objective yields
            ' one row.
            Dim sql As String = "SELECT DISTINCT c.idControl, c.descripcionControl,eeo.idEstudioEscenario " & _
             "FROM Control c,EstudioAmenazaObjetivo eao,EstudioEscenarioAmenazaControl eeac, " & _
             "EscenarioObjetivoEstudio eeo, EstudioAmenazaEscenario eae " & _
             "WHERE(eao.idEscenarioObjetivoEstudio = @idEscenarioObjetivoEstudio) AND " & _
             "eao.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario AND " & _
             "eeac.idControl = c.idControl AND " & _
             "eeo.idEscenarioObjetivoEstudio = eao.idEscenarioObjetivoEstudio AND " & _
             "eeo.idEstudioEscenario = eae.idEstudioEscenario AND " & _
             "eae.idEstudioAmenazaEscenario = eao.idEstudioAmenazaEscenario " & _
             "ORDER BY c.idControl "
            Dim ds As New DsControl
            Dim dst As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEscenarioObjetivoEstudio", idEscenarioObjetivoEstudio)
            db.ExecuteQuery(dst, sql, System.Data.CommandType.Text, args)

            ' The rows go into TblControl, so idEstudioEscenario must exist there by name or be
            ' accepted by the merge.
            ds.TblControl.Merge(dst.Tables(0))
            Return ds
        End Function

        ''' <summary>Método que extrae los escenarios existentes en un estudio y los objetivos relacionados con estos</summary>
        ''' <param name="idEstudio">Número del estudio</param>
        ''' <returns>DataSet con la información de la consulta</returns>
        ''' <date>27-07-2009</date>
        Public Function ReporteEscenarioObjetivo(ByVal idEstudio As Integer) As DataSet Implements IDaoEscenarioObjetivoEstudio.ReporteEscenarioObjetivo
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' One row per link among all estudio-escenarios of the study, with escenario and
            ' objective descriptions. There is no DISTINCT and no ORDER BY, so an objective linked
            ' in two estudio-escenarios of the same escenario appears twice, and order is left to
            ' the database.
            Dim sql As String = "SELECT Escenario.idEscenario, Escenario.descripcionEscenario, ObjetivoControl.idObjetivo, ObjetivoControl.descripcionObjetivo " & _
                                   "FROM EscenarioObjetivo " & _
                                   "INNER JOIN EscenarioObjetivoEstudio ON EscenarioObjetivo.idEscenarioObjetivo = EscenarioObjetivoEstudio.idEscenarioObjetivo " & _
                                   "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EscenarioObjetivoEstudio.idEstudioEscenario " & _
                                   "INNER JOIN Escenario ON Escenario.idEscenario = EstudioEscenario.idEscenario " & _
                                   "INNER JOIN ObjetivoControl ON ObjetivoControl.idObjetivo = EscenarioObjetivo.idObjetivo " & _
                                   "WHERE EstudioEscenario.idEstudio = @idEstudio"
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            Dim ds As New DataSet
            ' The untyped DataSet filled by ExecuteQuery is returned as is; callers read its first
            ' table.
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function

        ''' <summary>Cosulta el numero de objtivos de un escenarios y los controles relacionados a cada objetivo</summary>
        ''' <param name="IdEmpresa">Identificador de la empresa</param>
        ''' <param name="IdEstudio">Identificador del estudio</param>
        Public Function ReporteEscenariosObjetivosControl(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As System.Data.DataSet Implements IDaoEscenarioObjetivoEstudio.ReporteEscenariosObjetivosControl
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' ObjetivoControl is restricted only by idEmpresa and is not joined to the escenario,
            ' so each objective of the company is paired with each escenario that has at least one
            ' threat marked seleccion = 1 in this study. DISTINCT removes repeats caused by
            ' several threats. For example, two qualifying escenarios and three company objectives
            ' give six rows, ordered by escenario then objective.
            Dim sql As String = "SELECT DISTINCT e.idEscenario,e.descripcionEscenario,oc.idObjetivo,oc.descripcionObjetivo " & _
            "FROM EstudioEscenario ee,Escenario e, ObjetivoControl oc, EstudioAmenazaEscenario eae, EstudioAmenaza ea " & _
            "WHERE(ee.idEstudio = @idEstudio) AND  oc.idEmpresa = @idEmpresa AND " & _
            "e.idEscenario = ee.idEscenario AND ee.idEstudioEscenario = eae.idEstudioEscenario AND " & _
            "eae.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.seleccion= 1 AND ea.idEstudio= ee.idEstudio " & _
            "ORDER BY e.idEscenario, oc.idObjetivo "

            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", IdEstudio)
            args(1) = New CmdParameter("@idEmpresa", IdEmpresa)
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function


        ''' <summary>
        ''' Per escenario of the study, counts how many distinct EscenarioObjetivo links it has in
        ''' the study. Escenarios with no links are absent because of the inner joins.
        ''' </summary>
        Public Function ReporteEstadisticaObjetivosControlEscenario(ByVal IdEstudio As Integer) As System.Data.DataSet Implements IDaoEscenarioObjetivoEstudio.ReporteEstadisticaObjetivosControlEscenario
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Porcentaje is returned as 0.0 on every row; this query does not compute it. For
            ' example, an escenario whose estudio-escenario links objectives 1 and 3 gets
            ' TotalObjetivos 2.
            Dim sql As String = "SELECT e.idEscenario,e.descripcionEscenario,COUNT(DISTINCT idEscenarioObjetivo) TotalObjetivos, 0.0 " &
            "As Porcentaje FROM EscenarioObjetivoEstudio eoe,EstudioEscenario ee,Escenario e WHERE ee.idEstudio = @idEstudio  AND " &
            "eoe.idEstudioEscenario = ee.idEstudioEscenario AND e.idEscenario = ee.idEscenario " &
            "GROUP BY e.idEscenario,e.descripcionEscenario  "
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function

        ''' <summary>
        ''' Lists threats selected in the study (seleccion = 1) whose threat-escenario row has no
        ''' objective attached through any link of the same study. idEstudioEscenario arrives as
        ''' text so that an empty string can mean every estudio-escenario of the study.
        ''' </summary>
        Public Function AmenazaSinControlObjetivo(ByVal idEstudio As Integer, ByVal idEstudioEscenario As String) As System.Data.DataSet Implements IDaoEscenarioObjetivoEstudio.AmenazaSinControlObjetivo
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' IsNull(@idEstudioEscenario, eae.idEstudioEscenario) compares the column with itself
            ' when the parameter is null, which turns the filter off. The NOT EXISTS subquery
            ' removes a threat-escenario row as soon as one EstudioAmenazaObjetivo row points to
            ' it with a link from this study.
            Dim sql As String = "SELECT DISTINCT a.idAmenaza, " & _
             "a.descripcionAmenaza, ee.idEscenario, eae.idEstudioEscenario " & _
             "FROM Amenaza a, EstudioAmenaza ea, " & _
              "EstudioAmenazaEscenario eae, " & _
              "EstudioEscenario ee  " & _
              "WHERE " & _
              "eae.idEstudioEscenario = IsNull(@idEstudioEscenario, eae.idEstudioEscenario) " & _
              "AND ea.idEstudio = @idEstudio " & _
              "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
              "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
              "AND ea.idAmenaza = a.idAmenaza AND " & _
              "ea.seleccion = 1 " & _
              "AND NOT EXISTS " & _
              "(SELECT 1 " & _
              "FROM EstudioAmenazaObjetivo eao WHERE " & _
              "eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND " & _
              "eao.idEscenarioObjetivoEstudio IN " & _
              "(SELECT idEscenarioObjetivoEstudio " & _
              "FROM EscenarioObjetivoEstudio " & _
              "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EscenarioObjetivoEstudio.idEstudioEscenario " & _
              "WHERE EstudioEscenario.idEstudio = @idEstudio" & _
              "))"
            Dim ds As New DataSet
            Dim args(1) As CmdParameter
            ' IIf evaluates both branches and picks one: an empty string becomes DBNull, so the
            ' filter is skipped, and any other text, for example "12", is sent as given and limits
            ' the rows to estudio-escenario 12.
            args(0) = New CmdParameter("@idEstudioEscenario", IIf(idEstudioEscenario = "", DBNull.Value, idEstudioEscenario))
            args(1) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function

        ''' <summary>
        ''' Returns every column of the link and its EstudioEscenario for links of the study that no
        ''' EstudioAmenazaObjetivo row references at all, meaning objectives with no threat
        ''' attached.
        ''' </summary>
        Public Function ControlSinAmenazaObjetivo(ByVal idEstudio As Integer) As System.Data.DataSet Implements IDaoEscenarioObjetivoEstudio.ControlSinAmenazaObjetivo
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The NOT IN subquery reads all of EstudioAmenazaObjetivo, not only rows of this
            ' study; the study is filtered through EstudioEscenario.idEstudio.
            Dim sql As String = "SELECT * FROM EscenarioObjetivoEstudio " & _
                                        "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EscenarioObjetivoEstudio.idEstudioEscenario " & _
                                        "WHERE EstudioEscenario.idEstudio = @idEstudio AND EscenarioObjetivoEstudio.idEscenarioObjetivoEstudio " & _
                                        "NOT IN (" & _
                                                "SELECT idEscenarioObjetivoEstudio FROM EstudioAmenazaObjetivo" & _
                                        ")"
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function

        ''' <summary>
        ''' Same query as ControlSinAmenazaObjetivo with IN instead of NOT IN: the links of the
        ''' study that at least one EstudioAmenazaObjetivo row references, returned with every
        ''' column of both joined tables.
        ''' </summary>
        Public Function ControlConAmenazaObjetivo(ByVal idEstudio As Integer) As System.Data.DataSet Implements IDaoEscenarioObjetivoEstudio.ControlConAmenazaObjetivo
            Dim db As IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM EscenarioObjetivoEstudio " & _
                                        "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EscenarioObjetivoEstudio.idEstudioEscenario " & _
                                        "WHERE EstudioEscenario.idEstudio = @idEstudio AND EscenarioObjetivoEstudio.idEscenarioObjetivoEstudio " & _
                                        "IN (" & _
                                                "SELECT idEscenarioObjetivoEstudio FROM EstudioAmenazaObjetivo" & _
                                        ")"
            Dim ds As New DataSet
            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, args)
            Return ds
        End Function
    End Class
End Namespace
