Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
''' <summary>
''' Data access for EstudioCategoria and its monitoring and audit tables. All values reach SQL as
''' CmdParameter values. Methods with a db argument run on the IDataBase the caller passes; the rest
''' obtain one from LocalizadorAccesoDatos.
''' </summary>
Public Class DaoCategoriaRiesgoEstudio
    Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio

    ''' <summary>
    ''' Lists the company's risk categories marked against one study, one row per category, on the
    ''' caller's db. Example: company categories 1, 2 and 3, where only 2 is attached to the study
    ''' as idEstudioCategoria 14, give (1, 0), (2, 14) and (3, 0), ordered by idCategoriaRiesgo.
    ''' Callers can therefore test idEstudioCategoria for 0 to tell unattached categories apart.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPoridEmpresa(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPoridEmpresa
        ' The idEstudio test sits in the ON clause, not in WHERE, so every category of the company
        ' is returned even when it is not yet attached to the study. Such categories come back
        ' with idEstudioCategoria 0. Moving the test into WHERE would silently drop them.
        Dim sel As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, ISNULL(ecr.idEstudioCategoria,0) AS idEstudioCategoria " +
                            "FROM CategoriaRiesgo cr LEFT OUTER JOIN EstudioCategoria ecr ON ecr.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ecr.idEstudio= @idEstudio" +
                            " WHERE cr.idEmpresa = @idEmpresa ORDER BY cr.idCategoriaRiesgo"
        ' The typed DataSet is what callers receive. The query is first read into the untyped
        ' dsTemp and then copied across, and every query method here that returns a typed set
        ' follows that pattern.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        ' VB declares arrays by last index, so (1) holds two parameters. Every array here must be
        ' sized to the number of placeholders in the SQL.
        Dim cmdParams(1) As CmdParameter
        ' Both ids travel as parameters. A study id that has no EstudioCategoria rows makes the ON
        ' clause match nothing, so every category of the company still comes back, each with
        ' idEstudioCategoria 0.
        cmdParams(0) = New CmdParameter("@idEmpresa", idEmpresa)
        cmdParams(1) = New CmdParameter("@idEstudio", idEstudio)
        ' ExecuteQuery is handed dsTemp to fill, and only the first table in it is read
        ' afterwards.
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ' Merge matches columns by name, so the SQL aliases must equal the typed column names.
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Deletion is delegated to SP_EliminarEstudioCategoria together with Etapa, on the caller's
    ''' db. What else it removes is decided by the procedure.
    ''' </summary>
    Public Sub EliminarEstudioCategoria(ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal Etapa As String, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.EliminarEstudioCategoria
        ' With CommandType.StoredProcedure the string is the procedure's name, not SQL text. The
        ' three parameter names have to be the ones the procedure declares.
        Dim storeProcedure As String = "SP_EliminarEstudioCategoria"
        Dim cmdParams(2) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        cmdParams(1) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        ' Etapa is passed through as a string. What it changes is decided inside the procedure,
        ' not here.
        cmdParams(2) = New CmdParameter("@Etapa", Etapa)

        ' This overload runs through ExecuteNonQuery, while the other delete and the updates use
        ' ExecuteCommand. Both are methods of the IDataBase the caller passed.
        db.ExecuteNonQuery(storeProcedure, Data.CommandType.StoredProcedure, cmdParams)
    End Sub

    ''' <summary>
    ''' Deletes by key only. A key that matches no row affects nothing and raises no SQL error.
    ''' </summary>
    Public Sub EliminarEstudioCategoria(ByVal id As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.EliminarEstudioCategoria
        ' Only the EstudioCategoria row is removed. Rows in other tables keyed by the same
        ' idEstudioCategoria, such as those in EstudioCategoriaMonitoreo, are not removed by this
        ' statement.
        Dim sel As String = "DELETE FROM EstudioCategoria WHERE idEstudioCategoria = @idEstudioCategoria"
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", id)
        db.ExecuteCommand(sel, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Inserts one category into a study from a typed row and returns the new idEstudioCategoria,
    ''' on the caller's db. The row must already hold idCategoriaRiesgo, idEstudio and idUsuario.
    ''' </summary>
    Public Function InsertarEstudioCategoria(ByVal estudioCategoria As LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.InsertarEstudioCategoria
        ' SCOPE_IDENTITY returns the identity created by this INSERT in this scope, so rows
        ' inserted by triggers on other tables do not change it. The value comes back as a numeric
        ' and is converted to Integer on assignment.
        Dim ins As String = "INSERT INTO EstudioCategoria " +
                            "(	idCategoriaRiesgo," +
                                "	idEstudio, " +
        "seleccionCategoria, idUsuario) " +
        "VALUES (@idCategoriaRiesgo, " +
                "@idEstudio, " +
        "@seleccionCategoria, @idUsuario); " +
        "SELECT SCOPE_IDENTITY(); "
        Dim id As Integer

        ' Four parameters match the four placeholders. promedioImpacto, posicionCategoria and the
        ' monitoring columns are not in the INSERT, so the new row takes whatever the table gives
        ' them by default.
        Dim cmdParams(3) As CmdParameter
        cmdParams(0) = New CmdParameter("@idCategoriaRiesgo", estudioCategoria.idCategoriaRiesgo)
        cmdParams(1) = New CmdParameter("@idEstudio", estudioCategoria.idEstudio)
        cmdParams(2) = New CmdParameter("@idUsuario", estudioCategoria.idUsuario)
        ' A false flag is sent as the integer 0 and a true flag as the Boolean value itself, so
        ' the parameter's value type differs between the two branches.
        If (estudioCategoria.seleccionCategoria = False) Then
            cmdParams(3) = New CmdParameter("@seleccionCategoria", 0)
        Else
            cmdParams(3) = New CmdParameter("@seleccionCategoria", estudioCategoria.seleccionCategoria)
        End If

        ' The INSERT and the SELECT travel as one batch in a single command, so SCOPE_IDENTITY
        ' runs in the INSERT's scope. Sending them as two separate commands would make
        ' SCOPE_IDENTITY return NULL.
        id = db.ExecuteScalar(ins, Data.CommandType.Text, cmdParams)
        ' The new key is written back onto the row, so the caller holds it without re-reading the
        ' table.
        estudioCategoria.idEstudioCategoria = id
        ' The value returned is the same key just written onto the row.
        Return id
    End Function

    ''' <summary>
    ''' Lists every category attached to a study with company and study names and the category
    ''' detail, one row per EstudioCategoria, ordered by idCategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPorIdEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Comma joins act as inner joins, so a category whose study or company row is missing is
        ' not returned.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, c.descripcionCategoria, ec.promedioImpacto, e.nombreEmpresa, es.nombreEstudio, c.detalleCategoria ,ec.seleccionCategoria, ec.posicionCategoria " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, Empresa e, Estudio es " +
                            "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo AND es.idEstudio = ec.idEstudio AND e.idEmpresa= es.idEmpresa  ORDER BY ec.idCategoriaRiesgo "
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        ' An unknown study id gives an empty table, not an error.
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Report variant that hands back the DataSet straight from ExecuteQuery. Its columns carry the
    ''' types the provider reads, not those of the typed table.
    ''' </summary>
    Public Function ReporteCategoriaRiesgoSelecionada(ByVal idEstudio As Integer) As DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ReporteCategoriaRiesgoSelecionada

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Same columns as ConsultarCategoriaRiesgoPorIdEstudio, restricted to selected categories
        ' and returned as an untyped DataSet.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, " +
                            "c.descripcionCategoria, ec.promedioImpacto, e.nombreEmpresa, es.nombreEstudio, c.detalleCategoria ,ec.seleccionCategoria, ec.posicionCategoria " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, Empresa e, Estudio es " +
                            "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo AND es.idEstudio = ec.idEstudio AND e.idEmpresa = es.idEmpresa AND ec.seleccionCategoria = 1 " +
                            " ORDER BY ec.idCategoriaRiesgo "
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ' dsTemp itself is returned without the Merge step the typed methods use, so callers index
        ' Tables(0) and read the columns by name.
        Return dsTemp
    End Function

    ''' <summary>
    ''' Writes the row's seleccionCategoria back to its EstudioCategoria row, on the caller's db.
    ''' With no As clause the function's return type is Object, so callers receive the row untyped
    ''' and must cast it.
    ''' </summary>
    Public Function ActualizarEstudioCategoria(ByVal fila As LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarEstudioCategoria
        ' Only the selection flag changes. The same row object is returned as it was passed in.
        Dim sel As String = "UPDATE EstudioCategoria SET seleccionCategoria = @seleccionCategoria " +
                            "WHERE idEstudioCategoria = @idEstudioCategoria"
        Dim cmdParams(1) As CmdParameter
        ' The row must already hold its key, for example one set by InsertarEstudioCategoria or
        ' read by a query here. A key of 0, or any key with no row, updates nothing.
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", fila.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@seleccionCategoria", fila.seleccionCategoria)
        db.ExecuteCommand(sel, Data.CommandType.Text, cmdParams)
        ' The SQL does not touch the row object, so its RowState and values are the same as when
        ' it was passed in.
        Return fila
    End Function

    ''' <summary>
    ''' promedioImpacto is stored as an Integer, so any fraction must be resolved by the caller.
    ''' </summary>
    Public Sub ColocarPromedioImpacto(ByVal idEstudioCategoria As Integer, ByVal promedioImpacto As Integer) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ColocarPromedioImpacto
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Example: if the caller has an average of 3.6, it must choose 3 or 4 before calling. VB's
        ' CInt would give 4.
        Dim sel As String = "UPDATE EstudioCategoria SET promedioImpacto = @promedioImpacto WHERE idEstudioCategoria = @idEstudioCategoria"
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@promedioImpacto", promedioImpacto)
        db.ExecuteCommand(sel, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Stores one category's rank in the study. ConsultarPosicionPorImpactoDeCategoriasPorEstudio
    ''' and ConsultarPosicionPorImpactoDeCategoriasPorEstudioPorChurman sort by this column.
    ''' </summary>
    Public Sub AsignarPosicion(ByVal idEstudioCategoria As Integer, ByVal posicionCategoria As Integer) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.AsignarPosicion
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Assigning a position also resets seleccionCategoria to 0. After any re-ranking, a
        ' category drops out of every query below that filters on seleccionCategoria = 1 until it
        ' is selected again through ActualizarEstudioCategoria.
        Dim sel As String = "UPDATE EstudioCategoria SET posicionCategoria = @posicionCategoria, seleccionCategoria = 0 WHERE idEstudioCategoria = @idEstudioCategoria"
        ' The position is written as given, with no check against the other categories, so two
        ' categories can end up holding the same position. A key with no row changes nothing.
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@posicionCategoria", posicionCategoria)
        db.ExecuteCommand(sel, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Lists the study's categories by descending promedioImpacto. Unlike
    ''' ConsultarCategoriaRiesgoPorIdEstudio it does not join Empresa or Estudio, so it does not
    ''' return their names, and a category is not dropped when one of those rows is missing.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoPorIdEstudioOrdenadoPorPromedio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPorIdEstudioOrdenadoPorPromedio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Highest average first. Rows with equal promedioImpacto come back in no defined order,
        ' and NULL averages sort last.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, c.descripcionCategoria, ec.promedioImpacto, ec.posicionCategoria" +
                            " FROM EstudioCategoria ec, CategoriaRiesgo c" +
                            " WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            " ORDER BY ec.promedioImpacto DESC  "
        ' posicionCategoria comes back with the average, so callers can set the stored rank beside
        ' the average order.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function
    ''' <summary>
    ''' Same ordering as the method above, with the summed Calificacion totals as the tie-breaker.
    ''' It carries no Implements clause, so it is reached only through the concrete class, not
    ''' through IDaoCategoriaRiesgoEstudio.
    ''' </summary>
    Public Function ConsultarCategoriaRiesgoOrdenadoPorPromedioPuntaje(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The INNER JOIN to the Calificacion subquery drops any category with no Calificacion rows
        ' for this study. Ties on promedioImpacto are broken by the summed total. Example: two
        ' categories averaging 4, with Puntaje 30 and 25, come out in that order.
        Dim sel As String = "SELECT EstudioCategoria.idEstudioCategoria, EstudioCategoria.idCategoriaRiesgo, EstudioCategoria.idEstudio, CategoriaRiesgo.descripcionCategoria, EstudioCategoria.promedioImpacto, EstudioCategoria.posicionCategoria FROM EstudioCategoria INNER JOIN CategoriaRiesgo ON EstudioCategoria.idCategoriaRiesgo = CategoriaRiesgo.idCategoriaRiesgo INNER JOIN (SELECT idEstudioCategoria, SUM(total) AS Puntaje FROM Calificacion WHERE idEstudio = @idEstudio GROUP BY idEstudioCategoria) AS Califica ON EstudioCategoria.idEstudioCategoria = Califica.idEstudioCategoria WHERE EstudioCategoria.idEstudio = @idEstudio ORDER BY EstudioCategoria.promedioImpacto DESC, Califica.Puntaje DESC "
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        ' @idEstudio appears twice in the SQL, once in the subquery and once in the outer WHERE,
        ' and this one parameter serves both.
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ' Puntaje is not in the select list, so callers see only the order it produces, not the
        ' totals themselves.
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' Lists the study's selected categories with a combined id-and-description label, ordered by
    ''' idCategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarCategoriasCriticasPorEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasCriticasPorEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Example of identificadorDescripcion: category 7 described as Fraude reads "7   Fraude",
        ' with three spaces between. Only selected categories are returned.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, CONVERT(VARCHAR,ec.idCategoriaRiesgo)+'   '+ c.descripcionCategoria AS identificadorDescripcion, c.descripcionCategoria, ISNULL(ec.seleccionCAtegoria,0)as seleccionCategoria " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo ORDER BY ec.idCategoriaRiesgo"
        ' Because the WHERE keeps only seleccionCategoria = 1, the ISNULL never applies here and
        ' every returned row carries 1.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function
    ''' <summary>
    ''' Same query as ConsultarCategoriasCriticasPorEstudio, run on the IDataBase the caller passes.
    ''' </summary>
    Public Function ConsultarCategoriasCriticasPorEstudioConDB(ByVal idEstudio As Integer, ByVal db As IDataBase) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasCriticasPorEstudioConDB
        ' The SQL text repeats the one in ConsultarCategoriasCriticasPorEstudio. A change to
        ' either must be made in both to keep their results the same.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, CONVERT(VARCHAR,ec.idCategoriaRiesgo)+'   '+ c.descripcionCategoria AS identificadorDescripcion, c.descripcionCategoria, ISNULL(ec.seleccionCAtegoria,0)as seleccionCategoria " +
                          "FROM EstudioCategoria ec, CategoriaRiesgo c " +
                          "WHERE ec.idEstudio = @idEstudio " +
                          "AND ec.seleccionCategoria = 1 " +
                          "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo ORDER BY ec.idCategoriaRiesgo"
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        ' Runs on the db passed in, not one taken from the locator, so callers that already hold
        ' an IDataBase can use it.
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Returns the threats of one study category with their probability, impact and inherent-risk
    ''' descriptions and values, the level color, company, evaluation method and category, ordered
    ''' by idAmenaza.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarAmenazasPorIdEstudioCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Every table is inner-joined. A threat is omitted when it lacks a frequency, a loss range
        ' or an inherent risk. It is also omitted when no Criticidad row matches its impact,
        ' probability and risk together. The probability, impact and inherent-risk descriptions
        ' are all tied to the same idEmpresa, through pe, ie and rie.
        Dim sel As String = "SELECT  a.idAmenaza, a.descripcionAmenaza, d.texto AS descripcionProbabilidad ," +
                            "p.valorProbabilidad, di.texto AS descripcionImpacto, i.valorImpacto," +
                            " dr.texto AS descripcionRiesgoInherente, ri.valorRiesgoInherente," +
                            " ea.idRiesgoInherente, nr.colorNivel, e.nombreEmpresa,m.nombreMetodo,cr.descripcionCategoria,cr.idCategoriaRiesgo" +
                            " FROM Amenaza a, EstudioCategoria ec, RiesgoAmenazaEstudio rae," +
                            " EstudioAmenaza ea, RiesgoAmenaza ra,DescripcionModificada d,Probabilidad p," +
                            " FrecuenciaOcurrenciaEmpresa foe, ProbabilidadEmpresa pe, DescripcionModificada di,Impacto i" +
                            ", RangoPerdidaEmpresa rpe, ImpactoEmpresa ie, DescripcionModificada dr, RiesgoInherente ri, RiesgoInherenteEmpresa rie," +
                            " Criticidad c, NivelRiesgo nr, Empresa e, MetodoEvaluacion m, CategoriaRiesgo cr " +
                            "WHERE ec.idEstudioCategoria = @idEstudioCategoria" +
                            " AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ra.idAmenaza = a.idAmenaza" +
                            " AND ra.idAmenaza = ea.idAmenaza " +
                            "AND ea.idAmenaza=a.idAmenaza" +
                            " AND ec.idEstudio = ea.idEstudio " +
                            "AND ea.idFrecuencia = foe.idFrecuencia" +
                            " AND foe.idProbabilidad = p.idProbabilidad" +
                            " AND p.idProbabilidad = pe.idProbabilidad" +
                            " AND pe.idDescripcion = d.idDescripcion" +
                            " AND foe.idEmpresa = pe.idEmpresa" +
                            " AND ea.idRango = rpe.idRango" +
                            " AND rpe.idImpacto=i.idImpacto" +
                            " AND i.idImpacto=ie.idImpacto" +
                            " AND ie.idDescripcion = di.idDescripcion" +
                            " AND rpe.idEmpresa = ie.idEmpresa" +
                            " AND ie.idEmpresa = pe.idEmpresa" +
                            " AND ea.idRiesgoInherente = ri.idRiesgo" +
                            " AND ri.idRiesgo = rie.idRiesgo" +
                            " AND rie.idDescripcion=dr.idDescripcion" +
                            " AND rie.idEmpresa = ie.idEmpresa" +
                            " AND c.idImpacto = i.idImpacto" +
                            " AND c.idProbabilidad = p.idProbabilidad" +
                            " AND c.idRiesgo=ri.idRiesgo" +
                            " AND ri.idNivel =nr.idNivel" +
                            " AND e.idEmpresa = ea.idEmpresa" +
                            " AND m.idMetodo = e.idMetodo" +
                            " AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo" +
                            " ORDER BY a.idAmenaza "

        ' There is no DISTINCT, so a threat reached through two RiesgoAmenazaEstudio links of this
        ' category appears twice. The three DescripcionModificada aliases d, di and dr each supply
        ' one text column. Criticidad is joined only as a filter and contributes no column. Rows
        ' go into TblEstudioAmenaza, so its columns must carry the select-list names.
        Dim ds As New LogicaNegocio.DsEstudioAmenaza
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioAmenaza.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Having untyped parameters and no As clause makes both the arguments and the result Object,
    ''' so callers get the DsEstudioAmenaza back untyped. There is no ORDER BY. Example:
    ''' valorProbabilidad 3 and valorImpacto 4 return only threats whose probability value is 3 and
    ''' whose impact value is 4.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto(ByVal idEstudioCategoria, ByVal valorProbabilidad, ByVal valorImpacto) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Same join chain as ConsultarAmenazasPorIdEstudioCategoria, narrowed to threats whose
        ' probability and impact values equal the two given values exactly. The parameters are
        ' untyped and are passed through as received.
        Dim sel As String = "SELECT  a.idAmenaza, a.descripcionAmenaza, ec.idEstudioCategoria, d.texto AS descripcionProbabilidad ,p.valorProbabilidad, " +
                            " di.texto AS descripcionImpacto, i.valorImpacto" +
                            " FROM Amenaza a, EstudioCategoria ec, RiesgoAmenazaEstudio rae," +
                            " EstudioAmenaza ea, RiesgoAmenaza ra,DescripcionModificada d,Probabilidad p," +
                            " FrecuenciaOcurrenciaEmpresa foe,  ProbabilidadEmpresa pe, DescripcionModificada di,Impacto i" +
                            ", RangoPerdidaEmpresa rpe,  ImpactoEmpresa ie" +
                            " WHERE ec.idEstudioCategoria = @idEstudioCategoria" +
                            " AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            " AND ra.idAmenaza = a.idAmenaza  " +
                            "AND ra.idAmenaza = ea.idAmenaza " +
                            " AND ea.idAmenaza=a.idAmenaza  " +
                            "AND ec.idEstudio = ea.idEstudio" +
                            " AND ea.idFrecuencia = foe.idFrecuencia" +
                            " AND foe.idProbabilidad = p.idProbabilidad" +
                            " AND p.idProbabilidad = pe.idProbabilidad" +
                            " AND pe.idDescripcion = d.idDescripcion" +
                            " AND foe.idEmpresa = pe.idEmpresa" +
                            " AND ea.idRango = rpe.idRango" +
                            " AND rpe.idImpacto=i.idImpacto" +
                            " AND i.idImpacto=ie.idImpacto" +
                            " AND ie.idDescripcion = di.idDescripcion" +
                            " AND rpe.idEmpresa = ie.idEmpresa" +
                            " AND ie.idEmpresa = pe.idEmpresa" +
                            " AND p.valorProbabilidad = @valorProbabilidad" +
                            " AND i.valorImpacto = @valorImpacto"

        Dim ds As New LogicaNegocio.DsEstudioAmenaza
        Dim dsTemp As New DataSet
        ' Three parameters match the three placeholders. Their value types depend on what the
        ' caller passed, since the arguments are Object.
        Dim cmdParams(2) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        cmdParams(2) = New CmdParameter("@valorImpacto", valorImpacto)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioAmenaza.Merge(dsTemp.Tables(0))
        Return ds
    End Function


    ''' <summary>
    ''' Reads one study category with its description and the company that owns the category,
    ''' c.idEmpresa.
    ''' </summary>
    Public Function ConsultarEstudioCategoriaPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarEstudioCategoriaPorIdEstudioCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' idEstudioCategoria is the key that InsertarEstudioCategoria writes back. When it is
        ' unique, at most one row comes back and the ORDER BY has nothing to reorder. An unknown
        ' key gives an empty table.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, c.descripcionCategoria, c.idEmpresa " +
                           "FROM EstudioCategoria ec, CategoriaRiesgo c " +
                           "WHERE ec.idEstudioCategoria = @idEstudioCategoria " +
                           "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo ORDER BY ec.idCategoriaRiesgo  "
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Groups one category's controlled threats by the level of their monitoring protection, on the
    ''' caller's db. idEstudio and idCategoriaRiesgo together pick the study category, instead of an
    ''' idEstudioCategoria.
    ''' </summary>
    Public Function ConsultarAmenazasPorNivelRiesgoMonitoreoAndCategoria(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal db As IDataBase) As DsAmenazasPorNivelRiesgo Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarAmenazasPorNivelRiesgoMonitoreoAndCategoria

        ' Counts distinct threats per risk level for one category of the study. The level is taken
        ' from each threat's monitoring protection. The category must be selected and each threat
        ' must have tieneControl = 1, otherwise nothing is returned. The two equal conditions on
        ' idCategoriaRiesgo are symmetric and filter the same pair.
        Dim sel As String = "SELECT ec.idCategoriaRiesgo, nr.idNivel, nr.colorNivel, COUNT(DISTINCT ea.idAmenaza) AS totalAmenazas " +
                            "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, NivelRiesgo nr, " +
                            "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " +
                            "WHERE ec.idCategoriaRiesgo = @idCategoriaRiesgo AND ec.idEstudio = @idEstudio " +
                            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " +
                            "AND ea.idEmpresa = pee.idEmpresa " +
                            "AND pee.idProteccion = pe.idProteccion " +
                            "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " +
                            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ea.idEstudio = ec.idEstudio " +
                            "AND pe.idNivel = nr.idNivel " +
                            "AND ea.tieneControl = 1 GROUP BY ec.idCategoriaRiesgo, nr.idNivel, nr.colorNivel"
        ' Example: a selected category whose controlled threats are three at one level and two at
        ' another returns two rows, with totalAmenazas 3 and 2. COUNT(DISTINCT ...) stops a threat
        ' reached through several links from being counted twice within a level.
        Dim ds As New LogicaNegocio.DsAmenazasPorNivelRiesgo
        Dim dsTemp As New DataSet
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        cmdParams(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblAmenazasPorNivelRiesgo.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Computes one category's average existing-protection percentage from its controlled threats'
    ''' monitoring values, on the caller's db. Grouping by the one idEstudioCategoria gives at most
    ''' one row, and none when no threat qualifies.
    ''' </summary>
    Public Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer,
                                                                                                        ByVal db As IDataBase) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorCategoriaRiesgo
        ' The CONVERT to float makes the average fractional; an integer column would otherwise be
        ' averaged as an integer and truncated. Example: values 50, 75 and 80 give 68.33 here,
        ' against 68 without the conversion. AVG skips NULL values.
        Dim sel As String = "SELECT ec.idEstudioCategoria, cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio, ROUND(AVG(CONVERT(float,ea.proteccionExistenteMonitoreo)),2) AS porcentajePE " +
                                "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, " +
                                    "ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe, " +
                                    "RiesgoInherente ri " +
                                "WHERE ec.idEstudioCategoria = @idEstudioCategoria AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " +
                                    "AND pee.idProteccion = pe.idProteccion " +
                                    "AND ea.idRiesgoInherente = ri.idRiesgo " +
                                    "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                                    "AND ec.seleccionCategoria = 1 " +
                                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                                    "AND ea.idAmenaza = ra.idAmenaza " +
                                    "AND ea.idEstudio = ec.idEstudio " +
                                    "AND ea.tieneControl = 1 " +
                                    "GROUP BY ec.idEstudioCategoria, cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio"


        ' AVG runs over join rows, not distinct threats. Example: a threat at 50 and a threat at
        ' 80 that is reached through two RiesgoAmenazaEstudio links average (50 + 80 + 80) / 3 =
        ' 70. RiesgoInherente is joined only as a filter, so a threat without a matching inherent
        ' risk is left out. Only porcentajePE is computed, and the result goes into
        ' TblRiesgoAmenazaEstudio.
        Dim ds As New LogicaNegocio.DsRiesgoAmenazaEstudio
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblRiesgoAmenazaEstudio.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists the controlled threats of one selected category with their after-controls residual
    ''' description and loss range, in no imposed order.
    ''' </summary>
    Public Function ConsultarDatosMonitoreoDeAmenazaPorCategoria(ByVal idEstudioCategoria As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarDatosMonitoreoDeAmenazaPorCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' rangoPerdidaDC joins the two bounds of the after-controls loss range. Example:
        ' valorInicial 1000 and valorFinal 5000 read "1000 - 5000". A threat appears only when its
        ' protection's level exists in NivelRiesgo and its idRangoDDControles matches a
        ' RangoPerdidaEmpresa row.
        Dim sel As String = "SELECT a.idAmenaza, a.descripcionAmenaza, " +
                            "dm.texto as descripcionRiesgoDespuesControles, " +
                            "(CONVERT (VARCHAR,rpe.valorInicial) + ' - '+ CONVERT(VARCHAR,rpe.valorFinal))as rangoPerdidaDC " +
                            "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, NivelRiesgo nr, " +
                            "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, Amenaza a, RangoPerdidaEmpresa rpe, " +
                            "DescripcionModificada dm " +
                            "WHERE ec.idEstudioCategoria = @idEstudioCategoria " +
                            "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " +
                            "AND ea.idEmpresa = pee.idEmpresa " +
                            "AND pee.idProteccion = pe.idProteccion " +
                            "AND pee.idDescripcionRR = dm.idDescripcion " +
                            "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " +
                            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ea.idEstudio = ec.idEstudio " +
                            "AND ea.idRangoDDControles = rpe.idRango " +
                            "AND ea.idAmenaza = a.idAmenaza " +
                            "AND ea.tieneControl = 1 " +
                            "AND pe.idNivel = nr.idNivel"

        ' The description comes from pee.idDescripcionRR, the residual-risk description of the
        ' threat's monitoring protection. If either bound of the range is NULL, the whole
        ' rangoPerdidaDC is NULL under SQL Server's default null concatenation. There is no
        ' DISTINCT, so a threat reached through two links appears twice.
        Dim ds As New LogicaNegocio.DsEstudioAmenaza
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioAmenaza.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Copies a monitoring profile from a row onto the category itself, on the caller's db. With no
    ''' As clause the return type is Object, and the row comes back unchanged.
    ''' </summary>
    Public Function ActualizarPerfilRiesgoMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow,
                                                                    ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarPerfilRiesgoMonitoreoPorCategoria
        ' The row's idProteccionEmpresa, porcentajePE and porcentajeRR fields are stored in the
        ' category's monitoring columns. The names differ between the row and the table.
        Dim upd As String = "UPDATE EstudioCategoria SET " +
                            "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " +
                            "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " +
                            "riesgoResidualMonitoreo = @riesgoResidualMonitoreo " +
                            "WHERE idEstudioCategoria = @idEstudioCategoria"

        ' Four parameters: the key and the three monitoring values. A key that matches no row
        ' updates nothing.
        Dim cmdParams(3) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        ' Only idEstudioCategoria identifies the row, so this overwrites the current monitoring
        ' figures and keeps no history. History rows are written to EstudioCategoriaMonitoreo by
        ' the methods below.
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosCategoria.idProteccionEmpresa)
        ' porcentajePE goes to proteccionExistenteMonitoreo and porcentajeRR goes to
        ' riesgoResidualMonitoreo. The two are easy to swap, because neither field name matches
        ' its column.
        cmdParams(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosCategoria.porcentajePE)
        cmdParams(3) = New CmdParameter("@riesgoResidualMonitoreo", datosCategoria.porcentajeRR)
        db.ExecuteCommand(upd, Data.CommandType.Text, cmdParams)
        Return datosCategoria
    End Function

    ''' <summary>
    ''' Returns the latest monitoring history entries of one category for one monitoring type,
    ''' newest first, each with the level color of its stored protection.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdEstudioCategoria(ByVal idEmpresa As Integer,
                                                            ByVal idEstudio As Integer,
                                                            ByVal idEstudioCategoria As Integer,
                                                            ByVal tipoMonitoreo As Integer) As LogicaNegocio.DsHistoricoMonitoreo Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarHistoricoPorIdEstudioCategoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' TOP 5 with the descending date order returns the five most recent monitoring entries of
        ' the given tipoMonitoreo. When several entries share the fifth date, which of them is
        ' returned is not defined. Only idEstudioCategoria and tipoMonitoreo are sent as
        ' parameters.
        Dim sel As String = "SELECT TOP 5 ecm.idEstudioCategoriaMonitoreo,ecm.idEstudioCategoria,ecm.idMonitoreo, " +
                                            "ecm.idProteccionEmpresaMonitoreo,ecm.proteccionExistenteMonitoreo, " +
                                            "ecm.riesgoResidualMonitoreo, m.fechaMonitoreo, n.colorNivel " +
                            "FROM Monitoreo m, EstudioCategoriaMonitoreo ecm,EstudioCategoria ec, " +
                                            "ProtExistenteRiesgoResidualEmpresa pe,ProtExistenteRiesgoResidual p, NivelRiesgo n " +
                            "WHERE(ecm.idEstudioCategoria = @idEstudioCategoria) AND ecm.idMonitoreo= m.idMonitoreo " +
                                "AND m.tipoMonitoreo = @tipoMonitoreo " +
                                "AND ecm.idEstudioCategoria  = ec.idEstudioCategoria " +
                                "AND  ec.idEstudio= m.idEstudio " +
                                "AND ecm.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " +
                                "AND pe.idProteccion = p.idProteccion " +
                                "AND p.idNivel = n.idNivel " +
                          "ORDER BY  m.fechaMonitoreo DESC"
        ' Example: a category with seven entries of the requested tipoMonitoreo returns the five
        ' with the latest fechaMonitoreo. Entries of other types are ignored, and an entry whose
        ' protection or level cannot be resolved through the joins is skipped.
        Dim ds As New LogicaNegocio.DsHistoricoMonitoreo
        Dim dsTemp As New DataSet
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@tipoMonitoreo", tipoMonitoreo)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblHistoricoMonitoreo.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Looks up the history row of one category for one monitoring, on the caller's db. The insert
    ''' and update methods below key EstudioCategoriaMonitoreo rows by the same pair.
    ''' </summary>
    Public Function ConsultarCategoriaEnEstudioCategoriaMonitoreo(ByVal idEstudioCategoria As Integer,
                                                                  ByVal idMonitoreo As Integer,
                                                                  ByVal db As IDataBase) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriaEnEstudioCategoriaMonitoreo
        ' Returns zero rows when no entry exists for this category and monitoring pair. SELECT *
        ' is merged into TblEstudioCategoria, and DataTable.Merge adds any column the typed table
        ' lacks.
        Dim sel As String = "SELECT * FROM EstudioCategoriaMonitoreo WHERE  idEstudioCategoria = @idEstudioCategoria AND idMonitoreo = @idMonitoreo"
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idMonitoreo", idMonitoreo)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Rewrites one category's figures for one monitoring, on the caller's db. Unlike
    ''' ActualizarPerfilRiesgoMonitoreoPorCategoria, it reads the row's
    ''' idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo and riesgoResidualMonitoreo
    ''' fields, not idProteccionEmpresa and the percentage fields. The return type is Object.
    ''' </summary>
    Public Function ActualizarDatosDePeYRrPorMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow,
                                                                   ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarDatosDePeYRrPorMonitoreoPorCategoria
        ' Rows are matched on the pair of idEstudioCategoria and idMonitoreo, so each monitoring
        ' keeps its own figures per category.
        Dim upd As String = "UPDATE EstudioCategoriaMonitoreo SET " +
                            "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " +
                            "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " +
                            "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " +
                            "idMonitoreo = @idMonitoreo " +
                            "WHERE idEstudioCategoria = @idEstudioCategoria AND idMonitoreo = @idMonitoreo"
        ' idMonitoreo is both set and matched with the same value, so that column never changes. A
        ' pair with no row updates nothing, and nothing is inserted.
        Dim cmdParams(4) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosCategoria.idProteccionEmpresaMonitoreo)
        cmdParams(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosCategoria.proteccionExistenteMonitoreo)
        cmdParams(3) = New CmdParameter("@riesgoResidualMonitoreo", datosCategoria.riesgoResidualMonitoreo)
        cmdParams(4) = New CmdParameter("@idMonitoreo", datosCategoria.idMonitoreo)
        db.ExecuteCommand(upd, Data.CommandType.Text, cmdParams)
        Return datosCategoria
    End Function

    ''' <summary>
    ''' Adds one history row and returns its key. The statement and parameters match
    ''' InsertarPerfilRiesgoMonitoreoPorCategoria, and with no As clause this one also returns the
    ''' key as Object. Unlike InsertarEstudioCategoria, the key is not written back onto the row.
    ''' </summary>
    Public Function InsertarDatosDePeYRrPorMonitoreoPorCategoria(ByVal datosCategoria As Com.Alvozo.LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.InsertarDatosDePeYRrPorMonitoreoPorCategoria
        Dim ins As String = "INSERT INTO EstudioCategoriaMonitoreo (" +
            "	idEstudioCategoria, idProteccionEmpresaMonitoreo,	proteccionExistenteMonitoreo, " +
            "riesgoResidualMonitoreo, idMonitoreo) " +
            "VALUES(	@idEstudioCategoria, @idProteccionEmpresaMonitoreo," +
                "	@proteccionExistenteMonitoreo, @riesgoResidualMonitoreo," +
                "	@idMonitoreo); SELECT SCOPE_IDENTITY(); "
        Dim id As Integer
        Dim cmdParams(4) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosCategoria.idProteccionEmpresaMonitoreo)
        cmdParams(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosCategoria.proteccionExistenteMonitoreo)
        cmdParams(3) = New CmdParameter("@riesgoResidualMonitoreo", datosCategoria.riesgoResidualMonitoreo)
        cmdParams(4) = New CmdParameter("@idMonitoreo", datosCategoria.idMonitoreo)
        ' SCOPE_IDENTITY, in the same batch as the INSERT, yields the new
        ' EstudioCategoriaMonitoreo key, and the assignment converts it to Integer.
        id = db.ExecuteScalar(ins, Data.CommandType.Text, cmdParams)
        Return id
    End Function

    ''' <summary>
    ''' Sets or clears the impact range of one category, on the caller's db.
    ''' ConsultaRangosDeEvaluacion inner-joins on this column, so clearing it removes the category
    ''' from that result, while the LEFT JOIN queries keep it.
    ''' </summary>
    Public Sub ActualizarConIdRangoImpactoUnEstudioCategoria(ByVal idEstudioCategoria As Integer, ByVal idRangoImpacto As Integer,
                                                             ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria
        ' The WHERE matches one category by key. A key with no row changes nothing.
        Dim upd As String = "UPDATE EstudioCategoria SET idRangoImpacto = @idRangoImpacto WHERE idEstudioCategoria = @idEstudioCategoria "
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        ' An Integer parameter compared with Nothing is compared with 0, so passing 0 writes NULL
        ' and clears the category's impact range. Any other value is stored as given. The range
        ' queries below LEFT JOIN on this column, so a cleared category still appears, with
        ' textoImpactoCategoria NULL.
        If (idRangoImpacto = Nothing) Then
            cmdParams(1) = New CmdParameter("@idRangoImpacto", DBNull.Value)
        Else
            cmdParams(1) = New CmdParameter("@idRangoImpacto", idRangoImpacto)
        End If
        db.ExecuteCommand(upd, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Lists all categories of the study, selected or not, with company, study, position and the
    ''' impact text of their range, ordered by idCategoriaRiesgo. The inner joins to
    ''' CategoriaRiesgo, Estudio and Empresa still drop a category whose company or study row is
    ''' missing.
    ''' </summary>
    Public Function ConsultarRangoImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarRangoImpactoDeCategoriasPorEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The LEFT JOINs keep categories whose idRangoImpacto is NULL, which then carry a NULL
        ' textoImpactoCategoria.
        Dim sel As String = "SELECT EstudioCategoria.idEstudioCategoria, EstudioCategoria.idCategoriaRiesgo, EstudioCategoria.idEstudio, CategoriaRiesgo.descripcionCategoria, EstudioCategoria.posicionCategoria, Empresa.nombreEmpresa, Estudio.nombreEstudio, CategoriaRiesgo.detalleCategoria, ImpactoCategoriaRiesgo.textoImpactoCategoria, " +
                            "EstudioCategoria.seleccionCategoria " +
                            "FROM EstudioCategoria INNER JOIN CategoriaRiesgo ON EstudioCategoria.idCategoriaRiesgo = CategoriaRiesgo.idCategoriaRiesgo INNER JOIN " +
                            "Estudio ON Estudio.idEstudio = EstudioCategoria.idEstudio INNER JOIN Empresa ON Empresa.idEmpresa = Estudio.idEmpresa " +
                            "LEFT JOIN RangoImpacto ON EstudioCategoria.idRangoImpacto = RangoImpacto.idRangoImpacto " +
                            "LEFT JOIN ImpactoCategoriaRiesgo ON ImpactoCategoriaRiesgo.idImpactoCategoria = RangoImpacto.idImpactoCategoria " +
                            "WHERE EstudioCategoria.idEstudio = @idEstudio ORDER BY EstudioCategoria.idCategoriaRiesgo"
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Example: categories at positions NULL, 2 and 1 come back in the order NULL, 1, 2.
    ''' </summary>
    Public Function ConsultarPosicionPorImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarPosicionPorImpactoDeCategoriasPorEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Same as ConsultarRangoImpactoDeCategoriasPorEstudio but sorted by position. SQL Server
        ' sorts NULL positions first in ascending order, so unranked categories lead.
        Dim sel As String = "SELECT EstudioCategoria.idEstudioCategoria, EstudioCategoria.idCategoriaRiesgo, EstudioCategoria.idEstudio, CategoriaRiesgo.descripcionCategoria, EstudioCategoria.posicionCategoria, Empresa.nombreEmpresa, Estudio.nombreEstudio, CategoriaRiesgo.detalleCategoria, ImpactoCategoriaRiesgo.textoImpactoCategoria, " +
                            "EstudioCategoria.seleccionCategoria " +
                            "FROM EstudioCategoria INNER JOIN CategoriaRiesgo ON EstudioCategoria.idCategoriaRiesgo = CategoriaRiesgo.idCategoriaRiesgo INNER JOIN " +
                            "Estudio ON Estudio.idEstudio = EstudioCategoria.idEstudio INNER JOIN Empresa ON Empresa.idEmpresa = Estudio.idEmpresa " +
                            "LEFT JOIN RangoImpacto ON EstudioCategoria.idRangoImpacto = RangoImpacto.idRangoImpacto " +
                            "LEFT JOIN ImpactoCategoriaRiesgo ON ImpactoCategoriaRiesgo.idImpactoCategoria = RangoImpacto.idImpactoCategoria " +
                            "WHERE EstudioCategoria.idEstudio = @idEstudio ORDER BY EstudioCategoria.posicionCategoria ASC "
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists the selected categories tied to areas of the current monitoring, with
    ''' descripcionCategoria rewritten to hold the id and the text. Example: category 7 described as
    ''' Fraude reads "7 - Fraude", with one space on each side of the hyphen, unlike the three
    ''' spaces used by identificadorDescripcion.
    ''' </summary>
    Public Function ConsultarCategoriasAsociadasAAreasDeMonitoreoActual(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasAsociadasAAreasDeMonitoreoActual
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Categories are reached through areas of the study's current monitoring, via
        ' idMonitoreoActual. DISTINCT with GROUP BY folds the many area and threat join rows into
        ' one row per category. A category appears only if at least one of its threats has
        ' tieneControl = 1 and a non-null proteccionExistenteMonitoreo.
        Dim sel As String = "SELECT DISTINCT ec.idEstudioCategoria, c.idCategoriaRiesgo, " +
                            "(CONVERT(VARCHAR, c.idCategoriaRiesgo)+ ' - ' + c.descripcionCategoria) as descripcionCategoria " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, AreaCategoria ac, EstudioOficina eo, " +
                            "Estudio e, RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, EstudioAmenaza ea, EstudioAmenazaArea eaa, Monitoreo m " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = ac.idEstudioCategoria " +
                            "AND ac.idEstudioArea = eo.idEstudioArea " +
                            "AND eo.idMonitoreoActual = e.idMonitoreoActual " +
                            "AND eo.idEstudioArea = eaa.idEstudioArea " +
                            "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " +
                            "AND ea.tieneControl = 1 " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " +
                            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND e.idMonitoreoActual = m.idMonitoreo " +
                            "AND ea.proteccionExistenteMonitoreo IS NOT NULL " +
                            "GROUP BY ec.idEstudioCategoria, c.idCategoriaRiesgo, c.descripcionCategoria"
        ' The Estudio row is reached only through the idMonitoreoActual it shares with
        ' EstudioOficina. The Monitoreo join requires that current monitoring to exist in
        ' Monitoreo. There is no ORDER BY, so rows arrive in server order.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Returns the current-monitoring figures stored on each qualifying category, with its threat
    ''' count and level color. The percentages are read from EstudioCategoria itself, not averaged
    ''' from threats.
    ''' </summary>
    Public Function ConsultarDatosCategoriasDeMonitoreoActual(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarDatosCategoriasDeMonitoreoActual
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The protection, risk-level and color tables are LEFT JOINed from ec. A selected category
        ' with no stored monitoring protection still appears, with idProteccionEmpresaMonitoreo 0
        ' and colorNivel NULL. TotalAmenazas counts distinct EstudioAmenaza rows per category, not
        ' join rows.
        Dim sel As String = "SELECT DISTINCT ec.idEstudioCategoria, c.idCategoriaRiesgo, " +
                            "(CONVERT(VARCHAR, c.idCategoriaRiesgo)+ ' - ' + c.descripcionCategoria) as descripcionCategoria, " +
                            "ISNULL(ec.idProteccionEmpresaMonitoreo, 0) as idProteccionEmpresaMonitoreo, " +
                            "ec.proteccionExistenteMonitoreo, " +
                            "ec.riesgoResidualMonitoreo, " +
                            "COUNT(DISTINCT ea.idEstudioAmenaza) as TotalAmenazas, " +
                            "n.colorNivel " +
                            "FROM CategoriaRiesgo c, AreaCategoria ac, EstudioOficina eo, " +
                            "Estudio e, RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, EstudioAmenaza ea, EstudioAmenazaArea eaa, Monitoreo m, " +
                            " EstudioCategoria ec LEFT OUTER JOIN ProtExistenteRiesgoResidualEmpresa pe ON ec.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa LEFT OUTER JOIN " +
                            "ProtExistenteRiesgoResidual p ON pe.idProteccion = p.idProteccion LEFT OUTER JOIN " +
                            "NivelRiesgo n ON p.idNivel = n.idNivel " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = ac.idEstudioCategoria " +
                            "AND ac.idEstudioArea = eo.idEstudioArea " +
                            "AND eo.idMonitoreoActual = e.idMonitoreoActual " +
                            "AND eo.idEstudioArea = eaa.idEstudioArea " +
                            "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " +
                            "AND ea.tieneControl = 1 " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " +
                            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND e.idMonitoreoActual = m.idMonitoreo " +
                            "AND ea.proteccionExistenteMonitoreo IS NOT NULL " +
                            "GROUP BY ec.idEstudioCategoria, c.idCategoriaRiesgo, c.descripcionCategoria, ec.idProteccionEmpresaMonitoreo, " +
                            "ec.proteccionExistenteMonitoreo, ec.riesgoResidualMonitoreo, n.colorNivel"
        ' ec heads the explicit LEFT OUTER JOIN chain, so the ON conditions can reference it
        ' alongside pe, p and n. Example: a category whose areas reach threats with
        ' idEstudioAmenaza 10, 11 and 11 again counts TotalAmenazas 2.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Report of the current monitoring profile for each qualifying category, with the protection
    ''' and residual-risk texts, the level color and the distinct threat count.
    ''' </summary>
    Public Function ReporteProteccionExistenteRiesgoResidualCategoriasDeMonitoreoActual(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ReporteProteccionExistenteRiesgoResidualCategoriasDeMonitoreoActual
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Unlike the query above, the protection and description tables are inner-joined here. A
        ' category without a stored monitoring protection is left out of the report. Null
        ' percentages are reported as 0.
        Dim sel As String = "SELECT DISTINCT ec.idEstudioCategoria, c.idCategoriaRiesgo, " +
                            "(CONVERT(VARCHAR, c.idCategoriaRiesgo)+ ' - ' + c.descripcionCategoria) as descripcionCategoria, " +
                            "ISNULL(ec.idProteccionEmpresaMonitoreo, 0) as idProteccionEmpresaMonitoreo, " +
                            "ISNULL(ec.proteccionExistenteMonitoreo,0) as porcentajePE, " +
                            "dpe.texto as proteccionExistente, " +
                            "ISNULL(ec.riesgoResidualMonitoreo,0) as porcentajeRR, " +
                            "drr.texto as riesgoResidual, " +
                            "n.colorNivel, " +
                            "COUNT(DISTINCT ea.idEstudioAmenaza) as TotalAmenazas " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, AreaCategoria ac, EstudioOficina eo, " +
                            "Estudio e, RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, EstudioAmenaza ea, EstudioAmenazaArea eaa, Monitoreo m, " +
                            "ProtExistenteRiesgoResidualEmpresa pe, DescripcionModificada dpe, DescripcionModificada drr, " +
                            "ProtExistenteRiesgoResidual p, NivelRiesgo n " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = ac.idEstudioCategoria " +
                            "AND ac.idEstudioArea = eo.idEstudioArea " +
                            "AND eo.idMonitoreoActual = e.idMonitoreoActual " +
                            "AND eo.idEstudioArea = eaa.idEstudioArea " +
                            "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " +
                            "AND ea.tieneControl = 1 " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " +
                            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND e.idMonitoreoActual = m.idMonitoreo " +
                            "AND ec.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " +
                            "AND pe.idDescripcionPe = dpe.idDescripcion " +
                            "AND pe.idDescripcionRR = drr.idDescripcion " +
                            "AND pe.idProteccion = p.idProteccion " +
                            "AND p.idNivel = n.idNivel " +
                            "GROUP BY ec.idEstudioCategoria, c.idCategoriaRiesgo, c.descripcionCategoria, ec.idProteccionEmpresaMonitoreo, " +
                            "ec.proteccionExistenteMonitoreo, ec.riesgoResidualMonitoreo, dpe.texto, drr.texto, n.colorNivel"
        ' This WHERE has no ea.proteccionExistenteMonitoreo IS NOT NULL test, so TotalAmenazas
        ' counts controlled threats whether or not they have a monitoring value. Example: with
        ' three controlled threats, one lacking a monitoring value, this query counts 3 where
        ' ConsultarDatosCategoriasDeMonitoreoActual counts 2.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists the study's categories that have an impact range, with their obtained score and
    ''' percentage, the impact text, and puntajeMaximo, into DsDelphy's TblEstudioCategoria.
    ''' Example: a category with puntajeObtenido 18, in a study whose selected range ends at
    ''' valorHasta 25, shows puntajeMaximo 25 beside 18.
    ''' </summary>
    Public Function ConsultaRangosDeEvaluacion(ByVal idEstudio As Integer) As LogicaNegocio.DsDelphy Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultaRangosDeEvaluacion
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' puntajeMaximo is the valorHasta of the study's range whose impact category has valor 5.
        ' It is NULL when the study has no such range. SQL Server raises an error if more than one
        ' such range exists for the study, since the subquery sits in the select list.
        Dim sel As String = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, " +
                            "(SELECT ri1.valorHasta FROM RangoImpacto ri1,ImpactoCategoriaRiesgo icr1  " +
                            "WHERE(ri1.idImpactoCategoria = icr1.idImpactoCategoria And icr1.valor = 5) AND ri1.idEstudio=ri.idEstudio) AS puntajeMaximo, " +
                            "ec.puntajeObtenido, ec.porcentajeObtenido, icr.textoImpactoCategoria " +
                            "FROM  CategoriaRiesgo cr, EstudioCategoria ec, RangoImpacto ri, ImpactoCategoriaRiesgo icr " +
                            "WHERE(ec.idEstudio = @idEstudio) AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ec.idRangoImpacto= ri.idRangoImpacto AND ri.idImpactoCategoria = icr.idImpactoCategoria"

        ' The correlated subquery takes the study from ri, the category's own range, not from
        ' @idEstudio directly, so each row of one study shows the same puntajeMaximo.
        Dim ds As New LogicaNegocio.DsDelphy
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        ' Only categories with idRangoImpacto set reach the result, because RangoImpacto and
        ' ImpactoCategoriaRiesgo are inner-joined.
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Adds one EstudioCategoriaMonitoreo row from the row's monitoring fields and returns its key,
    ''' on the caller's db. With no As clause the key is returned as Object.
    ''' </summary>
    Public Function InsertarPerfilRiesgoMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow,
                                                            ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.InsertarPerfilRiesgoMonitoreoPorCategoria
        ' SCOPE_IDENTITY returns the key of the EstudioCategoriaMonitoreo row just inserted.
        Dim ins As String = "INSERT INTO EstudioCategoriaMonitoreo (" +
            "	idEstudioCategoria, idProteccionEmpresaMonitoreo,	proteccionExistenteMonitoreo, " +
            "riesgoResidualMonitoreo, idMonitoreo) " +
            "VALUES(	@idEstudioCategoria, @idProteccionEmpresaMonitoreo," +
                "	@proteccionExistenteMonitoreo, @riesgoResidualMonitoreo," +
                "	@idMonitoreo); SELECT SCOPE_IDENTITY(); "
        Dim id As Integer
        Dim cmdParams(4) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosCategoria.idProteccionEmpresaMonitoreo)
        cmdParams(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosCategoria.proteccionExistenteMonitoreo)
        cmdParams(3) = New CmdParameter("@riesgoResidualMonitoreo", datosCategoria.riesgoResidualMonitoreo)
        cmdParams(4) = New CmdParameter("@idMonitoreo", datosCategoria.idMonitoreo)
        ' The batch's SCOPE_IDENTITY value is converted to Integer on assignment. The key is
        ' returned but is not set on datosCategoria.
        id = db.ExecuteScalar(ins, Data.CommandType.Text, cmdParams)
        Return id
    End Function

    ''' <summary>
    ''' Replaces the user recorded on the category row, on the caller's db.
    ''' </summary>
    Public Sub ActualizacionDeUsuarioPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer, ByVal idUsuario As Integer, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizacionDeUsuarioPorIdEstudioCategoria
        Dim sel As String = "UPDATE EstudioCategoria SET idUsuario = @idUsuario " +
                            "WHERE idEstudioCategoria = @idEstudioCategoria"
        ' Example: passing idUsuario 12 for idEstudioCategoria 40 replaces whatever user that row
        ' held, and its other columns stay as they are. A key with no row changes nothing.
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idUsuario", idUsuario)
        db.ExecuteCommand(sel, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Lists the study's categories in position order, with promedioImpacto, company and study
    ''' names. Unlike ConsultarPosicionPorImpactoDeCategoriasPorEstudio it reads no impact range,
    ''' and its inner joins to Empresa and Estudio drop categories whose rows are missing.
    ''' </summary>
    Public Function ConsultarPosicionPorImpactoDeCategoriasPorEstudioPorChurman(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarPosicionPorImpactoDeCategoriasPorEstudioPorChurman
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Sorted by position, with NULL positions first; promedioImpacto is included alongside.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, cr.descripcionCategoria, ec.posicionCategoria, em.nombreEmpresa, e.nombreEstudio, ec.promedioImpacto, ec.seleccionCategoria " +
                            "FROM EstudioCategoria ec,CategoriaRiesgo cr, Empresa em, Estudio e " +
                            "WHERE(ec.idEstudio = @idEstudio) AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ec.idEstudio=e.idEstudio " +
                            "AND e.idEmpresa=em.idEmpresa " +
                            "ORDER BY ec.posicionCategoria ASC "
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists every category of the study, selected or not, with its selection flag, ordered by
    ''' idCategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarCategoriasParaSeleccionDeCriticasSinPriorizacion(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasParaSeleccionDeCriticasSinPriorizacion
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' textoImpactoCategoria is supplied as a constant, so the column is present without
        ' joining the impact ranges.
        Dim sel As String = "SELECT ec.idEstudioCategoria, ec.seleccionCategoria, '' as textoImpactoCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo cr " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo ORDER BY cr.idCategoriaRiesgo "
        ' The selection flag is read with no ISNULL, so a NULL flag stays NULL here, unlike in the
        ' critical-category queries.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function


    ''' <summary>
    ''' Lists the study's selected categories that carry at least one selected threat, with the
    ''' combined id-and-description label.
    ''' </summary>
    Public Function ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only selected categories with at least one selected threat (ea.seleccion = 1) in the
        ' same study are returned. DISTINCT folds the one row per threat into one row per
        ' category.
        Dim sel As String = "SELECT distinct ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio,  " +
                            "CONVERT(VARCHAR,ec.idCategoriaRiesgo)+'   '+ c.descripcionCategoria AS identificadorDescripcion, " +
                            "c.descripcionCategoria, ISNULL(ec.seleccionCAtegoria,0)as seleccionCategoria  " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, RiesgoAmenazaEstudio rae, " +
                            "EstudioAmenaza ea, RiesgoAmenaza ra WHERE(ec.idEstudio = @idEstudio) " +
                            "AND ec.seleccionCategoria = 1 AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = rae.idEstudioCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ra.idAmenaza = ea.idAmenaza AND ea.idEstudio = ec.idEstudio AND ea.seleccion= 1 " +
                            "ORDER BY ec.idCategoriaRiesgo"
        ' Example: a selected category linked to five threats, two of them with seleccion = 1,
        ' yields one row. A selected category with none of its threats selected yields no row.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists the study's selected categories whose own threats include at least one selected in
    ''' this study, with the combined label.
    ''' </summary>
    Public Function ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Like the previous query, but the threat's own idCategoriaRiesgo must also equal the
        ' category. A threat linked through RiesgoAmenazaEstudio but filed under another category
        ' does not count.
        Dim sel As String = "SELECT DISTINCT ec.idEstudioCategoria, ec.idCategoriaRiesgo, ec.idEstudio, CONVERT(VARCHAR,ec.idCategoriaRiesgo)+'   '+ c.descripcionCategoria AS identificadorDescripcion, c.descripcionCategoria, ISNULL(ec.seleccionCAtegoria,0)as seleccionCategoria" +
                            " FROM EstudioCategoria ec, CategoriaRiesgo c, RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, EstudioAmenaza ea" +
                            " WHERE ec.idEstudio = @idEstudio" +
                            " AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ra.idAmenaza = ea.idAmenaza " +
                            "AND ra.idCategoriaRiesgo = c.idCategoriaRiesgo " +
                            "AND ec.idEstudio = ea.idEstudio " +
                            "AND ea.seleccion = 1 ORDER BY ec.idCategoriaRiesgo"
        ' Example: a selected threat linked to category 7 through RiesgoAmenazaEstudio, but whose
        ' RiesgoAmenaza row names category 9, does not qualify category 7. Category 7 then appears
        ' only if another of its threats does qualify.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Audit counterpart of ConsultarDatosCategoriasDeMonitoreoActual. It returns the audit figures
    ''' stored on each selected category, with a count of distinct controlled threats, and no color
    ''' column.
    ''' </summary>
    Public Function ConsultarDatosCategoriasPertenecientesAuditoriaCumplControles(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarDatosCategoriasPertenecientesAuditoriaCumplControles
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Audit columns are aliased to the monitoring column names, so the same typed
        ' TblEstudioCategoria columns carry audit figures. Areas are reached through
        ' EstudioOficinaAuditoria for any audit plan, not for one given plan. Only threats with
        ' tieneControl = 1 and a non-null proteccionExistenteAuditoria make a category appear.
        Dim sel As String = "SELECT DISTINCT ec.idEstudioCategoria, c.idCategoriaRiesgo, " +
                            "(CONVERT(VARCHAR, c.idCategoriaRiesgo)+ ' - ' + c.descripcionCategoria) as descripcionCategoria, " +
                            "ISNULL(ec.idProteccionEmpresaAuditoria, 0) as idProteccionEmpresaMonitoreo, " +
                            "ec.proteccionExistenteAuditoria as proteccionExistenteMonitoreo, " +
                            "ec.riesgoResidualAuditoria as riesgoResidualMonitoreo, " +
                            "COUNT(DISTINCT ea.idEstudioAmenaza) as TotalAmenazas " +
                            "FROM EstudioCategoria ec, CategoriaRiesgo c, AreaCategoria ac, EstudioOficinaAuditoria eo, " +
                            "PlanAuditoria p, RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, EstudioAmenaza ea, EstudioAmenazaArea eaa " +
                            "WHERE ec.idEstudio = @idEstudio " +
                            "AND ec.seleccionCategoria = 1 " +
                            "AND ec.idCategoriaRiesgo=c.idCategoriaRiesgo " +
                            "AND ec.idEstudioCategoria = ac.idEstudioCategoria " +
                            "AND ac.idEstudioArea = eo.idEstudioArea " +
                            "AND eo.idPlanAuditoria = p.idPlanAuditoria " +
                            "AND eo.idEstudioArea = eaa.idEstudioArea " +
                            "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " +
                            "AND ea.tieneControl = 1 " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " +
                            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND ea.proteccionExistenteAuditoria IS NOT NULL " +
                            "GROUP BY ec.idEstudioCategoria, c.idCategoriaRiesgo, c.descripcionCategoria, ec.idProteccionEmpresaAuditoria, " +
                            "ec.proteccionExistenteAuditoria, ec.riesgoResidualAuditoria"

        ' GROUP BY lists the audit columns under their table names while the select list renames
        ' them. Example: proteccionExistenteAuditoria 60 arrives in the typed
        ' proteccionExistenteMonitoreo column as 60.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Audit average for one category, on the caller's db. At most one row comes back, since each
    ''' group holds the one idEstudioCategoria.
    ''' </summary>
    Public Function ConsultarPorcentajesPEAndRRAuditoriaCumplControlesPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer,
                                                                                         ByVal db As AccesoDatos.IDataBase) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarPorcentajesPEAndRRAuditoriaCumplControlesPorCategoriaRiesgo
        ' Rounded to two decimals as in the monitoring version. Example: values 40, 60 and 65 give
        ' 55.
        Dim sel As String = "SELECT ec.idEstudioCategoria, cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio, ROUND(AVG(CONVERT(float,ea.proteccionExistenteAuditoria)),2) AS porcentajePE " +
                            "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, " +
                            "ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe, " +
                            "RiesgoInherente ri " +
                            "WHERE ec.idEstudioCategoria = @idEstudioCategoria AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " +
                            "AND pee.idProteccion = pe.idProteccion " +
                            "AND ea.idRiesgoInherente = ri.idRiesgo " +
                            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " +
                            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.seleccionCategoria = 1 " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ea.idAmenaza = ra.idAmenaza " +
                            "AND ea.idEstudio = ec.idEstudio " +
                            "AND ea.tieneControl = 1 " +
                            "GROUP BY ec.idEstudioCategoria, cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio"

        ' The result column is named porcentajePE, as in the monitoring version, so callers cannot
        ' tell the two apart by the table they land in.
        Dim ds As New LogicaNegocio.DsRiesgoAmenazaEstudio
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblRiesgoAmenazaEstudio.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Writes an audit profile onto the category itself, on the caller's db. It is a Sub, so
    ''' nothing is returned.
    ''' </summary>
    Public Sub ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As AccesoDatos.IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria
        ' The audit columns of the category take the row's idProteccionEmpresa, porcentajePE and
        ' porcentajeRR, the same fields the monitoring update reads.
        Dim upd As String = "UPDATE EstudioCategoria SET " +
                           "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, " +
                           "proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " +
                           "riesgoResidualAuditoria = @riesgoResidualAuditoria " +
                           "WHERE idEstudioCategoria = @idEstudioCategoria"
        ' Example: porcentajePE 55 stores 55 in proteccionExistenteAuditoria, and porcentajeRR
        ' goes to riesgoResidualAuditoria. A key with no row updates nothing.
        Dim cmdParams(3) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaAuditoria", datosCategoria.idProteccionEmpresa)
        cmdParams(2) = New CmdParameter("@proteccionExistenteAuditoria", datosCategoria.porcentajePE)
        cmdParams(3) = New CmdParameter("@riesgoResidualAuditoria", datosCategoria.porcentajeRR)
        db.ExecuteCommand(upd, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Looks up one category's row in EstudioCategoriaAuditoria for one audit plan, on the caller's
    ''' db, giving zero rows when none exists. The insert and update methods below key rows by the
    ''' same idEstudioCategoria and idPlanAuditoria pair.
    ''' </summary>
    Public Function ConsultarCategoriaEnEstudioCategoriaAuditoria(ByVal idEstudioCategoria As Integer, ByVal idPlanAuditoria As Integer, ByVal db As IDataBase) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarCategoriaEnEstudioCategoriaAuditoria
        Dim sel As String = "SELECT * FROM EstudioCategoriaAuditoria WHERE idEstudioCategoria = @idEstudioCategoria AND idPlanAuditoria = @idPlanAuditoria"
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(1) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    Public Sub InsertarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow,
                                                                           ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.InsertarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria
        ' The audit row is filled from the row's monitoring-named columns, and the row's
        ' idMonitoreo column carries the audit plan id. Callers must load the audit figures into
        ' those columns before calling.
        Dim ins As String = "INSERT INTO EstudioCategoriaAuditoria (" +
            "	idEstudioCategoria, idProteccionEmpresaAuditoria,	proteccionExistenteAuditoria, " +
            "riesgoResidualAuditoria, idPlanAuditoria) " +
            "VALUES(	@idEstudioCategoria, @idProteccionEmpresaAuditoria," +
                "	@proteccionExistenteAuditoria, @riesgoResidualAuditoria," +
                "	@idPlanAuditoria); SELECT @@Identity; "

        ' Example: a row whose idMonitoreo is 3 writes idPlanAuditoria 3. As a Sub it hands no key
        ' back to the caller, so the new row has to be re-read, for instance through
        ' ConsultarCategoriaEnEstudioCategoriaAuditoria.
        Dim cmdParams(4) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaAuditoria", datosCategoria.idProteccionEmpresaMonitoreo)
        cmdParams(2) = New CmdParameter("@proteccionExistenteAuditoria", datosCategoria.proteccionExistenteMonitoreo)
        cmdParams(3) = New CmdParameter("@riesgoResidualAuditoria", datosCategoria.riesgoResidualMonitoreo)
        cmdParams(4) = New CmdParameter("@idPlanAuditoria", datosCategoria.idMonitoreo)
        db.ExecuteScalar(ins, Data.CommandType.Text, cmdParams)
    End Sub

    Public Sub ActualizarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow,
                                                                             ByVal db As IDataBase) Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ActualizarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria
        ' Same column mapping as the insert above: monitoring-named fields hold the audit values,
        ' and idMonitoreo holds idPlanAuditoria. The WHERE clause matches one category within one
        ' audit plan.
        Dim upd As String = "UPDATE EstudioCategoriaAuditoria SET " +
                            "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria, " +
                            "proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " +
                            "riesgoResidualAuditoria = @riesgoResidualAuditoria " +
                            "WHERE idEstudioCategoria = @idEstudioCategoria AND idPlanAuditoria = @idPlanAuditoria"
        ' A pair with no existing row updates nothing, and nothing is inserted in its place.
        Dim cmdParams(4) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", datosCategoria.idEstudioCategoria)
        cmdParams(1) = New CmdParameter("@idProteccionEmpresaAuditoria", datosCategoria.idProteccionEmpresaMonitoreo)
        cmdParams(2) = New CmdParameter("@proteccionExistenteAuditoria", datosCategoria.proteccionExistenteMonitoreo)
        cmdParams(3) = New CmdParameter("@riesgoResidualAuditoria", datosCategoria.riesgoResidualMonitoreo)
        cmdParams(4) = New CmdParameter("@idPlanAuditoria", datosCategoria.idMonitoreo)
        db.ExecuteCommand(upd, Data.CommandType.Text, cmdParams)
    End Sub

    ''' <summary>
    ''' Lists the audit figures per category for one plan, with two labels that join the protection
    ''' value to its texts, ordered by idCategoriaRiesgo.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorCategorias(ByVal idPlanAuditoria As Integer) As LogicaNegocio.DsEstudioCategoria Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarPorcentajeCumplimientoControlesPorCategorias
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Example of the text column: valorProteccion 3 with description Alto reads "3-Alto". Only
        ' categories with an audit row for this plan whose protection and both descriptions
        ' resolve are returned.
        Dim sel As String = "SELECT c.idCategoriaRiesgo, ec.idEstudioCategoria, c.descripcionCategoria, " +
                            " eca.proteccionExistenteAuditoria as proteccionExistenteMonitoreo, " +
                            " eca.riesgoResidualAuditoria as riesgoResidualMonitoreo," +
                            " (CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as proteccionExistente," +
                            " (CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as riesgoResidual " +
                            "FROM CategoriaRiesgo c, EstudioCategoriaAuditoria eca, EstudioCategoria ec, " +
                            "ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, " +
                            "DescripcionModificada dr, DescripcionModificada dp " +
                            "WHERE eca.idPlanAuditoria = @idPlanAuditoria " +
                            "AND eca.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa " +
                            "AND pe.idProteccion = p.idProteccion " +
                            "AND pe.idDescripcionRR = dr.idDescripcion " +
                            "AND pe.idDescripcionPE = dp.idDescripcion " +
                            "AND eca.idEstudioCategoria = ec.idEstudioCategoria " +
                            "AND ec.idCategoriaRiesgo = c.idCategoriaRiesgo ORDER BY c.idCategoriaRiesgo"
        ' Both labels start with the same valorProteccion and differ only in the text. With a PE
        ' text of Alto and an RR text of Bajo, riesgoResidual reads "3-Bajo" beside "3-Alto". The
        ' audit percentages are renamed to the monitoring column names for the typed table.
        Dim ds As New LogicaNegocio.DsEstudioCategoria
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblEstudioCategoria.Merge(dsTemp.Tables(0))
        Return ds
    End Function

    ''' <summary>
    ''' Lists the distinct audit findings of one study category, with id and description.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorCategoria(ByVal idEstudioCategoria As Integer) As LogicaNegocio.DsHallazgoCumplimientoControl Implements AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio.ConsultarHallazgosCumplControlesPorCategoria
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' DISTINCT is needed because the joins through plans, offices, scenarios and threats
        ' repeat each finding once per path. A category with no EscenarioCategoria row linked to
        ' an EstudioEscenario returns no findings.
        Dim sel As String = "SELECT DISTINCT h.idHallazgoCumplimientoControl, h.descripcionHallazgo FROM HallazgoCumplimientoControl h, " +
                            "EstudioOficinaAuditoria eoa, EstudioAmenazaOficinaAuditoria eao, EstudioCategoriaAuditoria eea, RiesgoAmenazaEstudio rae, " +
                            "RiesgoAmenaza ra, EstudioCategoria ec, EscenarioCategoria ee, EstudioEscenario e, EstudioAmenaza ea " +
                            "WHERE eea.idEstudioCategoria = @idEstudioCategoria " +
                            "AND eea.idPlanAuditoria = eoa.idPlanAuditoria " +
                            "AND eao.idEstudioOficinaAuditoria = eoa.idEstudioOficinaAuditoria " +
                            "AND h.idEstudioAmenazaAuditoria = eao.idEstudioAmenazaAuditoria " +
                            "AND eea.idEstudioCategoria = rae.idEstudioCategoria " +
                            "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
                            "AND ec.idEstudioCategoria = eea.idEstudioCategoria " +
                            "AND ee.idEstudioCategoria = eea.idEstudioCategoria " +
                            "AND ee.idEstudioEscenario = e.idEstudioEscenario " +
                            "AND ra.idAmenaza = ea.idAmenaza " +
                            "AND ea.idEstudioAmenaza = eao.idEstudioAmenaza"
        ' Findings are reached from the category's audit rows, through each plan's offices, to the
        ' threats audited there. A finding shows only if its threat is also linked to this
        ' category through RiesgoAmenaza. There is no ORDER BY, and rows go into
        ' TblHallazgoCumplimientoControl.
        Dim ds As New LogicaNegocio.DsHallazgoCumplimientoControl
        Dim dsTemp As New DataSet
        Dim cmdParams(0) As CmdParameter
        cmdParams(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        db.ExecuteQuery(dsTemp, sel, Data.CommandType.Text, cmdParams)
        ds.TblHallazgoCumplimientoControl.Merge(dsTemp.Tables(0))
        Return ds
    End Function

End Class
End Namespace
