' Stores and reads audit values for chapters (Capitulo) attached to audited offices
' (OficinaAuditoria) and for chapters by area, using parameterised SQL text against an IDataBase.
' The insert method runs on a database object supplied by the caller, while every other method
' resolves its own through LocalizadorAccesoDatos. Each query fills an untyped DataSet and merges
' its first table into a typed dataset, so column names and aliases in the SQL must match the
' typed table's columns. The two update methods read only the first row of the typed table they
' receive. A chapter-office link must first be created with the insert before the queries over
' CapituloOficinaAuditoria can return it.
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR

    ''' <summary>
    ''' Implements IDaoCapituloOficinaAuditoria and keeps no state between calls; each method builds
    ''' its own SQL, parameters and result dataset.
    ''' </summary>
    Public Class DaoCapituloOficinaAuditoria
        Implements IDaoCapituloOficinaAuditoria

        ''' <summary>
        ''' Creates one CapituloOficinaAuditoria row linking the given office audit to the chapter
        ''' in fila and returns the identity value the database generated for it. Unlike the other
        ''' methods, it uses the db passed in, so the insert runs on whatever connection the caller
        ''' holds.
        ''' </summary>
        Public Function GuardarRelacionCapituloOficinaParaCumplimientoNormas(ByVal idOficinaAuditoria As Integer, _
                                                                             ByVal fila As DsCapitulo.TblCapituloRow, _
                                                                             ByVal db As AccesoDatos.IDataBase) As Integer _
                                                                         Implements IDaoCapituloOficinaAuditoria.GuardarRelacionCapituloOficinaParaCumplimientoNormas
            Dim idCapituloOficinaAud As Integer
            Dim sql As String
            Dim parameters() As CmdParameter

            ' The INSERT and the SELECT SCOPE_IDENTITY() run as one batch, so the scalar that
            ' comes back is the key generated by this insert in this scope, not one from another
            ' session. The vbTab characters only add whitespace inside the SQL.
            sql = "INSERT INTO CapituloOficinaAuditoria ( idOficinaAuditoria," & vbTab & _
                        "idCapitulo) " & _
                    "VALUES(@idOficinaAuditoria," & vbTab & _
                        "@idCapitulo); SELECT SCOPE_IDENTITY(); "

            ' ReDim with upper bound 1 gives two slots, indexes 0 and 1, one for each @
            ' placeholder in the statement.
            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            parameters(1) = New CmdParameter("@idCapitulo", fila.idCapitulo)

            ' SCOPE_IDENTITY() returns a numeric value, so CInt narrows it; a key above
            ' Integer.MaxValue would raise an OverflowException here.
            idCapituloOficinaAud = CInt(db.ExecuteScalar(sql, CommandType.Text, parameters))

            Return idCapituloOficinaAud
        End Function

        ''' <summary>
        ''' Lists the chapters of one office audit within one audit plan, together with their
        ''' protection and residual-risk labels, the office and its area. Because all tables are
        ''' joined in the WHERE clause, a chapter appears only when its idProteccionEmpresaAuditoria
        ''' matches a ProtExistenteRiesgoResidualEmpresa row with both descriptions present, and the
        ''' office has an area. Chapters without that link are left out.
        ''' </summary>
        Public Function ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina(ByVal idOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) _
                        As DsCapituloOficinaAuditoria Implements IDaoCapituloOficinaAuditoria.ConsultarCapitulosDeAuditoriaCumplControlesAsociadasAOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New DsCapituloOficinaAuditoria
            Dim dsTemporal As New DataSet
            Dim parametros() As CmdParameter

            ' The composed labels join valorProteccion and a description text with a hyphen, so
            ' value 3 and text X give "3-X". The area label becomes, for example, "7 - " followed
            ' by the area name. CONVERT to varchar with no length yields at most 30 characters.
            ' idOficinaAuditoria is selected from both oa and coa, and the join makes the two
            ' equal.
            sql = "SELECT DISTINCT coa.idCapituloOficinaAuditoria, oa.idOficinaAuditoria, " & _
                        "c.idCapitulo, " & _
                        "c.descripcionCapitulo, " & _
                        "coa.idOficinaAuditoria, " & _
                        "ISNULL(coa.idProteccionEmpresaAuditoria, 0) AS idProteccionEmpresaAuditoria, " & _
                        "coa.proteccionExsistenteAuditoria, " & _
                        "coa.riesgoResidualAuditoria, " & _
                        "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as proteccionExistente, " & _
                        "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as riesgoResidual, " & _
                        "o.idOficina, o.nombreOficina, " & _
                        "o.creadaPorUsuario, " & _
                        "(CONVERT(VARCHAR, ao.idArea) + ' - ' + ao.nombreArea) as nombreArea " & _
                "FROM  CapituloOficinaAuditoria coa, " & _
                        "Capitulo c, " & _
                        "OficinaAuditoria oa, " & _
                        "ProtExistenteRiesgoResidualEmpresa pe, " & _
                        "ProtExistenteRiesgoResidual p, " & _
                        "DescripcionModificada dr, " & _
                        "DescripcionModificada dp, " & _
                        "Oficina o, " & _
                        "AreaOrganizacional ao " & _
                "WHERE oa.idOficinaAuditoria = @idOficinaAuditoria " & _
                        "AND oa.idPlanAuditoria = @idPlanAuditoria " & _
                        "AND coa.idCapitulo = c.idCapitulo " & _
                        "AND coa.idOficinaAuditoria = oa.idOficinaAuditoria " & _
                        "AND coa.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa " & _
                        "AND pe.idProteccion = p.idProteccion " & _
                        "AND pe.idDescripcionRR = dr.idDescripcion " & _
                        "AND pe.idDescripcionPE = dp.idDescripcion " & _
                        "AND oa.idOficina = o.idOficina " & _
                        "AND o.idArea = ao.idArea"


            ' The parameter names must match the @ placeholders in the SQL exactly, because the
            ' values are bound by name.
            ReDim parametros(1)
            parametros(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            parametros(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            ' ExecuteQuery fills dsTemporal, and the only result set ends up as Tables(0).
            db.ExecuteQuery(dsTemporal, sql, CommandType.Text, parametros)

            ' Merge copies the rows into the typed table by column name. A column whose alias
            ' differs from the typed column's name does not fill that column.
            ds.TblCapituloOficinaAuditoria.Merge(dsTemporal.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Returns one row per office audit holding the average of proteccionExsistenteAuditoria
        ''' across its chapters, rounded to two decimals. AVG skips NULL values. With no chapters
        ''' linked, the table comes back empty.
        ''' </summary>
        Public Function ObtenerPEdeOficinaSegunAuditoriaCumplNormasSGR(ByVal idOficinaAuditoria As Integer) As DsCapituloOficinaAuditoria _
                                        Implements IDaoCapituloOficinaAuditoria.ObtenerPEdeOficinaSegunAuditoriaCumplNormasSGR
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New DsCapituloOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim parameters() As CmdParameter

            ' If the column is decimal, chapter values 2, 3 and 3 average to 2.67. On an integer
            ' column, SQL Server's AVG would truncate to 2 before ROUND runs. The alias keeps the
            ' column's spelling so the merge maps it onto the typed column.
            sql = "SELECT eo.idOficinaAuditoria, o.idOficina, o.descripcionOficina, " & _
                        "ROUND(AVG(eo.proteccionExsistenteAuditoria),2) as proteccionExsistenteAuditoria " & _
                    "FROM  CapituloOficinaAuditoria eo, OficinaAuditoria oa, Oficina o " & _
                    "WHERE eo.idOficinaAuditoria = @idOficinaAuditoria " & _
                        "AND eo.idOficinaAuditoria = oa.idOficinaAuditoria " & _
                        "AND oa.idOficina= o.idOficina " & _
                    "GROUP BY eo.idOficinaAuditoria, o.idOficina, o.descripcionOficina"

            ReDim parameters(0)
            parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, parameters)

            ds.TblCapituloOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Copies the protection, residual-risk and protection-company values from the first row of
        ''' the supplied chapter-office table onto the matching OficinaAuditoria row. Any further
        ''' rows are ignored. An empty table fails on the row index, and a DBNull in a typed column
        ''' throws when its property is read.
        ''' </summary>
        Public Sub GuardarPEyRRDeAuditoriaCumplNormasSGRParaOficina(ByVal oficina As DsCapituloOficinaAuditoria) _
                    Implements IDaoCapituloOficinaAuditoria.GuardarPEyRRDeAuditoriaCumplNormasSGRParaOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim parameters() As CmdParameter

            ' The target is OficinaAuditoria, the office-level record, not
            ' CapituloOficinaAuditoria. Its column is spelled proteccionExistenteAuditoria, unlike
            ' the chapter table's proteccionExsistenteAuditoria.
            sql = "UPDATE OficinaAuditoria " & _
                    "SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                        "riesgoResidualAuditoria = @riesgoResidualAuditoria, " & _
                        "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria " & _
                    "WHERE idOficinaAuditoria = @idOficinaAuditoria"

            ReDim parameters(3)
            parameters(0) = New CmdParameter("@proteccionExistenteAuditoria", oficina.TblCapituloOficinaAuditoria(0).proteccionExsistenteAuditoria)
            parameters(1) = New CmdParameter("@riesgoResidualAuditoria", oficina.TblCapituloOficinaAuditoria(0).riesgoResidualAuditoria)
            parameters(2) = New CmdParameter("@idProteccionEmpresaAuditoria", oficina.TblCapituloOficinaAuditoria(0).idProteccionEmpresaAuditoria)
            parameters(3) = New CmdParameter("@idOficinaAuditoria", oficina.TblCapituloOficinaAuditoria(0).idOficinaAuditoria)

            db.ExecuteCommand(sql, CommandType.Text, parameters)

        End Sub
        ''' <summary>
        ''' Returns, for one chapter, every office-audit row in the given area that belongs to the
        ''' plan flagged auditoriaActual = 1. Nothing is joined to the protection tables, so rows
        ''' without a protection-company link are kept, and ISNULL reports that link as 0.
        ''' </summary>
        Public Function ConsultarDatosPEParaCumplNormasDeAreaAndCapitulo(ByVal idArea As Integer, ByVal idCapitulo As Integer) As DsCapituloOficinaAuditoria _
                                Implements IDaoCapituloOficinaAuditoria.ConsultarDatosPEParaCumplNormasDeAreaAndCapitulo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New DsCapituloOficinaAuditoria
            Dim dsTemp As New DataSet
            Dim parameters() As CmdParameter

            sql = "SELECT co.idCapituloOficinaAuditoria, co.idOficinaAuditoria, " & _
                        "co.idCapitulo, " & _
                        "c.descripcionCapitulo, " & _
                        "ISNULL(co.idProteccionEmpresaAuditoria, 0) as idProteccionEmpresaAuditoria, " & _
                        "co.proteccionExsistenteAuditoria, " & _
                        "co.riesgoResidualAuditoria " & _
                    "FROM CapituloOficinaAuditoria co, OficinaAuditoria oa, Capitulo c, PlanAuditoria p " & _
                    "WHERE c.idCapitulo = @idCapitulo AND " & _
                            "oa.idArea = @idArea AND " & _
                            "oa.idOficinaAuditoria = co.idOficinaAuditoria AND " & _
                            "co.idCapitulo = c.idCapitulo AND " & _
                            "oa.idPlanAuditoria = p.idPlanAuditoria AND " & _
                            "p.auditoriaActual = 1"

            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idArea", idArea)
            parameters(1) = New CmdParameter("@idCapitulo", idCapitulo)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, parameters)

            ds.TblCapituloOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Averages proteccionExsistenteAuditoria for one chapter across all offices of the area in
        ''' the current plan, and returns at most one row. The alias is spelled
        ''' proteccionExistenteAuditoria so that it merges into DsCapituloAreaAuditoria's column of
        ''' that name.
        ''' </summary>
        Public Function ObtenerPEdeCapituloPorAreaParaAuditoriaCumplNormas(ByVal idArea As Integer, ByVal idCapitulo As Integer) As DsCapituloAreaAuditoria _
                            Implements IDaoCapituloOficinaAuditoria.ObtenerPEdeCapituloPorAreaParaAuditoriaCumplNormas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As New DsCapituloAreaAuditoria
            Dim dsTemp As New DataSet
            Dim parameters() As CmdParameter

            sql = "SELECT co.idCapitulo, c.descripcionCapitulo, " & _
                        "ROUND(AVG(co.proteccionExsistenteAuditoria),2) as proteccionExistenteAuditoria " & _
                    "FROM CapituloOficinaAuditoria co, OficinaAuditoria oa, Capitulo c, PlanAuditoria p " & _
                    "WHERE c.idCapitulo = @idCapitulo AND " & _
                            "oa.idArea = @idArea AND " & _
                            "oa.idOficinaAuditoria = co.idOficinaAuditoria AND " & _
                            "co.idCapitulo = c.idCapitulo AND " & _
                            "oa.idPlanAuditoria = p.idPlanAuditoria AND " & _
                            "p.auditoriaActual = 1 " & _
                    "GROUP BY  co.idCapitulo, c.descripcionCapitulo"

            ' Both area methods take the same two parameters, so the same binding is needed here
            ' as in ConsultarDatosPEParaCumplNormasDeAreaAndCapitulo.
            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idArea", idArea)
            parameters(1) = New CmdParameter("@idCapitulo", idCapitulo)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, parameters)

            ds.TblCapituloAreaAuditoria.Merge(dsTemp.Tables(0))

            Return ds

        End Function
        ''' <summary>
        ''' Writes the first row of the supplied area table onto the CapituloAreaAuditoria row keyed
        ''' by idAreaAuditoria and idCapitulo. No row is inserted, so when that pair does not exist
        ''' yet the update changes nothing and raises no error.
        ''' </summary>
        Public Sub GuardarPEyRRDeCapituloEnCumplNormasEnArea(ByVal capituloAreaAud As DsCapituloAreaAuditoria) _
                    Implements IDaoCapituloOficinaAuditoria.GuardarPEyRRDeCapituloEnCumplNormasEnArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim parameters() As CmdParameter

            sql = "UPDATE CapituloAreaAuditoria " & _
                    "SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                        "riesgoResidualAuditoria = @riesgoResidualAuditoria, " & _
                        "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria " & _
                    "WHERE idAreaAuditoria = @idAreaAuditoria AND " & _
                            "idCapitulo = @idCapitulo"

            ' Five slots: three values to set and the two key columns that pick the row.
            ReDim parameters(4)
            parameters(0) = New CmdParameter("@proteccionExistenteAuditoria", capituloAreaAud.TblCapituloAreaAuditoria(0).proteccionExistenteAuditoria)
            parameters(1) = New CmdParameter("@riesgoResidualAuditoria", capituloAreaAud.TblCapituloAreaAuditoria(0).riesgoResidualAuditoria)
            parameters(2) = New CmdParameter("@idProteccionEmpresaAuditoria", capituloAreaAud.TblCapituloAreaAuditoria(0).idProteccionEmpresaAuditoria)
            parameters(3) = New CmdParameter("@idAreaAuditoria", capituloAreaAud.TblCapituloAreaAuditoria(0).idAreaAuditoria)
            parameters(4) = New CmdParameter("@idCapitulo", capituloAreaAud.TblCapituloAreaAuditoria(0).idCapitulo)

            db.ExecuteCommand(sql, CommandType.Text, parameters)

        End Sub

        ''' <summary>
        ''' Returns one chapter's values for one office audit, with descripcionRiesgo built as
        ''' valorProteccion, a hyphen and the residual-risk text, for example "3-X". The inner joins
        ''' drop the row when the chapter has no protection-company link, which gives an empty
        ''' table.
        ''' </summary>
        Public Function ConsultarPorcentajeCumplimientoCapituloEnOficina(ByVal idOficinaAuditoria As Integer, ByVal idCapitulo As Integer) _
                        As DsCapituloOficinaAuditoria Implements IDaoCapituloOficinaAuditoria.ConsultarPorcentajeCumplimientoCapituloEnOficina
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim parameters() As CmdParameter
            Dim ds As New DsCapituloOficinaAuditoria
            Dim dsTemp As New DataSet

            sql = "SELECT c.idCapitulo, c.descripcionCapitulo, coa.proteccionExsistenteAuditoria, " & _
                        "coa.riesgoResidualAuditoria, " & _
                        "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as descripcionRiesgo " & _
                        "FROM CapituloOficinaAuditoria coa, ProtExistenteRiesgoResidualEmpresa pe, " & _
                                "ProtExistenteRiesgoResidual p, DescripcionModificada dr, Capitulo c, OficinaAuditoria oa " & _
                        "WHERE coa.idOficinaAuditoria = @idOficinaAuditoria AND " & _
                                "coa.idCapitulo = @idCapitulo AND " & _
                                "coa.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa AND " & _
                                "pe.idProteccion = p.idProteccion AND " & _
                                "pe.idDescripcionRR = dr.idDescripcion AND " & _
                                "coa.idCapitulo = c.idCapitulo AND " & _
                                "coa.idOficinaAuditoria = oa.idOficinaAuditoria"

            ReDim parameters(1)
            parameters(0) = New CmdParameter("@idOficinaAuditoria", idOficinaAuditoria)
            parameters(1) = New CmdParameter("@idCapitulo", idCapitulo)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, parameters)

            ds.TblCapituloOficinaAuditoria.Merge(dsTemp.Tables(0))

            Return ds


        End Function
        ''' <summary>
        ''' Lists each chapter of the company that has at least one office audit in the given plan,
        ''' paired with its valorProteccion. The protection link is taken from Capitulo's own
        ''' idProteccionEmpresaAuditoria, not from CapituloOficinaAuditoria. DISTINCT collapses the
        ''' repeats that arise when several offices hold the same chapter.
        ''' </summary>
        Public Function ConsultarPEdeCapitulosEnAuditoriaActual(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer) _
                                            As DsCapitulo Implements IDaoCapituloOficinaAuditoria.ConsultarPEdeCapitulosEnAuditoriaActual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim parameters() As CmdParameter
            Dim ds As New DsCapitulo
            Dim dsTemp As New DataSet

            sql = "SELECT DISTINCT c.idCapitulo, p.valorProteccion " & _
                    "FROM Capitulo c, ProtExistenteRiesgoResidualEmpresa pe, " & _
                        "ProtExistenteRiesgoResidual p, CapituloOficinaAuditoria coa, OficinaAuditoria oa " & _
                    "WHERE c.idEmpresa = @idEmpresa AND " & _
                        "oa.idPlanAuditoria = @idPlanAuditoria AND " & _
                        "oa.idOficinaAuditoria = coa.idOficinaAuditoria AND " & _
                        "coa.idCapitulo = c.idCapitulo AND " & _
                        "c.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa AND " & _
                        "pe.idProteccion = p.idProteccion"

            ReDim parameters(1)

            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)

            db.ExecuteQuery(dsTemp, sql, CommandType.Text, parameters)

            ' The result is merged into DsCapitulo.TblCapitulo, so only idCapitulo and
            ' valorProteccion are filled. Every other column keeps its default or stays null.
            ds.TblCapitulo.Merge(dsTemp.Tables(0))

            Return ds


        End Function
    End Class

End Namespace
