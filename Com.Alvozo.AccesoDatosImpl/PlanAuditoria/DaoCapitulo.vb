' Provides data access for Capitulo rows and the tables linked to them; each query fills a plain
' DataSet and merges its first table into a new typed dataset. Lookups run by company, id, exact
' or substring description and chapter type, and further queries read chapter types, a chapter's
' norms, the chapter tied to an improvement plan, and an averaged protection figure over areas of
' current audit plans. GuardarCapitulo with its two private helpers and ConsultarNormasPorCapitulo
' run on the caller's IDataBase; the rest locate their own through LocalizadorAccesoDatos. The
' averaged figure comes back in the proteccionExistenteAuditoria column, the same column
' GuardarPEyRRDeAuditoriaCumplNormasParaCapitulo writes.
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Com.Alvozo.AccesoDatos

Namespace PlanAuditoria

    Public Class DaoCapitulo
        Implements AccesoDatos.PlanAuditoria.IDaoCapitulo


        ''' <summary>
        ''' Returns all columns of each chapter of the company; an unknown company gives an empty
        ''' TblCapitulo rather than Nothing.
        ''' </summary>
        Public Function ConsultarCapitulosPorEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapitulosPorEmpresa
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idEmpresa = @idEmpresa"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Filters on idCapitulo alone with no company condition;
        ''' ConsultarCapituloPorIdentificadorParaBusqueda adds one.
        ''' </summary>
        Public Function ConsultarCapituloPorId(ByVal idCapitulo As Integer) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapituloPorId
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idCapitulo = @idCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Exact equality on descripcionCapitulo within one company, unlike
        ''' ConsultarCapituloPorDescripcionParaBusqueda, which matches substrings; an empty table
        ''' means no chapter of that company has this exact text.
        ''' </summary>
        Public Function ConsultarCapituloPorDescripcionAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapituloPorDescripcionAndIdEmpresaParaGuarde
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idEmpresa = @idEmpresa AND descripcionCapitulo = @descripcionCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@descripcionCapitulo", descripcionCapitulo)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Row 0's idCapitulo picks the statement: null, 0 or a negative value inserts, and a
        ''' positive value updates. For example, an id of 7 updates the row with idCapitulo 7 and
        ''' returns 7, while a null id inserts and returns the new identity. Rows after row 0 are
        ''' ignored.
        ''' </summary>
        Public Function GuardarCapitulo(ByVal capitulo As DsCapitulo, ByVal db As IDataBase) As Integer Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.GuardarCapitulo
            ' The null test must come first because reading idCapitulo on a typed row while it is
            ' null throws.
            If (Not (capitulo.TblCapitulo(0).IsidCapituloNull)) Then
                If (capitulo.TblCapitulo(0).idCapitulo > 0) Then
                    Return ActualizarCapitulo(capitulo, db)
                Else
                    Return InsertarCapitulo(capitulo, db)
                End If
            Else
                Return InsertarCapitulo(capitulo, db)
            End If
        End Function

        ''' <summary>
        ''' Inserts row 0 and reads the new key through SCOPE_IDENTITY() in the same batch. The
        ''' converted value (for example 42) is stored in row 0's idCapitulo, so a later
        ''' GuardarCapitulo with this dataset updates instead of inserting again.
        ''' </summary>
        Private Function InsertarCapitulo(ByVal capitulo As DsCapitulo, ByVal db As IDataBase) As Integer

            Dim sql As String = "INSERT INTO Capitulo (	idEmpresa,	descripcionCapitulo,	detalleCapitulo, idTipoCapitulo) VALUES(	@idEmpresa,	@descripcionCapitulo, @detalleCapitulo, @idTipoCapitulo); SELECT SCOPE_IDENTITY();"
            Dim params(3) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", capitulo.TblCapitulo(0).idEmpresa)
            params(1) = New CmdParameter("@descripcionCapitulo", capitulo.TblCapitulo(0).descripcionCapitulo)
            params(2) = New CmdParameter("@detalleCapitulo", capitulo.TblCapitulo(0).detalleCapitulo)
            params(3) = New CmdParameter("@idTipoCapitulo", capitulo.TblCapitulo(0).idTipoCapitulo)
            Dim nuevoId As Integer
            nuevoId = CInt(db.ExecuteScalar(sql, CommandType.Text, params))
            capitulo.TblCapitulo(0).idCapitulo = nuevoId
            Return nuevoId
        End Function

        ''' <summary>
        ''' Overwrites all four data columns of the row whose idCapitulo equals row 0's id and
        ''' returns that id unchanged; the command's outcome is not inspected, so the same id comes
        ''' back even when no row matched.
        ''' </summary>
        Private Function ActualizarCapitulo(ByVal capitulo As DsCapitulo, ByVal db As IDataBase) As Integer
            Dim sql As String = "UPDATE Capitulo SET idEmpresa = @idEmpresa, descripcionCapitulo = @descripcionCapitulo, detalleCapitulo = @detalleCapitulo, idTipoCapitulo = @idTipoCapitulo WHERE idCapitulo = @idCapitulo"
            Dim params(4) As CmdParameter
            params(0) = New CmdParameter("@idCapitulo", capitulo.TblCapitulo(0).idCapitulo)
            params(1) = New CmdParameter("@idEmpresa", capitulo.TblCapitulo(0).idEmpresa)
            params(2) = New CmdParameter("@descripcionCapitulo", capitulo.TblCapitulo(0).descripcionCapitulo)
            params(3) = New CmdParameter("@detalleCapitulo", capitulo.TblCapitulo(0).detalleCapitulo)
            params(4) = New CmdParameter("@idTipoCapitulo", capitulo.TblCapitulo(0).idTipoCapitulo)
            db.ExecuteCommand(sql, CommandType.Text, params)
            Return capitulo.TblCapitulo(0).idCapitulo
        End Function

        ''' <summary>
        ''' Same lookup as ConsultarCapituloPorId, but the chapter must also belong to idEmpresa, so
        ''' an id from another company yields an empty table.
        ''' </summary>
        Public Function ConsultarCapituloPorIdentificadorParaBusqueda(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapituloPorIdentificadorParaBusqueda
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idEmpresa = @idEmpresa AND idCapitulo = @idCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        Public Function ConsultarCapituloPorDescripcionParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapituloPorDescripcionParaBusqueda
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idEmpresa = @idEmpresa AND descripcionCapitulo like @descripcionCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' Wraps the text in % for a substring LIKE match: "Acceso" is sent as "%Acceso%" and
            ' matches "Control de Acceso". Any % or _ in the input passes through and also acts as
            ' a wildcard.
            params(1) = New CmdParameter("@descripcionCapitulo", "%" & descripcionCapitulo & "%")
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Reads the whole TipoCapitulo table through the ExecuteQuery overload that takes no
        ''' parameters.
        ''' </summary>
        Public Function ConsultarTipoCapitulos() As LogicaNegocio.DsTipoCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarTipoCapitulos
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM TipoCapitulo"
            Dim ds As New DsTipoCapitulo
            Dim dsResult As New DataSet
            db.ExecuteQuery(dsResult, sql, CommandType.Text)
            ds.TblTipoCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' The opcion argument is bound to idTipoCapitulo, so it must hold a chapter-type id such
        ''' as those ConsultarTipoCapitulos returns.
        ''' </summary>
        Public Function ConsultarCapitulosPorEmpresaAndTipoAuditoria(ByVal idEmpresa As System.Int32, ByVal opcion As Integer) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarCapitulosPorEmpresaAndTipoAuditoria
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Capitulo WHERE idEmpresa = @idEmpresa AND idTipoCapitulo = @idTipoCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idTipoCapitulo", opcion)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Joins Norma to Capitulo so that only norms of an existing chapter with this id come
        ''' back. It selects only n.* so the rows fit TblNorma, and it runs on the caller's
        ''' IDataBase.
        ''' </summary>
        Public Function ConsultarNormasPorCapitulo(ByVal idCapitulo As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsNorma Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarNormasPorCapitulo
            Dim sql As String = "SELECT n.* FROM Norma n, Capitulo c WHERE c.idCapitulo = @idCapitulo AND n.idCapitulo = c.idCapitulo"
            Dim ds As New DsNorma
            Dim dsResult As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblNorma.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Averages proteccionExistenteAuditoria over each audit area that CapituloAreaAuditoria
        ''' links to this chapter, whose plan has auditoriaActual = 1 and whose area exists in
        ''' AreaOrganizacional, rounded to two decimals: areas at 70.25 and 80.5 give 75.375,
        ''' returned as 75.38. Grouping yields one row per chapter id and description, and none when
        ''' no such area exists; only those three columns are filled.
        ''' </summary>
        Public Function ObtenerPEdeCapituloParaAuditoriaCumplNormas(ByVal idCapitulo As System.Int32) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ObtenerPEdeCapituloParaAuditoriaCumplNormas
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT c.idCapitulo, c.descripcionCapitulo, ROUND(AVG(ca.proteccionExistenteAuditoria),2) as proteccionExistenteAuditoria FROM AreaAuditoria ca, AreaOrganizacional ao, PlanAuditoria p, CapituloAreaAuditoria caa, capitulo c WHERE caa.idCapitulo = @idCapitulo AND ca.idArea = ao.idArea  AND ca.idPlanAuditoria = p.idPlanAuditoria AND p.auditoriaActual = 1 AND caa.idAreaAuditoria = ca.idAreaAuditoria AND caa.idCapitulo = c.idCapitulo GROUP BY c.idCapitulo, c.descripcionCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idCapitulo", idCapitulo)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Writes only the three audit columns of row 0, matched by idCapitulo, and leaves
        ''' description, detail and type untouched. It locates its own IDataBase instead of taking
        ''' the caller's, and a null in any of the four typed columns read here throws.
        ''' </summary>
        Public Sub GuardarPEyRRDeAuditoriaCumplNormasParaCapitulo(ByVal capitulo As LogicaNegocio.DsCapitulo) Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.GuardarPEyRRDeAuditoriaCumplNormasParaCapitulo
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "UPDATE Capitulo SET idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, proteccionExistenteAuditoria = @proteccionExistenteAuditoria, riesgoResidualAuditoria = @riesgoResidualAuditoria WHERE idCapitulo = @idCapitulo"
            Dim params(3) As CmdParameter
            params(0) = New CmdParameter("@idCapitulo", capitulo.TblCapitulo(0).idCapitulo)
            params(1) = New CmdParameter("@idProteccionEmpresaAuditoria", capitulo.TblCapitulo(0).idProteccionEmpresaAuditoria)
            params(2) = New CmdParameter("@proteccionExistenteAuditoria", capitulo.TblCapitulo(0).proteccionExistenteAuditoria)
            params(3) = New CmdParameter("@riesgoResidualAuditoria", capitulo.TblCapitulo(0).riesgoResidualAuditoria)
            db.ExecuteCommand(sql, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Returns only idCapitulo and descripcionCapitulo of the chapter that the improvement plan
        ''' references. The other TblCapitulo columns stay null, and reading them through the typed
        ''' row properties throws.
        ''' </summary>
        Public Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As System.Int32) As LogicaNegocio.DsCapitulo Implements AccesoDatos.PlanAuditoria.IDaoCapitulo.ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT c.idCapitulo, c.descripcionCapitulo FROM Capitulo c, PlanMejoramientoAuditoria pm WHERE pm.idPlanMejoramientoAuditoria = @idPlanMejoramientoAuditoria AND pm.idCapitulo = c.idCapitulo"
            Dim ds As New DsCapitulo
            Dim dsResult As New DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idPlanMejoramientoAuditoria", idPlanMejoramientoAuditoria)
            db.ExecuteQuery(dsResult, sql, CommandType.Text, params)
            ds.TblCapitulo.Merge(dsResult.Tables(0))
            Return ds

        End Function

    End Class
End Namespace
