Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Clase para el mantenimiento de la entidad EstudioAmenazaActivo en base de datos
    ''' </summary>
    Public Class DaoEstudioAmenazaActivo
        Implements IDaoEstudioAmenazaActivo

        ''' <summary>
        ''' Consulta los activos relacionados con la amenfza de la empresa en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenaza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Conjunto de objetos de activos amenaza obtenidos en la consulta</returns>
        Public Function ConsultarActivosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaActivo Implements IDaoEstudioAmenazaActivo.ConsultarActivosAmenaza
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Keeping the study filter in the ON clause returns every asset of the company. Assets
            ' not linked to this study come back with idEstudioAmenazaActivo = 0 through ISNULL.
            Dim sSql As String = "SELECT a.idActivo, a.descripcionActivo, a.valorActivo, ISNULL(eaa.idEstudioAmenazaActivo,0) AS idEstudioAmenazaActivo FROM ActivoImpactado a LEFT OUTER JOIN EstudioAmenazaActivo eaa ON eaa.idActivo = a.idActivo AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  ORDER BY a.idActivo"
            Dim miDataset As New DsEstudioAmenazaActivo()
            Dim dsResultado As New DataSet

            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            ' Columns are matched by name, so the aliases must equal the typed table's columns.
            miDataset.TblEstudioAmenazaActivo.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function


        ''' <summary>
        ''' Elimina la amenza de los activos en base de datos
        ''' </summary>
        ''' <param name="id">Identificador ya sea de la amenza o el activo</param>
        ''' <param name="db">Conexion a la base de datos</param>
        Public Sub EliminarEstudioAmenazaActivo(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEstudioAmenazaActivo.EliminarEstudioAmenazaActivo
            ' Deletes one link by its own key. An unknown id affects zero rows.
            Dim sqlCmd As String = "DELETE FROM EstudioAmenazaActivo WHERE idEstudioAmenazaActivo = @idEstudioAmenazaActivo"
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenazaActivo", id)}
            db.ExecuteCommand(sqlCmd, CommandType.Text, cmdParams)
        End Sub

        ''' <summary>
        ''' Inserta la amenza de los activos en base de datos
        ''' </summary>
        ''' <param name="estudioAmenazaActivo">Clase que representa la actualizacion del activo y la amenaza</param>
        ''' <param name="db">Conexion a la base da datos</param>
        ''' <returns>Identificador de la actualizacion en base de datos</returns>
        Public Function InsertarEstudioAmenazaActivo(ByVal estudioAmenazaActivo As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaActivo.InsertarEstudioAmenazaActivo
            ' No duplicate check is made here.
            ' ContarEstudioAmenazaActivoPorIdEstudioAmenazaAndIdActivo gives the existing count
            ' for the pair.
            Dim id As Integer
            Dim cmdParams As CmdParameter() = {
                New CmdParameter("@idEstudioAmenaza", estudioAmenazaActivo.idEstudioAmenaza),
                New CmdParameter("@idActivo", estudioAmenazaActivo.idActivo())}
            ' Insert and SCOPE_IDENTITY() share one batch, so the key read is the one from this
            ' insert and not from a trigger. The numeric result is narrowed to Integer.
            Dim sqlCmd As String = "INSERT INTO EstudioAmenazaActivo (" +
                       "	idEstudioAmenaza," +
                       "	idActivo" +
                       ") VALUES(" +
                       "	@idEstudioAmenaza," +
                       "	@idActivo); SELECT SCOPE_IDENTITY(); "
            id = CType(db.ExecuteScalar(sqlCmd, CommandType.Text, cmdParams), Integer)
            ' The new key is copied into the row so the caller holds the stored link.
            estudioAmenazaActivo.idEstudioAmenazaActivo = id
            Return id
        End Function

        ''' <summary>
        ''' Cuenta la amenza de los activos en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenza</param>
        ''' <returns>Cantidad obtenida en la consulta</returns>
        Public Function ContarIdEstudioAmenazaEnEstudioAmenazaActivo(ByVal idEstudioAmenaza As Integer) As Integer Implements IDaoEstudioAmenazaActivo.ContarIdEstudioAmenazaEnEstudioAmenazaActivo
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' COUNT(*) always yields one row; 0 means the study has no asset links.
            Dim sSql As String = "SELECT COUNT(*) FROM EstudioAmenazaActivo WHERE idEstudioAmenaza = @idEstudioAmenaza "
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Dim total As Integer = CType(Db.ExecuteScalar(sSql, CommandType.Text, cmdParams), Integer)
            Return total
        End Function


        ''' <summary>
        ''' Consulta los activos afectados por la amenaza en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
        ''' <returns>Conjunto de objetos de activos obtenidos en la consulta</returns>
        Public Function ConsultarTotalActivosAfectadosPorUnaAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaActivo Implements IDaoEstudioAmenazaActivo.ConsultarTotalActivosAfectadosPorUnaAmenaza
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' This is an inner join, so only linked assets appear and idEstudioAmenazaActivo is
            ' never 0 here, unlike ConsultarActivosAmenaza. There is no company filter; the study
            ' alone decides the rows.
            Dim sSql As String = "SELECT a.idActivo, a.descripcionActivo, a.valorActivo, eaa.idEstudioAmenazaActivo FROM ActivoImpactado a, EstudioAmenazaActivo eaa WHERE(eaa.idEstudioAmenaza = @idEstudioAmenaza) AND eaa.idActivo = a.idActivo  ORDER BY a.idActivo"
            Dim miDataset As New DsEstudioAmenazaActivo()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaActivo.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Cuenta las amenzas relacionados con el activo en base de datos
        ''' </summary>
        ''' <param name="fila">Clase que representa la actualizacion de la amenza con el activo</param>
        ''' <param name="db">Conexion a la base de datos</param>
        ''' <returns>Cantidad de relaciones amenaza-activo en base de datos</returns>
        Public Function ContarEstudioAmenazaActivoPorIdEstudioAmenazaAndIdActivo(ByVal fila As DsEstudioAmenazaActivo.TblEstudioAmenazaActivoRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaActivo.ContarEstudioAmenazaActivoPorIdEstudioAmenazaAndIdActivo
            ' Runs on the caller's db. A result above 1 means the same study-asset pair was stored
            ' more than once.
            Dim sSql As String = "SELECT COUNT(*) FROM EstudioAmenazaActivo WHERE idEstudioAmenaza = @idEstudioAmenaza AND idActivo = @idActivo"
            Dim cmdParams As CmdParameter() = {New CmdParameter("@idEstudioAmenaza", fila.idEstudioAmenaza), New CmdParameter("@idActivo", fila.idActivo)}
            Dim total As Integer = CType(db.ExecuteScalar(sSql, CommandType.Text, cmdParams), Integer)
            Return total
        End Function

        ''' <summary>
        ''' Consulta los activos relacionados con la amenza y falos activios de la empresa en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identifiicador de la amenaza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idActivo">Identificador del activo</param>
        ''' <returns>Conjunto de objetos de activos amenaza obtenidos en la consulta</returns>
        Public Function ConsultarActivoAmenazaParaBusquedaPorIdActivo(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idActivo As Integer) As DsEstudioAmenazaActivo Implements IDaoEstudioAmenazaActivo.ConsultarActivoAmenazaParaBusquedaPorIdActivo
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' An asset of another company, or an unknown idActivo, gives an empty table. An
            ' unlinked asset comes back with idEstudioAmenazaActivo = 0.
            Dim sSql As String = "SELECT a.idActivo, a.descripcionActivo, a.valorActivo, ISNULL(eaa.idEstudioAmenazaActivo,0) AS idEstudioAmenazaActivo FROM ActivoImpactado a LEFT OUTER JOIN EstudioAmenazaActivo eaa ON eaa.idActivo = a.idActivo AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  AND a.idActivo = @idActivo ORDER BY a.idActivo"
            Dim miDataset As New DsEstudioAmenazaActivo()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza),
                New CmdParameter("@idActivo", idActivo)}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaActivo.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function

        ''' <summary>
        ''' Consulta los activos relacionados con la amenza y falos activios de la empresa en base de datos
        ''' </summary>
        ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="descripcionActivo">Descripcion del activo</param>
        ''' <returns>Conjunto de objetos de activos amenaza obtenidos en la consulta</returns>
        Public Function ConsultarActivosAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEstudioAmenazaActivo Implements IDaoEstudioAmenazaActivo.ConsultarActivosAmenazaParaBusquedaPorDescripcion
            Dim Db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sSql As String = "SELECT a.idActivo, a.descripcionActivo, a.valorActivo, ISNULL(eaa.idEstudioAmenazaActivo,0) AS idEstudioAmenazaActivo FROM ActivoImpactado a LEFT OUTER JOIN EstudioAmenazaActivo eaa ON eaa.idActivo = a.idActivo AND eaa.idEstudioAmenaza=@idEstudioAmenaza WHERE a.idEmpresa = @idEmpresa  AND a.descripcionActivo like @descripcionActivo ORDER BY a.idActivo"
            Dim miDataset As New DsEstudioAmenazaActivo()
            Dim dsResultado As New DataSet
            Dim cmdParams As CmdParameter() = {
                New CmdParameter("@idEmpresa", idEmpresa),
                New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza),
                New CmdParameter("@descripcionActivo", "%" & descripcionActivo & "%")}
            Db.ExecuteQuery(dsResultado, sSql, CommandType.Text, cmdParams)
            miDataset.TblEstudioAmenazaActivo.Merge(dsResultado.Tables(0))
            Return miDataset
        End Function
    End Class

End Namespace
