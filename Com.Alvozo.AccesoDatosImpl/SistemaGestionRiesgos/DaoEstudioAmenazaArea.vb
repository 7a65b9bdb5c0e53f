' Reads and writes the links between a study's threats and its organizational areas (table
' EstudioAmenazaArea), and runs the area-level risk queries and reports built on those links, all
' as parameterized SQL text sent through an IDataBase. Methods with no IDataBase argument get one
' from LocalizadorAccesoDatos; the delete, insert, risk update and pair count use the one the
' caller passes. Most queries fill a scratch DataSet and merge its first table into a new typed
' DsEstudioAmenazaArea or DsRangoPerdidaAmenazas, while report methods return the filled untyped
' DataSet as it comes. The monitoring and compliance-audit variants share one typed row layout:
' audit columns are aliased to the monitoring column names on read and mapped back to the audit
' columns on write.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' The class has no fields. Each method builds its own SQL string and CmdParameter array, so
    ''' calls share nothing through the instance.
    ''' </summary>
    Public Class DaoEstudioAmenazaArea
        Implements IDaoEstudioAmenazaArea

        ''' <summary>
        ''' Servicio de acceso a datos
        ''' </summary>
        ''' <remarks></remarks>
        Public Function ConsultarAreasAmenaza _
        (ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) _
        As DsEstudioAmenazaArea _
        Implements IDaoEstudioAmenazaArea.ConsultarAreasAmenaza

            ' Lists the areas of study idEstudio, each paired with its link to threat
            ' idEstudioAmenaza when one exists, so a caller can tell which areas are already
            ' linked to that threat.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultar As String
            ' The LEFT OUTER JOIN binds only to EstudioArea ea, so its ON clause may use ea and
            ' eaa, and AreaOrganizacional is joined through the WHERE clause. Filtering on
            ' idEstudioAmenaza inside ON, not in WHERE, keeps the unlinked areas. For example, if
            ' study 5 has areas 1 and 2 and only area 2 is linked, area 1 still returns a row, and
            ' ISNULL gives it idEstudioAmenazaArea 0 in place of null.
            SqlConsultar = "SELECT a.idArea, a.nombreArea, ea.idEstudioArea, " + _
                  "ISNULL(eaa.idEstudioAmenazaArea,0) AS idEstudioAmenazaArea " + _
                  "FROM AreaOrganizacional a, EstudioArea ea " + _
                  "LEFT OUTER JOIN EstudioAmenazaArea eaa ON " + _
                  "eaa.idEstudioArea = ea.idEstudioArea AND " + _
                  "eaa.idEstudioAmenaza=@idEstudioAmenaza " + _
                  "WHERE ea.idEstudio = @idEstudio AND " + _
                  " ea.idArea = a.idArea  ORDER BY a.idArea"


            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            args(1) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            ' ExecuteQuery fills dsTmp. Tables(0) then needs at least one table in dsTmp, and
            ' indexing an empty table collection throws.
            db.ExecuteQuery(dsTmp, SqlConsultar, CommandType.Text, args)
            ' DataTable.Merge matches columns by name and adds columns it does not find, so the
            ' SQL aliases must equal the typed column names for values to land in the expected
            ' columns of TblEstudioAmenazaArea.
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function


        ''' <summary>
        ''' Servicio de acceso a dato
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub EliminarEstudioAmenazaArea _
        (ByVal id As Integer, _
         ByVal db As IDataBase) _
        Implements IDaoEstudioAmenazaArea.EliminarEstudioAmenazaArea

            ' Deletes a single link by its key through the caller's IDataBase. An id with no row
            ' matches nothing and raises no error here.
            Dim SqlEliminar As String
            SqlEliminar = "DELETE FROM EstudioAmenazaArea " + _
                          "WHERE idEstudioAmenazaArea = @idEstudioAmenazaArea"

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudioAmenazaArea", id)
            db.ExecuteCommand(SqlEliminar, CommandType.Text, args)

        End Sub

        ''' <summary>
        ''' Servicio de acceso a datos
        ''' </summary>
        ''' <param name="estudioAmenazaArea"></param>
        ''' <param name="db"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function InsertarEstudioAmenazaArea _
        (ByVal estudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, _
         ByVal db As IDataBase) As Integer _
         Implements IDaoEstudioAmenazaArea.InsertarEstudioAmenazaArea

            ' Inserts a link built only from the row's idEstudioAmenaza and idEstudioArea. Nothing
            ' here checks whether the pair already exists; ContarAreaEnEstudioAmenazaArea returns
            ' that count for the same row.
            Dim SqlInsertar As String
            Dim nuevoId As Integer

            'se construye sentencia SQL de insercion
            SqlInsertar = "INSERT INTO EstudioAmenazaArea (" + _
            "	idEstudioAmenaza," + _
            "	idEstudioArea" + _
            ") VALUES(" + _
            "	@idEstudioAmenaza," + _
            "	@idEstudioArea" + _
            "); SELECT SCOPE_IDENTITY(); "

            'se construyen los parametros
            Dim args(1) As CmdParameter
            ' The batch ends with SELECT SCOPE_IDENTITY(), which returns the identity created by
            ' this INSERT in the same scope. ExecuteScalar therefore yields the new key, and CInt
            ' converts that numeric value to Integer. The key is then written back into the row,
            ' so the caller's DataRow and the return value agree.
            args(0) = New CmdParameter("@idEstudioAmenaza", estudioAmenazaArea.idEstudioAmenaza)
            args(1) = New CmdParameter("@idEstudioArea", estudioAmenazaArea.idEstudioArea)

            'se ejecuta el comando y se obtiene el id del registro creado
            nuevoId = CInt(db.ExecuteScalar(SqlInsertar, CommandType.Text, args))

            'se actualiza en entidad el id generado
            estudioAmenazaArea.idEstudioAmenazaArea = nuevoId

            'se retorna el identificador del registro insertado
            Return nuevoId
        End Function

        ''' <summary>
        ''' Servicio de acceso a datos
        ''' </summary>
        ''' <param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarRiesgoInherentePorAreaOrganizacional(ByVal idEstudio As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarRiesgoInherentePorAreaOrganizacional
            ' Builds one summary row per area of study idEstudio that has at least one linked
            ' threat. Areas with no links drop out because every join is an inner join.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazas As String
            ' CONVERT to float comes before AVG because AVG over an integer column truncates. For
            ' risk values 3, 4 and 4, an integer AVG gives 3, while the float average 3.667 rounds
            ' to 4. TotalAmenazas uses COUNT DISTINCT on idAmenaza, so the same threat reached
            ' through more than one row is counted once.
            sqlConsultarAmenazas = "SELECT ao.idArea, ao.nombreArea, " +
                                   "earea.idEstudio, " +
                                   "COUNT(DISTINCT eam.idAmenaza) AS TotalAmenazas, " +
                                   "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RInherente " +
                                   "FROM EstudioAmenazaArea eaa,AreaOrganizacional ao, " +
                                   "EstudioArea earea, EstudioAmenaza eam, " +
                                   "RiesgoInherente ri " +
                                   "WHERE earea.idEstudio = @idEstudio " +
                                   "AND eam.idRiesgoInherente = ri.idRiesgo " +
                                   "AND ao.idArea = earea.idArea " +
                                   "AND earea.idEstudioArea = eaa.idEstudioArea " +
                                   "AND eam.idEstudioAmenaza = eaa.idEstudioAmenaza " +
                                   "GROUP BY ao.idArea, ao.nombreArea, earea.idEstudio"


            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argsAmenazas(0) As CmdParameter
            argsAmenazas(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazas, CommandType.Text, argsAmenazas)
            ' The result lands in TblEstudioAmenazaArea under the aliases TotalAmenazas and
            ' RInherente. Callers read those names, not the link columns, which are not selected
            ' here.
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function


        ''' <summary>
        ''' consultar DatosGenerales del area
        ''' </summary>
        ''' <param name="idEstudio"></param>
        ''' <param name="idArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarDatosArea

            ' Returns the general data of one area in one study: its name, the count of distinct
            ' linked threats, the area's own inherent risk value and that risk's descriptive text.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultaAreaRiesgo As String
            ' The risk comes from earea.idRiesgo, the value ActualizarRiesgoInherenteEstudioArea
            ' writes. An area whose EstudioArea row has no matching risk, level or description
            ' therefore returns no row. The result has one row for each distinct combination of
            ' the GROUP BY columns, including eam.idEmpresa, and TotalAmenazas counts distinct
            ' threats inside each of those groups.
            sqlConsultaAreaRiesgo = "SELECT ao.idArea, ao.nombreArea, eam.idEmpresa, " +
                         "COUNT(DISTINCT eam.idAmenaza) AS TotalAmenazas, " +
                         "ri.valorRiesgoInherente as RiesgoInherente, " +
                         "dm.texto as significadoRiesgo " +
                         "From EstudioAmenazaArea eaa," +
                         "AreaOrganizacional ao, EstudioArea earea, EstudioAmenaza eam, " +
                         "RiesgoInherente ri, RiesgoInherenteEmpresa rie, " +
                         "NivelRiesgo nr, DescripcionModificada dm " +
                         "WHERE earea.idEstudio = @idEstudio AND earea.idArea = @idArea AND " +
                         "ao.idArea = earea.idArea AND " +
                         "eaa.idEstudioArea = earea.idEstudioArea AND " +
                         "eam.idEstudioAmenaza = eaa.idEstudioAmenaza AND " +
                         "ri.idRiesgo = earea.idRiesgo AND ri.idNivel = nr.idNivel AND " +
                         "rie.idRiesgo = ri.idRiesgo AND rie.idDescripcion = dm.idDescripcion GROUP BY ao.idArea, ao.nombreArea, ri.valorRiesgoInherente, dm.texto, eam.idEmpresa"

            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            args(1) = New CmdParameter("@idArea", idArea)

            db.ExecuteQuery(dsTmp, sqlConsultaAreaRiesgo, CommandType.Text, args)
            ' Column names such as RiesgoInherente and significadoRiesgo must exist in the typed
            ' table or be added by Merge. Either way, callers read them by these alias names.
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' consultar Nivel de Riesgo el area
        ''' </summary>
        ''' <param name="idEstudio"></param>
        ''' <param name="idArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarNivelRiesgoInherentePorAreaAndidEmpresa(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarNivelRiesgoInherentePorAreaAndidEmpresa
            ' Counts the distinct threats of one area in one study at each inherent-risk level,
            ' one row per level with its colour. Levels with no threats in the area produce no
            ' row.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultaAreaTotalAMenazas As String
            ' The count is stored under the alias nivelRiesgo. MIN picks one link id per level as
            ' a representative. For example, threats A and B at level 2 and C at level 3 give two
            ' rows: level 2 with nivelRiesgo 2 and the lower of the two link ids, and level 3 with
            ' nivelRiesgo 1. ConsultarIdentificadoresDeEstudioAndAreaOrganizacional can map such
            ' an id back to its study and area.
            sqlConsultaAreaTotalAMenazas = "SELECT nr.idNivel, nr.colorNivel, MIN(eaa.idEstudioAmenazaArea) idEstudioAmenazaArea, COUNT(DISTINCT eam.idAmenaza) AS nivelRiesgo " +
                                            "FROM EstudioAmenazaArea eaa,AreaOrganizacional ao, EstudioArea earea, EstudioAmenaza eam, " +
                                            "RiesgoInherente ri, NivelRiesgo nr " +
                                            "WHERE earea.idArea = @idArea AND earea.idEstudio = @idEstudio AND " +
                                            "eam.idRiesgoInherente = ri.idRiesgo AND " +
                                            "ao.idArea = earea.idArea AND earea.idEstudioArea = eaa.idEstudioArea AND " +
                                            "eam.idEstudioAmenaza = eaa.idEstudioAmenaza AND ri.idNivel = nr.idNivel " +
                                            "GROUP BY nr.idNivel, nr.colorNivel"

            Dim dsTmp As New DataSet
            Dim ds As New DsEstudioAmenazaArea()

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)
            args(1) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(dsTmp, sqlConsultaAreaTotalAMenazas, CommandType.Text, args)
            ' Only idNivel, colorNivel, idEstudioAmenazaArea and nivelRiesgo come back, so the
            ' other typed columns of the merged rows stay empty.
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function
        ''' <summary>
        ''' obtener identificadores de estudio y area organizacional 
        ''' </summary>
        ''' <param name="idEstudioAmenazaArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarIdentificadoresDeEstudioAndAreaOrganizacional(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarIdentificadoresDeEstudioAndAreaOrganizacional
            ' Resolves one link id to the study and area it belongs to by going through its
            ' EstudioArea row. An unknown id returns an empty table, not an error.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultarIdEstudioAreaOrganizacional As String
            SqlConsultarIdEstudioAreaOrganizacional = "SELECT ea.idEstudio, ea.idArea FROM EstudioAmenazaArea eaa, EstudioArea ea " + _
                                                       "WHERE eaa.idEstudioAmenazaArea = @idEstudioAmenazaArea AND eaa.idEstudioArea = ea.idEstudioArea"

            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioAmenazaArea", idEstudioAmenazaArea)
            db.ExecuteQuery(dsTmp, SqlConsultarIdEstudioAreaOrganizacional, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function


        ''' <summary>
        ''' consulta los rangos de perdida con sus totales de amenazas por area organizacional y un nivel de riesgo inherente
        ''' </summary>
        ''' <param name="idEstudio"></param>
        ''' <param name="idArea"></param>
        ''' <param name="idNivel"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarTotalAmenazasPorRangoPerdidaAndPorArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaAmenazas Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarTotalAmenazasPorRangoPerdidaAndPorArea
            ' Counts the distinct threats of one area and study at a single risk level, grouped by
            ' the loss range each threat is assigned to through eam.idRango. The result goes into
            ' a DsRangoPerdidaAmenazas instead of the link dataset.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea As String
            ' nr.idNivel is fixed by @idNivel and ri.idNivel must equal it, so only threats whose
            ' inherent risk has that level are counted. Each row carries the range bounds
            ' valorInicial and valorFinal together with the level colour, and ranges with no such
            ' threat are absent.
            SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea = "SELECT rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel, " +
            "COUNT(DISTINCT eam.idAmenaza) AS totalAmenazasPorNivel " +
            "FROM EstudioAmenazaArea eaa,AreaOrganizacional ao, " +
           "EstudioArea earea, EstudioAmenaza eam, " +
            "RiesgoInherente ri, NivelRiesgo nr, RangoPerdidaEmpresa rpe, Empresa e " +
            "WHERE earea.idArea = @idArea AND earea.idEstudio = @idEstudio AND " +
            "nr.idNivel = @idNivel AND " +
            "eam.idRiesgoInherente = ri.idRiesgo AND ao.idArea = earea.idArea AND " +
            "earea.idEstudioArea = eaa.idEstudioArea AND " +
            "eam.idEstudioAmenaza = eaa.idEstudioAmenaza AND " +
            "ri.idNivel = nr.idNivel AND rpe.idRango = eam.idRango " +
            "GROUP BY rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel"

            ' TblRangoPerdidaAmenazas receives the columns idRango, valorInicial, valorFinal,
            ' colorNivel and totalAmenazasPorNivel, matched by name.
            Dim ds As New DsRangoPerdidaAmenazas()
            Dim dsTmp As New DataSet

            Dim argss(2) As CmdParameter
            argss(0) = New CmdParameter("@idEstudio", idEstudio)
            argss(1) = New CmdParameter("@idArea", idArea)
            argss(2) = New CmdParameter("@idNivel", idNivel)
            db.ExecuteQuery(dsTmp, SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea, CommandType.Text, argss)
            ds.TblRangoPerdidaAmenazas.Merge(dsTmp.Tables(0))

            Return ds

        End Function
        ''' <summary>
        ''' Consultar las amenazas por rango de perdida y por area organizacional 
        ''' </summary>
        ''' <param name="idRango"></param>
        ''' <param name="idNivel"></param>
        ''' <param name="idEstudio"></param>
        ''' <param name="idArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarAmenazasPorRangoPerdidaAndArea
            ' Lists the threats behind one cell of the range-by-level count: the threats of the
            ' given study and area whose inherent risk has level idNivel and whose loss range is
            ' idRango. This is the detail for ConsultarTotalAmenazasPorRangoPerdidaAndPorArea.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea As String
            ' The study filter here is on eam.idEstudio. The GROUP BY lists every selected column,
            ' so it works as a DISTINCT, giving one row per threat even when the joins repeat it.
            ' A threat is kept only if its idEmpresa matches a row in Empresa.
            SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea = _
                        "SELECT eam.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente AS RiesgoInherente " + _
                        "FROM EstudioAmenazaArea eaa,AreaOrganizacional ao, " + _
                        "EstudioArea earea, EstudioAmenaza eam, RangoPerdidaEmpresa rpe, " + _
                        "RiesgoInherente ri, Amenaza a, NivelRiesgo nr, Empresa e " + _
                        "WHERE eam.idEstudio = @idEstudio AND earea.idArea = @idArea AND " + _
                        "rpe.idRango = @idRango AND nr.idNivel = @idNivel AND " + _
                        "eam.idRiesgoInherente = ri.idRiesgo AND ao.idArea = earea.idArea AND " + _
                        "earea.idEstudioArea = eaa.idEstudioArea AND " + _
                        "eam.idEstudioAmenaza = eaa.idEstudioAmenaza AND " + _
                        "ri.idNivel = nr.idNivel AND rpe.idRango = eam.idRango AND " + _
                        "eam.idEmpresa = e.idEmpresa AND " + _
                        "eam.idAmenaza = a.idAmenaza " + _
                        "GROUP BY eam.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente"


            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            ' The four parameters are built in a different order from their appearance in the SQL.
            ' Each one carries its own name.
            Dim argss(3) As CmdParameter
            argss(0) = New CmdParameter("@idRango", idRango)
            argss(1) = New CmdParameter("@idNivel", idNivel)
            argss(2) = New CmdParameter("@idEstudio", idEstudio)
            argss(3) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(dsTmp, SqlConsultarTotalAmenazasPorRangoPerdidaAndPorArea, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function


        ''' <summary>
        ''' Servicio de acceso a datos
        ''' </summary>
        ''' <param name="fila"></param>
        ''' <param name="db"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ActualizarRiesgoInherenteEstudioArea _
        (ByVal fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, _
         ByVal db As IDataBase) As Integer _
        Implements IDaoEstudioAmenazaArea.ActualizarRiesgoInherenteEstudioArea

            ' Sets the inherent risk of an area within a study by updating EstudioArea, not
            ' EstudioAmenazaArea. The new value is what ConsultarDatosArea later reads through
            ' earea.idRiesgo.
            Dim SqlActualizar As String

            'se construye sentencia SQL de actualizacion
            SqlActualizar = "UPDATE EstudioArea " + _
                            "SET idRiesgo = @idRiesgo " + _
                            "WHERE idArea = @idArea AND idEstudio = @idEstudio"


            'se construyen los parametros
            Dim args(2) As CmdParameter
            ' The WHERE clause matches on the area and study pair, so every EstudioArea row with
            ' that pair gets the new idRiesgo. The method returns fila.idEstudio, which is neither
            ' a row count nor a new key.
            args(0) = New CmdParameter("@idRiesgo", fila.idRiesgo)
            args(1) = New CmdParameter("@idArea", fila.idArea)
            args(2) = New CmdParameter("@idEstudio", fila.idEstudio)

            'se ejecuta el comando
            db.ExecuteCommand(SqlActualizar, CommandType.Text, args)

            'se retorna el identificador del registro actualizado
            Return fila.idEstudio
        End Function

        ''' <summary>
        ''' verificar si existe Id de amenaza
        ''' </summary>
        ''' <param name="idEstudioAmenaza"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ContarIdEstudioAmenazaEnEstudioAmenazaArea(ByVal idEstudioAmenaza As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ContarIdEstudioAmenazaEnEstudioAmenazaArea
            ' Counts the areas linked to one study threat. Zero means the threat has no area link,
            ' and a threat linked to three areas returns 3.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultarCantidadAmenazas As String
            SqlConsultarCantidadAmenazas = "SELECT COUNT(*) FROM EstudioAmenazaArea " + _
                                           "WHERE idEstudioAmenaza = @idEstudioAmenaza "

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            ' COUNT(*) returns a single non-null integer even when no rows match, so CInt receives
            ' 0 in that case.
            Return CInt(db.ExecuteScalar(SqlConsultarCantidadAmenazas, CommandType.Text, args))


        End Function
        ''' <summary>
        ''' verificar si existe Id de estudio area
        ''' </summary>
        ''' <param name="idEstudioArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ContarIdEstudioAreaEnEstudioAmenazaArea(ByVal idEstudioArea As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ContarIdEstudioAreaEnEstudioAmenazaArea
            ' Counts the threats linked to one study area, with the same zero-when-none behaviour
            ' as the threat count above.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim SqlConsultarCantidadAreas As String
            SqlConsultarCantidadAreas = "SELECT COUNT(*) FROM EstudioAmenazaArea " + _
                                           "WHERE idEstudioArea = @idEstudioArea "

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

            Return CInt(db.ExecuteScalar(SqlConsultarCantidadAreas, CommandType.Text, args))
        End Function

        ''' <summary>
        ''' Obtener las amenazas de un area en monitoreo 
        ''' </summary>
        ''' <param name="idEstudioArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo(ByVal idEstudioArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo

            ' Returns the threats of one study area that go to monitoring. Such a threat has
            ' tieneControl = 1, belongs to the area's own study (ear.idEstudio = ea.idEstudio),
            ' and has at least one selected control for that same threat.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasDeArea As String
            ' DISTINCT is needed because each selected control adds a joined row. A threat with
            ' three selected controls yields three rows before DISTINCT and one after. PE and RR
            ' are converted to float but not coalesced, so unset values stay DBNull, while a
            ' missing protection id becomes 0.
            sqlConsultarAmenazasDeArea = _
                    "	SELECT DISTINCT eaa.idEstudioAmenazaArea, ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, " + _
                    "CONVERT(float,eaa.proteccionExistenteMonitoreo)AS proteccionExistenteMonitoreo, " + _
                    "CONVERT(float,eaa.riesgoResidualMonitoreo) AS riesgoResidualMonitoreo, " + _
                    "ISNULL(eaa.idProteccionEmpresaMonitoreo,0)AS idProteccionEmpresaMonitoreo " + _
                    "FROM  EstudioAmenazaArea eaa, EstudioArea ear, EstudioAmenaza ea, Amenaza a, " + _
                    "EstudioAmenazaControl eac, AmenazaControl ac " + _
                    "WHERE(eaa.idEstudioArea = @idEstudioArea) AND " + _
                    "eaa.idEstudioAmenaza  =ea.idEstudioAmenaza AND eaa.idEstudioArea  = ear.idEstudioArea AND " + _
                    "ear.idEstudio=ea.idEstudio AND ea.idAmenaza= a.idAmenaza AND ea.tieneControl = 1 AND " + _
                    "ea.idEstudioAmenaza = eac.idEstudioAmenaza AND eac.idAmenazaControl = " + _
                    "ac.idAmenazaControl AND ac.idAmenaza = a.idAmenaza AND eac.seleccion = 1"


            ' The merged rows carry the current monitoring values in the columns
            ' proteccionExistenteMonitoreo, riesgoResidualMonitoreo and
            ' idProteccionEmpresaMonitoreo. These are the same three columns that
            ' GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea writes back.
            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasDeArea, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds


        End Function

        ''' <summary>
        ''' Obtener la peor PE de un estudio amenaza area en el monitoreo
        ''' </summary>
        ''' <param name="idEstudioAmenazaArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ObtenerPEdeEstudioAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ObtenerPEdeEstudioAmenazaArea

            ' Derives a link's monitoring protection from its offices. It averages the
            ' proteccionExistenteMonitoreo values stored per office in EstudioAmenazaOficina for
            ' that link.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasEnOficinasDelArea As String
            ' The values are converted to float before AVG to avoid integer truncation, and the
            ' average is rounded to two decimals. Offices with 60, 75 and 80 give 71.67. The
            ' result reuses the alias proteccionExistenteMonitoreo. With no office rows there are
            ' no groups, so the table comes back empty instead of holding a zero.
            sqlConsultarAmenazasEnOficinasDelArea = "SELECT eaa.idEstudioAmenazaArea, eaa.idEstudioArea, eaa.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza, " + _
                                                    "ROUND(AVG(CONVERT (float,eao.proteccionExistenteMonitoreo)),2) as proteccionExistenteMonitoreo " + _
                                                    "FROM  EstudioAmenazaOficina eao, EstudioAmenazaArea eaa,EstudioAmenaza ea, Amenaza a " + _
                                                    "WHERE(eao.idEstudioAmenazaArea = @idEstudioAmenazaArea) AND  " + _
                                                    "eao.idEstudioAmenazaArea  = eaa.idEstudioAmenazaArea " + _
                                                    "AND eaa.idEstudioAmenaza= ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza" + _
                                                    " GROUP BY eaa.idEstudioAmenazaArea, eaa.idEstudioArea, eaa.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza"


            ' The result has at most one row, because the filter fixes idEstudioAmenazaArea and
            ' every other grouped column depends on that link.
            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioAmenazaArea", idEstudioAmenazaArea)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasEnOficinasDelArea, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function


        ''' <summary>
        ''' ConsultarAmenazas De Area para Monitoreo por id de estudioAmenaza
        ''' </summary>
        ''' <param name="idEstudioAmenaza"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasAreadeMonitoreoPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarAmenazasAreadeMonitoreoPoridEstudioAmenaza

            ' For one study threat, returns its area links whose area has an office registered in
            ' the study's current monitoring. It also returns the monitoring PE, RR and protection
            ' id of each link, with nulls replaced by 0.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasDeAreaMonitoreo As String
            ' The join to EstudioOficina keeps only offices whose idMonitoreoActual equals the
            ' study's. The query has no DISTINCT, so an area with several such offices returns the
            ' same link once per office.
            sqlConsultarAmenazasDeAreaMonitoreo = "SELECT  eaa.idEstudioAmenazaArea, eaa.idEstudioArea, " + _
                                                  "ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza," + _
                                                  "CONVERT(FLOAT,ISNULL( eaa.proteccionExistenteMonitoreo,0))AS " + _
                                                  "proteccionExistenteMonitoreo, CONVERT(FLOAT,ISNULL( " + _
                                                  "eaa.riesgoResidualMonitoreo,0))as riesgoResidualMonitoreo, " + _
                                                  "ISNULL (eaa.idProteccionEmpresaMonitoreo,0) " + _
                                                  "AS idProteccionEmpresaMonitoreo " + _
                                                  "FROM EstudioAmenazaArea eaa, EstudioAmenaza ea, Amenaza a , " + _
                                                  "EstudioOficina eo, Estudio e, EstudioArea ear " + _
                                                  "WHERE(eaa.idEstudioAmenaza = @idEstudioAmenaza) AND  " + _
                                                  "eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza AND " + _
                                                  "eaa.idEstudioArea =  eo.idEstudioArea AND eaa.idEstudioArea =ear.idEstudioArea AND ear.idEstudio = e.idEstudio AND e.idEstudio = ea.idEstudio AND eo.idMonitoreoActual= e.idMonitoreoActual"

            ' The typed result reuses the monitoring column names, so rows from here can be edited
            ' and passed to GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea.
            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet
            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasDeAreaMonitoreo, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds


        End Function

        ''' <summary>
        ''' Guardar la PE del estudio amenazas del area en el monitoreo 
        ''' </summary>
        ''' <param name="estudioAmenazaArea"></param>
        ''' <remarks></remarks>
        Public Sub GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea(ByVal estudioAmenazaArea As DsEstudioAmenazaArea) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.GuardarPEyRRDeMonitoreoDeEstudioAmenazaArea

            ' Stores the monitoring PE, RR and protection id of a single link. It reads only the
            ' first row of the table, so any other rows are ignored, and an empty table makes
            ' Item(0) throw.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlGuardarPEArea As String
            ' The WHERE clause uses the link key taken from the same first row, so exactly the
            ' link that row names is updated.
            sqlGuardarPEArea = "UPDATE EstudioAmenazaArea " + _
                               "SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " + _
                               "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " + _
                               "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo " + _
                               "WHERE idEstudioAmenazaArea = @idEstudioAmenazaArea"

            Dim args(3) As CmdParameter
            ' Typed DataRow properties throw when the column holds DBNull, unless the typed column
            ' defines a null replacement. The first row therefore needs all four values set before
            ' this call.
            args(0) = New CmdParameter("@proteccionExistenteMonitoreo", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).proteccionExistenteMonitoreo)
            args(1) = New CmdParameter("@riesgoResidualMonitoreo", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).riesgoResidualMonitoreo)
            args(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idProteccionEmpresaMonitoreo)
            args(3) = New CmdParameter("@idEstudioAmenazaArea", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idEstudioAmenazaArea)

            db.ExecuteCommand(sqlGuardarPEArea, CommandType.Text, args)

        End Sub

        ''' <summary>
        '''Reporte de amenazas y riesgos y dependencias
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteAmenazasRiesgosDependencias(ByVal idEstudio As Integer) As DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteAmenazasRiesgosDependencias

            ' Report rows relate each area of the study to the risk categories of the study and to
            ' the threats linked to that area which belong to those categories. The untyped
            ' DataSet is returned exactly as ExecuteQuery filled it.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteAmenazasRiesgosDependencias As String

            ' The threat reaches a category through RiesgoAmenazaEstudio and then RiesgoAmenaza,
            ' and must also be linked to the same area through EstudioAmenazaArea. The ORDER BY
            ' groups rows by area, then category, then threat, for sequential reading.
            sqlReporteAmenazasRiesgosDependencias = "SELECT ao.idArea,ao.nombreArea,cr.idCategoriaRiesgo,cr.descripcionCategoria, " _
                                                  & "a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza " _
                                                  & "FROM EstudioArea ea,AreaOrganizacional ao,EstudioCategoria ec,CategoriaRiesgo cr,  EstudioAmenazaArea eaa,RiesgoAmenazaEstudio rae,EstudioAmenaza esa,RiesgoAmenaza ra,  Amenaza a " _
                                                  & "WHERE ea.idEstudio = @idEstudio " _
                                                  & "AND ao.idArea = ea.idArea  " _
                                                  & "AND ec.idEstudio = ea.idEstudio  " _
                                                  & "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo  " _
                                                  & "AND eaa.idEstudioArea = ea.idEstudioArea  " _
                                                  & "AND rae.idEstudioCategoria = ec.idEstudioCategoria  " _
                                                  & "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza  " _
                                                  & "AND ra.idAmenaza = esa.idAmenaza  " _
                                                  & "AND esa.idEstudioAmenaza = eaa.idEstudioAmenaza  " _
                                                  & "AND a.idAmenaza = esa.idAmenaza  " _
                                                  & "ORDER BY ao.idArea,cr.idCategoriaRiesgo,a.idAmenaza "

            ' The report is filled straight into this DataSet with no typed merge, so its table
            ' and column names are exactly what the query and ExecuteQuery produce.
            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteAmenazasRiesgosDependencias, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        '''Reporte de amenazas y dependencias y escenarios
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteAmenazasDependenciasEscenarios(ByVal idEstudio As Integer) As DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteAmenazasDependenciasEscenarios

            ' Report rows relate each area of the study to the scenarios of its linked threats,
            ' through EstudioAmenazaEscenario and EstudioEscenario, ordered by area, scenario and
            ' threat.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteAmenazasDependeciasEscenarios As String

            ' Only threats that are both linked to an area and attached to a scenario appear,
            ' since every join is an inner join.
            sqlReporteAmenazasDependeciasEscenarios = "SELECT ao.idArea,ao.nombreArea,e.idEscenario,e.descripcionEscenario, " _
                                                    & "a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza " _
                                                    & "FROM EstudioArea ea,AreaOrganizacional ao, " _
                                                    & "EstudioAmenazaArea eaa,EstudioAmenaza esa, Amenaza a,EstudioAmenazaEscenario eae,EstudioEscenario ee,Escenario e " _
                                                    & "WHERE ea.idEstudio = @idEstudio " _
                                                    & "AND ao.idArea = ea.idArea " _
                                                    & "AND eaa.idEstudioArea = ea.idEstudioArea " _
                                                    & "AND esa.idEstudioAmenaza = eaa.idEstudioAmenaza " _
                                                    & "AND a.idAmenaza = esa.idAmenaza " _
                                                    & "AND eae.idEstudioAmenaza = esa.idEstudioAmenaza " _
                                                    & "AND eae.idEstudioEscenario = ee.idEstudioEscenario " _
                                                    & "AND e.idEscenario = ee.idEscenario " _
                                                    & "ORDER BY ao.idArea,e.idEscenario,a.idAmenaza "

            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteAmenazasDependeciasEscenarios, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        '''Reporte de amenazas Escenario por dependencias
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteAmenazasEscenarioDependencia(ByVal idEstudio As Integer) As DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteAmenazasEscenarioDependencia

            ' Covers the same scenario, area and threat relationship as the previous report, but
            ' starts from the study's scenarios and orders by scenario first.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteAmenazasEscenarioDependencia As String

            ' Unlike the previous report, this one keeps only study threats with seleccion = 1 and
            ' takes the study from EstudioEscenario instead of EstudioArea.
            sqlReporteAmenazasEscenarioDependencia = "SELECT e.idEscenario,e.descripcionEscenario,ao.idArea,ao.nombreArea," _
                                                   & "a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza " _
                                                   & "FROM EstudioEscenario ee,Escenario e," _
                                                   & "EstudioAmenazaEscenario eae,EstudioAmenaza ea, EstudioAmenazaArea eaa,EstudioArea esa,AreaOrganizacional ao,Amenaza a " _
                                                   & "WHERE ee.idEstudio = @idEstudio " _
                                                   & "AND e.idEscenario = ee.idEscenario " _
                                                   & "AND eae.idEstudioEscenario = ee.idEstudioEscenario " _
                                                   & "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " _
                                                   & "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " _
                                                   & "AND esa.idEstudioArea = eaa.idEstudioArea " _
                                                   & "AND ao.idArea = esa.idArea " _
                                                   & "AND a.idAmenaza = ea.idAmenaza " _
                                                   & "AND ea.seleccion=1 " _
                                                   & "ORDER BY e.idEscenario,ao.idArea,a.idAmenaza "

            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteAmenazasEscenarioDependencia, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        '''Reporte de areas y oficinas seleccionadas en el monitoreo actual 
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual(ByVal idEstudio As Integer) As DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual

            ' Lists each area and office pair that appears in the self-assessment guide of the
            ' study's current monitoring, together with whether a user created the office.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteAreasYOficinasPorMonitoreoActual As String

            ' Guide rows exist per control, so one office usually matches many rows. DISTINCT
            ' collapses them to a single row per area and office. The condition o.idArea =
            ' ao.idArea keeps each office under its own area.
            sqlReporteAreasYOficinasPorMonitoreoActual = "SELECT DISTINCT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, o.creadaPorUsuario " _
                                                       & "FROM GuiaAutoaseguramientoControl gac,Estudio e, EstudioArea ea, AreaOrganizacional ao, " _
                                                       & "EstudioOficina eo, Oficina o " _
                                                       & "WHERE e.idEstudio = @idEstudio " _
                                                       & "AND e.idMonitoreoActual = gac.idMonitoreo " _
                                                       & "AND e.idEstudio = ea.idEstudio " _
                                                       & "AND ea.idEstudioArea = gac.idEstudioArea " _
                                                       & "AND gac.idArea = ao.idArea " _
                                                       & "AND e.idEstudio = eo.idEstudio " _
                                                       & "AND e.idMonitoreoActual = eo.idMonitoreoActual " _
                                                       & "AND eo.idEstudioOficina = gac.idEstudioOficina " _
                                                       & "AND gac.idOficina = o.idOficina " _
                                                       & "AND o.idArea= ao.idArea " _
                                                       & "ORDER BY ao.idArea,  o.idOficina "

            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteAreasYOficinasPorMonitoreoActual, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        '''Reporte de resumen de incumplimientos por dependencia motivo y controles 
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteResumenDeIncumplimientosPorDependenciaMotivoControles(ByVal idEstudio As Integer) As DataSet _
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteResumenDeIncumplimientosPorDependenciaMotivoControles

            ' Summarizes the non-compliance found in the current monitoring: each area, office,
            ' non-compliance reason and control combination appears once, ordered in that nesting.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteResumenIncumplimiento As String

            ' The current monitoring scopes both the office (eo.idMonitoreoActual) and the reason
            ' (mi.idMonitoreoActual), and the guide row must belong to that same monitoring.
            ' DISTINCT removes repeats produced by the joins.
            sqlReporteResumenIncumplimiento = "SELECT DISTINCT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, mi.idMotivoIncumplimiento, " _
                                            & "mi.motivo, c.idControl, c.descripcionControl " _
                                            & "FROM AreaOrganizacional ao, EstudioArea ea, Estudio e, EstudioOficina eo, Oficina o, " _
                                            & "MotivoIncumplimiento mi, OficinaMotivoIncumplimiento omi, " _
                                            & "GuiaAutoaseguramientoControl gac, Control c " _
                                            & "WHERE  e.idEstudio = @idEstudio AND " _
                                            & " e.idEstudio = ea.idEstudio  " _
                                            & "AND ea.idArea = ao.idArea " _
                                            & "AND ao.idArea = o.idArea " _
                                            & "AND o.idOficina = eo.idOficina " _
                                            & "AND eo.idEstudio = e.idEstudio " _
                                            & "AND eo.idMonitoreoActual = e.idMonitoreoActual " _
                                            & "AND eo.idEstudioOficina = omi.idEstudioOficina " _
                                            & "AND omi.idMotivoIncumplimiento = mi.idMotivoIncumplimiento " _
                                            & "AND e.idMonitoreoActual = mi.idMonitoreoActual " _
                                            & "AND mi.idMonitoreoActual = gac.idMonitoreo " _
                                            & "AND omi.idGuiaAutoaseguramientoControl=gac.idGuiaAutoaseguramientoControl " _
                                            & "AND gac.idControl = c.idControl " _
                                            & "ORDER BY ao.idArea,  o.idOficina,  mi.idMotivoIncumplimiento,c.idControl "
            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteResumenIncumplimiento, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        '''Reporte de Historico de Monitoreos por Oficinas 
        '''</summary>
        '''<param name="idEmpresa"></param>
        '''<param name="idEstudio"></param>
        '''<param name="IdOficina"></param>
        '''<param name="TipoMonitoreo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteHistoricoMonitoreosPorOficinas(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal IdOficina As Integer, ByVal TipoMonitoreo As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteHistoricoMonitoreosPorOficinas

            ' Returns at most five monitorings of the given type for one office, newest first,
            ' each with its PE, RR, protection id and the colour of the protection's risk level.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteHistoricoMonitoreosPorOficinas As String

            ' TOP 5 together with ORDER BY fechaMonitoreo DESC picks the five latest dates. Ties
            ' at the fifth date are broken arbitrarily by SQL Server. The inner joins to the
            ' protection tables leave out monitorings with no matching protection row.
            sqlReporteHistoricoMonitoreosPorOficinas = "SELECT TOP 5 ISNULL(eo.idMonitoreoActual,0) AS idMonitoreoActual,m.idMonitoreo, ISNULL(eo.idProteccionEmpresaMonitoreo,0)AS idProteccionEmpresaMonitoreo ,  ISNULL(eo.proteccionExistenteMonitoreo,0) AS proteccionExistenteMonitoreo , ISNULL(eo.riesgoResidualMonitoreo,0) AS riesgoResidualMonitoreo, m.fechaMonitoreo, n.colorNivel  " _
                                                    & "FROM EstudioOficina eo, Monitoreo m, " _
                                                    & "ProtExistenteRiesgoResidualEmpresa pe,ProtExistenteRiesgoResidual p, NivelRiesgo n " _
                                                    & "WHERE eo.idOficina = @idOficina AND eo.idMonitoreoActual= m.idMonitoreo AND eo.idEstudio= m.idEstudio AND m.tipoMonitoreo = @tipoMonitoreo " _
                                                    & "AND eo.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " _
                                                    & "AND pe.idProteccion = p.idProteccion " _
                                                    & "AND p.idNivel = n.idNivel " _
                                                    & "ORDER BY m.fechaMonitoreo DESC "

            Dim ds As New DataSet

            ' Only @idOficina and @tipoMonitoreo appear in the SQL, so these are the only values
            ' sent.
            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idOficina", IdOficina)
            args(1) = New CmdParameter("@tipoMonitoreo", TipoMonitoreo)

            db.ExecuteQuery(ds, sqlReporteHistoricoMonitoreosPorOficinas, CommandType.Text, args)

            Return ds

        End Function


        ''' <summary>
        '''Reporte de Seguimiento de Acciones de Mejoramiento Por Estado
        '''</summary>
        '''<param name="idEmpresa"></param>
        '''<param name="tipoPlan"></param>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteSeguimientodeAccionesDeMejoramientoPorEstado(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal tipoPlan As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteSeguimientodeAccionesDeMejoramientoPorEstado

            ' Returns the improvement actions of one study plan type, each with its state text,
            ' threat, monitoring PE and its meaning, effectiveness and risk-state texts, and its
            ' selected state reasons.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteSeguimientodeAccionesDeMejoramientoPorEstado As String

            ' The first SELECT returns one row per selected reason of an action. The second
            ' returns every action with 0 and an empty string in the reason columns, so actions
            ' without a selected reason still appear. For example, an action with two selected
            ' reasons gives three rows: two with reasons and one with 0 and ''. UNION removes only
            ' rows that are identical, and both SELECTs must keep the same column count and
            ' compatible types.
            sqlReporteSeguimientodeAccionesDeMejoramientoPorEstado = _
                                    "SELECT er.idEstadoAccion, dm.texto as textoEstado, a.idAmenaza, " & _
                                    "a.descripcionAmenaza, ea.proteccionExistenteMonitoreo," & _
                                    "dm1.texto as significadoPE," & _
                                    "dm2.texto as textoEfectividad, " & _
                                    "dm3.texto as textoEstadoRiesgo, " & _
                                    "at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, at.comentario, " & _
                                    "mer.idMotivoEstadoRecomendacion, mer.motivo " & _
                                    "FROM EstadoRecomendacion er, DescripcionModificada dm, " & _
                                    "AccionTratamiento at, PlanMejoramientoAmenaza pma," & _
                                    "PlanMejoramientoGeneral pmg, Estudio e, EstudioAmenaza ea, Amenaza a, " & _
                                    "MotivoEstadoRecomendacion mer, " & _
                                    "ProtExistenteRiesgoResidualEmpresa perre, " & _
                                    "DescripcionModificada dm1, EfectividadTratamiento et," & _
                                    "DescripcionModificada dm2, " & _
                                    " EstadoRiesgo err,DescripcionModificada dm3 " & _
                                    "WHERE er.idEmpresa = @idEmpresa " & _
                                    "AND er.idDescripcion = dm.idDescripcion " & _
                                    "AND er.idEstadoAccion = at.idEstadoAccion " & _
                                    "AND at.idPlanMejoramientoAmenaza= pma.idPlanMejoramientoAmenaza " & _
                                    "AND pma.idPlanMejoramientoGeneral=pmg.idPlanMejoramientoGeneral " & _
                                    "AND pmg.tipoPlan=@tipoPlan " & _
                                    "AND pmg.idEstudio=@idEstudio " & _
                                    "AND e.idEmpresa = er.idEmpresa " & _
                                    "AND pma.idEstudioAmenaza=ea.idEstudioAmenaza " & _
                                    "AND ea.idEstudio=e.idEstudio " & _
                                    "AND ea.idAmenaza = a.idAmenaza " & _
                                    "AND a.idEmpresa = e.idEmpresa " & _
                                    "AND ea.idProteccionEmpresaMonitoreo= perre.idProteccionEmpresa " & _
                                    "AND perre.idDescripcionPE =dm1.idDescripcion " & _
                                    "AND pma.idEfectividad= et.idEfectividad " & _
                                    "AND et.idDescripcion= dm2.idDescripcion " & _
                                    "AND pma.idEstadoRiesgo= err.idEstadoRiesgo " & _
                                    "AND err.idDescripcion= dm3.idDescripcion  " & _
                                    "AND at.idAccionTratamiento=mer.idAccionTratamiento " & _
                                    "AND mer.seleccionado = 1 " & _
                                    "union " & _
                                    "SELECT er.idEstadoAccion, dm.texto as textoEstado, a.idAmenaza, " & _
                                    "a.descripcionAmenaza, ea.proteccionExistenteMonitoreo," & _
                                    "dm1.texto as significadoPE," & _
                                    "dm2.texto as textoEfectividad, " & _
                                    "dm3.texto as textoEstadoRiesgo, " & _
                                    "at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, at.comentario, " & _
                                    "0 AS idMotivoEstadoRecomendacion,'' AS motivo " & _
                                    "FROM EstadoRecomendacion er, DescripcionModificada dm, " & _
                                    "AccionTratamiento at, PlanMejoramientoAmenaza pma," & _
                                    "PlanMejoramientoGeneral pmg, Estudio e, EstudioAmenaza ea, Amenaza a, " & _
                                    "ProtExistenteRiesgoResidualEmpresa perre, " & _
                                    "DescripcionModificada dm1, EfectividadTratamiento et," & _
                                    "DescripcionModificada dm2, " & _
                                    " EstadoRiesgo err,DescripcionModificada dm3 " & _
                                    "WHERE er.idEmpresa = @idEmpresa " & _
                                    "AND er.idDescripcion = dm.idDescripcion " & _
                                    "AND er.idEstadoAccion = at.idEstadoAccion " & _
                                    "AND at.idPlanMejoramientoAmenaza= pma.idPlanMejoramientoAmenaza " & _
                                    "AND pma.idPlanMejoramientoGeneral=pmg.idPlanMejoramientoGeneral " & _
                                    "AND pmg.tipoPlan=@tipoPlan " & _
                                    "AND pmg.idEstudio=@idEstudio " & _
                                    "AND e.idEmpresa = er.idEmpresa " & _
                                    "AND pma.idEstudioAmenaza=ea.idEstudioAmenaza " & _
                                    "AND ea.idEstudio=e.idEstudio " & _
                                    "AND ea.idAmenaza = a.idAmenaza " & _
                                    "AND a.idEmpresa = e.idEmpresa " & _
                                    "AND ea.idProteccionEmpresaMonitoreo= perre.idProteccionEmpresa " & _
                                    "AND perre.idDescripcionPE =dm1.idDescripcion " & _
                                    "AND pma.idEfectividad= et.idEfectividad " & _
                                    "AND et.idDescripcion= dm2.idDescripcion " & _
                                    "AND pma.idEstadoRiesgo= err.idEstadoRiesgo " & _
                                    "AND err.idDescripcion= dm3.idDescripcion  "

            Dim ds As New DataSet

            ' The three parameters cover the same three names in both halves of the UNION, so each
            ' value is given once.
            Dim args(2) As CmdParameter
            args(0) = New CmdParameter("@idEmpresa", idEmpresa)
            args(1) = New CmdParameter("@tipoPlan", tipoPlan)
            args(2) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteSeguimientodeAccionesDeMejoramientoPorEstado, CommandType.Text, args)

            Return ds

        End Function

        ''' <summary>
        ''' COnsultar amenazas por id de estudio area 
        ''' </summary>
        ''' <param name="idEstudioAmenazaArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ObtenerPEdeEstudioAmenazaAreaParaAuditoriaCumplControles(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ObtenerPEdeEstudioAmenazaAreaParaAuditoriaCumplControles
            ' Does the same as ObtenerPEdeEstudioAmenazaArea, but averages the audit PE stored per
            ' office in EstudioAmenazaOficinaAuditoria. For example, offices at 50 and 65 give
            ' 57.5.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasEnOficinasDelArea As String
            ' The audit average is aliased proteccionExistenteMonitoreo, so it lands in the same
            ' typed column that the monitoring variant fills. Callers read one column name for
            ' both flows.
            sqlConsultarAmenazasEnOficinasDelArea = "SELECT eaa.idEstudioAmenazaArea, eaa.idEstudioArea, eaa.idEstudioAmenaza,a.idAmenaza,a.descripcionAmenaza, " + _
                                                    "ROUND(AVG(CONVERT (float,eao.proteccionExistenteAuditoria)),2) as proteccionExistenteMonitoreo " + _
                                                    "FROM  EstudioAmenazaOficinaAuditoria eao, EstudioAmenazaArea eaa,EstudioAmenaza ea, Amenaza a " + _
                                                    "WHERE eao.idEstudioAmenazaArea = @idEstudioAmenazaArea AND  " + _
                                                    "eao.idEstudioAmenazaArea  = eaa.idEstudioAmenazaArea " + _
                                                    "AND eaa.idEstudioAmenaza= ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza" + _
                                                    " GROUP BY eaa.idEstudioAmenazaArea, eaa.idEstudioArea, eaa.idEstudioAmenaza, a.idAmenaza,a.descripcionAmenaza"


            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioAmenazaArea", idEstudioAmenazaArea)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasEnOficinasDelArea, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Guardar la PE del estudio amenazas del area en la auditoria de cumplimiento de controles 
        ''' </summary>
        ''' <param name="estudioAmenazaArea"></param>
        ''' <remarks></remarks>
        Public Sub GuardarPEyRRDeAuditoriaCumplControlesDeEstudioAmenazaArea(ByVal estudioAmenazaArea As DsEstudioAmenazaArea) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.GuardarPEyRRDeAuditoriaCumplControlesDeEstudioAmenazaArea

            ' Stores the audit PE, RR and protection id of a single link from the first row of the
            ' table only, with the same empty-table and null-column rules as the monitoring save.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlGuardarPEArea As String
            sqlGuardarPEArea = "UPDATE EstudioAmenazaArea " + _
                               "SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " + _
                               "riesgoResidualAuditoria = @riesgoResidualAuditoria, " + _
                               "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria WHERE idEstudioAmenazaArea = @idEstudioAmenazaArea"

            Dim args(3) As CmdParameter
            ' The row's Monitoreo-named properties carry the audit values here. They are written
            ' into the Auditoria columns, reversing the aliasing done by the audit read queries.
            args(0) = New CmdParameter("@proteccionExistenteAuditoria", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).proteccionExistenteMonitoreo)
            args(1) = New CmdParameter("@riesgoResidualAuditoria", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).riesgoResidualMonitoreo)
            args(2) = New CmdParameter("@idProteccionEmpresaAuditoria", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idProteccionEmpresaMonitoreo)
            args(3) = New CmdParameter("@idEstudioAmenazaArea", estudioAmenazaArea.TblEstudioAmenazaArea.Item(0).idEstudioAmenazaArea)

            db.ExecuteCommand(sqlGuardarPEArea, CommandType.Text, args)

        End Sub

        ''' <summary>
        ''' Obtener amenazas tomando en cuanta el monitoreo para el reporte de auditoria de cumplimiento de controles 
        ''' </summary>
        ''' <param name="idEstudioArea"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorIdEstudioAreaParaAuditoriaCumplControles(ByVal idEstudioArea As Integer) As DsEstudioAmenazaArea Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ConsultarAmenazasPorIdEstudioAreaParaAuditoriaCumplControles
            ' Does the same as ConsultarAmenazasPoridEstudioAreaQuePasanAMonitoreo, with the same
            ' tieneControl and selected-control filters. It reads the audit columns instead of the
            ' monitoring ones.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasDeArea As String
            ' Each audit column is aliased to its monitoring name, so the rows have the same shape
            ' that GuardarPEyRRDeAuditoriaCumplControlesDeEstudioAmenazaArea reads. PE and RR stay
            ' DBNull when unset, while the protection id falls back to 0.
            sqlConsultarAmenazasDeArea = _
                    "	SELECT DISTINCT eaa.idEstudioAmenazaArea, ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, " + _
                    "CONVERT(float,eaa.proteccionExistenteAuditoria)AS proteccionExistenteMonitoreo, " + _
                    "CONVERT(float,eaa.riesgoResidualAuditoria) AS riesgoResidualMonitoreo, " + _
                    "ISNULL(eaa.idProteccionEmpresaAuditoria,0)AS idProteccionEmpresaMonitoreo " + _
                    "FROM  EstudioAmenazaArea eaa, EstudioArea ear, EstudioAmenaza ea, Amenaza a, " + _
                    "EstudioAmenazaControl eac, AmenazaControl ac " + _
                    "WHERE(eaa.idEstudioArea = @idEstudioArea) AND " + _
                    "eaa.idEstudioAmenaza  =ea.idEstudioAmenaza AND eaa.idEstudioArea  = ear.idEstudioArea AND " + _
                    "ear.idEstudio=ea.idEstudio AND ea.idAmenaza= a.idAmenaza AND ea.tieneControl = 1 AND " + _
                    "ea.idEstudioAmenaza = eac.idEstudioAmenaza AND eac.idAmenazaControl = " + _
                    "ac.idAmenazaControl AND ac.idAmenaza = a.idAmenaza AND eac.seleccion = 1"


            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet

            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasDeArea, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' consultar amenazas de área par auditoria cumplimiento de controles por id de estudioAmenaza
        ''' </summary>
        ''' <param name="idEstudioAmenaza"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasDeAreaParaAuditoriaCumplControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) Implements IDaoEstudioAmenazaArea.ConsultarAmenazasDeAreaParaAuditoriaCumplControlesPorIdEstudioAmenaza
            ' For one study threat, returns its area links whose area has an audit office, with
            ' audit PE, RR and protection id under the monitoring column names and nulls replaced
            ' by 0.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sqlConsultarAmenazasDeAreaMonitoreo As String
            ' The audit office is joined to its PlanAuditoria by key only, and no condition
            ' selects a particular plan. An area with several audit offices returns one row per
            ' office for the same link.
            sqlConsultarAmenazasDeAreaMonitoreo = "SELECT  eaa.idEstudioAmenazaArea, eaa.idEstudioArea, " + _
                                                  "ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, " + _
                                                  "CONVERT(FLOAT,ISNULL( eaa.proteccionExistenteAuditoria,0))AS " + _
                                                  "proteccionExistenteMonitoreo, CONVERT(FLOAT,ISNULL( " + _
                                                  "eaa.riesgoResidualAuditoria,0))as riesgoResidualMonitoreo, " + _
                                                  "ISNULL (eaa.idProteccionEmpresaAuditoria,0) " + _
                                                  "AS idProteccionEmpresaMonitoreo " + _
                                                  "FROM EstudioAmenazaArea eaa, EstudioAmenaza ea, Amenaza a , " + _
                                                  "EstudioOficinaAuditoria eo, PlanAuditoria p, EstudioArea ear, Estudio e " + _
                                                  "WHERE eaa.idEstudioAmenaza = @idEstudioAmenaza " + _
                                                  "AND  eaa.idEstudioAmenaza = ea.idEstudioAmenaza " + _
                                                  "AND ea.idAmenaza = a.idAmenaza AND eaa.idEstudioArea =  eo.idEstudioArea " + _
                                                  "AND eaa.idEstudioArea =ear.idEstudioArea AND ear.idEstudio = e.idEstudio " + _
                                                  "AND e.idEstudio = ea.idEstudio AND eo.idPlanAuditoria= p.idPlanAuditoria"

            Dim ds As New DsEstudioAmenazaArea()
            Dim dsTmp As New DataSet
            Dim argss(0) As CmdParameter
            argss(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(dsTmp, sqlConsultarAmenazasDeAreaMonitoreo, CommandType.Text, argss)
            ds.TblEstudioAmenazaArea.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        '''Reporte de resumen de incumplimientos por dependencia motivo y controles Para la auditoria de SGR
        '''</summary>
        '''<param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ReporteResumenDeIncumplimientosPorDependenciaMotivoControlesParaAuditoriaSGR(ByVal idEstudio As Integer) As DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ReporteResumenDeIncumplimientosPorDependenciaMotivoControlesParaAuditoriaSGR

            ' Does the same as the monitoring non-compliance summary, but for the compliance
            ' audit. It builds area, office, reason and control rows from the audit tables for
            ' plans marked auditoriaActual = 1.
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlReporteResumenIncumplimientoAud As String

            ' idMotivoIncumplimientoSgr is aliased idMotivoIncumplimiento, so the report has the
            ' same column names as ReporteResumenDeIncumplimientosPorDependenciaMotivoControles.
            ' The plan is reached through EstudioAuditoria for the given study, and DISTINCT
            ' removes repeats from the joins.
            sqlReporteResumenIncumplimientoAud = "SELECT DISTINCT ao.idArea, ao.nombreArea, o.idOficina, o.nombreOficina, " + _
                                                 "mi.idMotivoIncumplimientoSgr as idMotivoIncumplimiento, mi.motivo, c.idControl, " + _
                                                 "c.descripcionControl " + _
                                                 "FROM AreaOrganizacional ao, EstudioArea ea, Estudio e, EstudioOficinaAuditoria eo, Oficina o, " + _
                                                 "MotivoIncumplimientoSgr mi, OficinaMotivoIncumpControlAuditoria omi, GuiaCumplControlAuditoria gac, " + _
                                                 "Control c, EstudioAuditoria eau, PlanAuditoria p " + _
                                                 "WHERE eau.idEstudio = @idEstudio " + _
                                                 "AND eau.idPlanAuditoria = p.idPlanAuditoria " + _
                                                 "AND p.auditoriaActual = 1 AND p.idPlanAuditoria = gac.idPlanAuditoria " + _
                                                 "AND ea.idArea = ao.idArea AND ao.idArea = o.idArea AND o.idOficina = eo.idOficina " + _
                                                 "AND eo.idEstudio = e.idEstudio AND eo.idEstudioOficinaAuditoria = omi.idEstudioOficinaAuditoria " + _
                                                 "AND omi.idMotivoIncumplimientoSgr = mi.idMotivoIncumplimientoSgr " + _
                                                 "AND omi.idGuiaCumplControlAud = gac.idGuiaCumplControlAud " + _
                                                 "AND gac.idControl = c.idControl " + _
                                                 "ORDER BY ao.idArea,  o.idOficina,  mi.idMotivoIncumplimientoSgr,c.idControl"

            Dim ds As New DataSet

            Dim args(0) As CmdParameter
            args(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sqlReporteResumenIncumplimientoAud, CommandType.Text, args)


            Return ds

        End Function

        ''' <summary>
        ''' Servicio de acceso a datos
        ''' </summary>
        ''' <param name="fila"></param>
        ''' <param name="db"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ContarAreaEnEstudioAmenazaArea _
                                   (ByVal fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, _
                                    ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer _
                                   Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea.ContarAreaEnEstudioAmenazaArea

            ' Counts the links for the row's threat and area pair using the caller's IDataBase. 0
            ' means the pair is not linked yet and InsertarEstudioAmenazaArea can add it; 1 or
            ' more means a link already exists.
            Dim SqlConsultarCantidadAreas As String
            SqlConsultarCantidadAreas = "SELECT COUNT(*) FROM EstudioAmenazaArea " + _
                                     "WHERE idEstudioAmenaza = @idEstudioAmenaza AND idEstudioArea = @idEstudioArea"

            Dim args(1) As CmdParameter
            args(0) = New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza)
            args(1) = New CmdParameter("@idEstudioArea", fila.idEstudioArea)

            ' COUNT(*) returns 0 when nothing matches, so the CInt conversion receives a non-null
            ' value.
            Return CInt(db.ExecuteScalar(SqlConsultarCantidadAreas, CommandType.Text, args))
        End Function


    End Class

End Namespace
