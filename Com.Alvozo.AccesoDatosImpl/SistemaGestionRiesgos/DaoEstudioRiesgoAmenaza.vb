' Stores and queries the links between a study's risk categories (EstudioCategoria) and category
' threats (RiesgoAmenaza), kept in the RiesgoAmenazaEstudio table, and builds the summaries a
' study report reads from them. Write and count methods run on the IDataBase the caller passes in,
' so they take part in whatever connection and ordering the caller sets up. Read methods fetch
' their own IDataBase from LocalizadorAccesoDatos, run one parameterised SQL query into a plain
' DataSet, and merge its first table into a new typed dataset. The class has no fields, so no
' state carries over from one call to the next.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos
Public Class DaoEstudioRiesgoAmenaza
    Implements IDaoEstudioRiesgoAmenaza

    ''' <summary>
    ''' Inserts one link row and returns its new key. The SQL batch ends with SELECT
    ''' SCOPE_IDENTITY(), so the identity created by this INSERT comes back through ExecuteScalar as
    ''' the first column of the first result row. Nothing here checks for an existing pair;
    ''' ConsultarExistenciaRelacionEstudioAmenazaCategoria counts matching pairs and can be called
    ''' first on the same db.
    ''' </summary>
    Public Function InsertarRelacionEstudioRiesgoAmenaza(ByVal fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioRiesgoAmenaza.InsertarRelacionEstudioRiesgoAmenaza
        Dim comando As String
        Dim resultado As Integer
        Dim parametros(1) As CmdParameter

        ' SCOPE_IDENTITY() is limited to the current scope, so identities created elsewhere during
        ' the call, such as by triggers, are not returned in its place.
        comando = "INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) " & _
                    "VALUES(@idRiesgoAmenaza, @idEstudioCategoria); SELECT SCOPE_IDENTITY(); "

        parametros(0) = New CmdParameter("@idRiesgoAmenaza", fila.idRiesgoAmenaza)
        parametros(1) = New CmdParameter("@idEstudioCategoria", fila.idEstudioCategoria)

        ' SCOPE_IDENTITY() returns a decimal, and CType narrows it to Integer. A key above
        ' Integer.MaxValue would raise an overflow here.
        resultado = CType(db.ExecuteScalar(comando, CommandType.Text, parametros), Integer)
        ' Writing the key back into the caller's row gives EliminarRelacionEstudioRiesgoAmenaza
        ' the idRiesgoAmenazaEstudio it needs to delete this link later.
        fila.idRiesgoAmenazaEstudio = resultado
        Return resultado
    End Function

    ''' <summary>
    ''' Returns every link for one study and category, each with its threat id and description,
    ''' sorted by idAmenaza. The comma-separated tables are inner-joined through WHERE, so a link
    ''' whose RiesgoAmenaza or Amenaza row is missing drops out. If nothing matches, the typed table
    ''' comes back empty, not Nothing.
    ''' </summary>
    Public Function ConsultarAmenazaPoridEstudioAndidCategoria(ByVal idEstudio As Integer, ByVal idCategoria As Integer) As DsRiesgoAmenazaEstudio Implements IDaoEstudioRiesgoAmenaza.ConsultarAmenazaPoridEstudioAndidCategoria
        ' The read methods resolve the database service themselves. They therefore do not share
        ' the connection that the write methods receive from their caller.
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(1) As CmdParameter
        Dim comando As String

        comando = "SELECT rae.*, a.idAmenaza, a.descripcionAmenaza " & _
                    "FROM RiesgoAmenazaEstudio rae, Amenaza a, RiesgoAmenaza ra, EstudioCategoria ec " & _
                    "WHERE(rae.idEstudioCategoria = ec.idEstudioCategoria) AND ec.idEstudio = @idEstudio AND " & _
                    "ec.idCategoriaRiesgo = @idCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza = a.idAmenaza " & _
                    "ORDER BY a.idAmenaza"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudio", idEstudio)
        parametros(1) = New CmdParameter("@idCategoria", idCategoria)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        ' DataTable.Merge matches columns by name. With its default schema handling, it adds to
        ' the typed table any result column the table does not already define.
        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos

    End Function

    ''' <summary>
    ''' Deletes a single link by its primary key, read from the row. The row must already hold
    ''' idRiesgoAmenazaEstudio, whether set by InsertarRelacionEstudioRiesgoAmenaza or loaded by a
    ''' query. The result of ExecuteCommand is discarded, so an id that matches no row passes
    ''' without notice.
    ''' </summary>
    Public Sub EliminarRelacionEstudioRiesgoAmenaza(ByVal fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, ByVal db As IDataBase) Implements IDaoEstudioRiesgoAmenaza.EliminarRelacionEstudioRiesgoAmenaza
        Dim comando As String
        Dim parametros(0) As CmdParameter

        comando = "DELETE FROM RiesgoAmenazaEstudio " & _
                  "WHERE idRiesgoAmenazaEstudio = @idRiesgoAmenazaEstudio"

        parametros(0) = New CmdParameter("@idRiesgoAmenazaEstudio", fila.idRiesgoAmenazaEstudio)

        db.ExecuteCommand(comando, CommandType.Text, parametros)

    End Sub

    ''' <summary>
    ''' Returns one row per selected category (seleccionCategoria = 1) of the study. Each row holds
    ''' the number of distinct threats linked to it and their mean inherent risk, rounded to a whole
    ''' number. Each threat reaches its value through RiesgoAmenaza, then the EstudioAmenaza row for
    ''' the same threat and study, then RiesgoInherente. Categories with no linked threats produce
    ''' no row.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio Implements IDaoEstudioRiesgoAmenaza.ConsultarRiesgoInherentePorCategoriaRiesgo
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(0) As CmdParameter
        Dim comando As String

        ' CONVERT(float, ...) keeps AVG from doing integer arithmetic: values 3, 4 and 4 average
        ' to 3.67 and ROUND(...,0) gives 4, whereas an integer AVG would give 3. COUNT uses
        ' DISTINCT, but AVG runs over every joined row, so a threat matched by several joined rows
        ' counts more than once in the mean.
        comando = "SELECT cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio, COUNT(DISTINCT ea.idAmenaza) AS TotalAmenazas, " & _
                  "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RInherente " & _
                  "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, RiesgoInherente ri " & _
                  "WHERE(ec.idEstudio = @idEstudio) AND ea.idRiesgoInherente = ri.idRiesgo AND rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                  "ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                  "AND ec.seleccionCategoria = 1 AND " & _
                  "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ea.idAmenaza = ra.idAmenaza AND ea.idEstudio = ec.idEstudio " & _
                  "GROUP BY cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet

        parametros(0) = New CmdParameter("@idEstudio", idEstudio)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' For one study and category, groups the linked threats by the risk level of their inherent
    ''' risk. It returns the level id, its colorNivel, and the number of distinct threats at that
    ''' level in the nivelRiesgo column. It takes no company argument and filters on study and
    ''' category only. Example: threats A and B at level 1 and C at level 3 give two rows, (1,
    ''' colour, 2) and (3, colour, 1); levels with no threats give no row.
    ''' </summary>
    Public Function ConsultarNivelRiesgoInherentePorCategoriaRiesgoAndidEmpresa(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements IDaoEstudioRiesgoAmenaza.ConsultarNivelRiesgoInherentePorCategoriaRiesgoAndidEmpresa
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(1) As CmdParameter
        Dim comando As String

        ' MIN(rae.idRiesgoAmenazaEstudio) gives each level group one real link key.
        ' ConsultarIdentificadoresDeEstudioAndCategoriaRiesgo can turn that key back into the
        ' study and category ids.
        comando = "SELECT nr.idNivel, nr.colorNivel, MIN(rae.idRiesgoAmenazaEstudio) idRiesgoAmenazaEstudio, " & _
                  "COUNT(DISTINCT ea.idAmenaza) AS nivelRiesgo " & _
                  "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, " & _
                  "RiesgoInherente ri, NivelRiesgo nr " & _
                  "WHERE(ec.idCategoriaRiesgo = @idCategoriaRiesgo) AND ec.idEstudio = @idEstudio AND " & _
                  "ea.idRiesgoInherente = ri.idRiesgo AND " & _
                  "cr.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND " & _
                  "ec.idEstudioCategoria = rae.idEstudioCategoria AND ec.seleccionCategoria = 1 AND " & _
                  "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ea.idAmenaza = ra.idAmenaza AND " & _
                  "ea.idEstudio = ec.idEstudio AND " & _
                  "ri.idNivel = nr.idNivel " & _
                  "GROUP BY nr.idNivel, nr.colorNivel"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudio", idEstudio)
        parametros(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Same figures as ConsultarRiesgoInherentePorCategoriaRiesgo, but for one category, and with
    ''' ea.idEmpresa also returned and grouped on. If the study's threat rows carry several company
    ''' ids, the category yields one row per company. An unselected category (seleccionCategoria not
    ''' 1) yields an empty table.
    ''' </summary>
    Public Function ConsultarDatosCategoria(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarDatosCategoria
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(1) As CmdParameter
        Dim comando As String

        comando = "SELECT cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio, ea.idEmpresa, " & _
                  "COUNT(DISTINCT ea.idAmenaza) AS TotalAmenazas, " & _
                  "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RInherente " & _
                  "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, RiesgoInherente ri " & _
                  "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo = @idCategoriaRiesgo AND ea.idRiesgoInherente = ri.idRiesgo AND " & _
                  "rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                  "ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                  "AND ec.seleccionCategoria = 1 AND " & _
                  "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ea.idAmenaza = ra.idAmenaza AND ea.idEstudio = ec.idEstudio " & _
                  "GROUP BY cr.idCategoriaRiesgo,cr.descripcionCategoria, ec.idEstudio, ea.idEmpresa"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet

        parametros(0) = New CmdParameter("@idEstudio", idEstudio)
        parametros(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' For one study, category and risk level, counts the distinct threats in each loss range that
    ''' the EstudioAmenaza row points to, along with that range's valorInicial and valorFinal. It
    ''' returns the per-range totals behind ConsultarAmenazasPorRangoPerdidaAndCategoria, which
    ''' lists the threats for one range. The range is matched on idRango alone. The Empresa join
    ''' only requires the threat row's company to exist.
    ''' </summary>
    Public Function ConsultarTotalAmenazasPorRangoPerdida(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer) As Com.Alvozo.LogicaNegocio.DsRangoPerdidaAmenazas Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarTotalAmenazasPorRangoPerdida
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRangoPerdidaAmenazas
        Dim ds As DataSet
        Dim parametros(2) As CmdParameter
        Dim comando As String

        comando = "SELECT rpe.idRango, rpe.valorInicial, rpe.valorFinal, " & _
         "COUNT(DISTINCT ea.idAmenaza) AS totalAmenazasPorNivel " & _
         "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenaza ra, " & _
         "RiesgoInherente ri, NivelRiesgo nr, RangoPerdidaEmpresa rpe, Empresa e " & _
         "WHERE ec.idCategoriaRiesgo = @idCategoriaRiesgo AND ec.idEstudio = @idEstudio AND nr.idNivel = @idNivel AND " & _
         "ea.idRiesgoInherente = ri.idRiesgo AND " & _
         "rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.seleccionCategoria = 1 AND " & _
         "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ea.idAmenaza = ra.idAmenaza AND ea.idEstudio = ec.idEstudio and ea.idEmpresa = e.idEmpresa AND " & _
         "rpe.idRango = ea.idRango AND " & _
         "ri.idNivel = nr.idNivel " & _
         "GROUP BY rpe.idRango, rpe.valorInicial, rpe.valorFinal"

        datos = New DsRangoPerdidaAmenazas
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudio", idEstudio)
        parametros(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parametros(2) = New CmdParameter("@idNivel", idNivel)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        ' The result goes into DsRangoPerdidaAmenazas, not DsRiesgoAmenazaEstudio, because its
        ' columns describe ranges rather than links.
        datos.TblRangoPerdidaAmenazas.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Turns a link key into the study and category it belongs to. An unknown key gives an empty
    ''' table, so callers reading row 0 must check the row count first.
    ''' </summary>
    Public Function ConsultarIdentificadoresDeEstudioAndCategoriaRiesgo(ByVal idRiesgoAmenazaEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarIdentificadoresDeEstudioAndCategoriaRiesgo
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(0) As CmdParameter
        Dim comando As String

        comando = "SELECT ec.idEstudio, ec.idCategoriaRiesgo " & _
                        "FROM RiesgoAmenazaEstudio rae, EstudioCategoria ec " & _
                        "WHERE(rae.idRiesgoAmenazaEstudio = @idRiesgoAmenazaEstudio) AND rae.idEstudioCategoria = ec.idEstudioCategoria"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idRiesgoAmenazaEstudio", idRiesgoAmenazaEstudio)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Looks up the study, category, category description and the category's idEmpresa from an
    ''' EstudioCategoria key. Unlike the previous method, it does not need any link row to exist. An
    ''' unknown key gives an empty table.
    ''' </summary>
    Public Function ConsultarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsRiesgoAmenazaEstudio Implements IDaoEstudioRiesgoAmenaza.ConsultarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(0) As CmdParameter
        Dim comando As String

        comando = "SELECT ec.idEstudio, ec.idCategoriaRiesgo, cr.descripcionCategoria, cr.idEmpresa " & _
                  "FROM EstudioCategoria ec, CategoriaRiesgo cr " & _
                  "WHERE ec.idEstudioCategoria = @idEstudioCategoria " & _
                  "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function


    ''' <summary>
    ''' Lists the threats behind one count from ConsultarTotalAmenazasPorRangoPerdida, using the
    ''' same study, category, level and range filters, with each threat's inherent risk value. Here
    ''' the range must also belong to the threat row's company (rpe.idEmpresa = ea.idEmpresa). GROUP
    ''' BY on every selected column acts as DISTINCT, folding repeated rows from the joins into one
    ''' per threat and value.
    ''' </summary>
    Public Function ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarAmenazasPorRangoPerdidaAndCategoria
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(3) As CmdParameter
        Dim comando As String

        comando = "SELECT ea.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente AS RiesgoInherente " & _
         "FROM RiesgoAmenazaEstudio rae,CategoriaRiesgo cr, EstudioCategoria ec, EstudioAmenaza ea,RangoPerdidaEmpresa rpe, RiesgoAmenaza ra, " & _
         "RiesgoInherente ri, Amenaza a, NivelRiesgo nr, Empresa e " & _
         "WHERE ec.idEstudio = @idEstudio AND ec.idCategoriaRiesgo = @idCategoriaRiesgo AND rpe.idRango = @idRango AND nr.idNivel = @idNivel AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND " & _
         "ra.idAmenaza = a.idAmenaza AND rae.idEstudioCategoria = ec.idEstudioCategoria AND " & _
         "ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.seleccionCategoria = 1 AND " & _
         "ea.idAmenaza = ra.idAmenaza AND ea.idEstudio = ec.idEstudio and ri.idNivel = nr.idNivel and " & _
         "rpe.idEmpresa = ea.idEmpresa AND rpe.idRango = ea.idRango AND " & _
         "ea.idRiesgoInherente = ri.idRiesgo and ea.idEmpresa = e.idEmpresa " & _
         "GROUP BY ea.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idRango", idRango)
        parametros(1) = New CmdParameter("@idNivel", idNivel)
        parametros(2) = New CmdParameter("@idEstudio", idEstudio)
        parametros(3) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Counts the links between threat id (an idAmenaza, matched through RiesgoAmenaza) and any
    ''' category of the given study, on the caller's db. A result of 0 means the threat is not
    ''' linked in any category of that study. Any other value is the number of link rows, which can
    ''' exceed 1 when several categories hold it.
    ''' </summary>
    Public Function ContarAmenazaEnRiesgoEstudioAmenazaPorEstudio(ByVal id As Integer, ByVal idEstudio As Integer, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ContarAmenazaEnRiesgoEstudioAmenazaPorEstudio
        Dim resultado As Integer
        Dim comando As String
        Dim parametro(1) As CmdParameter

        comando = "SELECT COUNT(*) FROM RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioCategoria ec " & _
               "WHERE(rae.idRiesgoAmenaza = ra.idRiesgoAmenaza) AND ra.idAmenaza = @idAmenaza AND " & _
               "rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio = @idEstudio"

        parametro(0) = New cmdParameter("@idAmenaza", id)
        parametro(1) = New cmdParameter("@idEstudio", idEstudio)

        resultado = CType(db.ExecuteScalar(comando, CommandType.Text, parametro), Integer)

        Return resultado
    End Function

    ''' <summary>
    ''' Sets EstudioCategoria.idRiesgo for the study and category pair in the row. It then reads the
    ''' pair's idEstudioCategoria in the same batch and stores it back into the row. If several
    ''' EstudioCategoria rows share the pair, the UPDATE changes all of them, and TOP 1 without
    ''' ORDER BY returns any one of their keys.
    ''' </summary>
    Public Function ActualizarRiesgoInherenteEstudioCategoria(ByVal categoria As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, ByVal db As AccesoDatos.IDataBase) As Integer Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ActualizarRiesgoInherenteEstudioCategoria
        Dim resultado As Integer
        Dim comando As String
        Dim parametro(2) As cmdParameter

        comando = "UPDATE EstudioCategoria SET idRiesgo = @idRiesgo WHERE idCategoriaRiesgo = @idCategoriaRiesgo AND idEstudio = @idEstudio; " & _
                  "SELECT TOP 1 idEstudioCategoria FROM EstudioCategoria WHERE idCategoriaRiesgo = @idCategoriaRiesgo AND idEstudio = @idEstudio"
        parametro(0) = New CmdParameter("@idRiesgo", categoria.idRiesgo)
        parametro(1) = New CmdParameter("@idCategoriaRiesgo", categoria.idCategoriaRiesgo)
        parametro(2) = New CmdParameter("@idEstudio", categoria.idEstudio)

        ' The returned scalar comes from the trailing SELECT, not from the UPDATE's row count. If
        ' no row matches and the wrapper returns Nothing, CType turns it into 0, which is then
        ' written to the row.
        resultado = CType(db.ExecuteScalar(comando, CommandType.Text, parametro), Integer)
        categoria.idEstudioCategoria = resultado

        Return resultado
    End Function

    ''' <summary>
    ''' For one study category, lists each selected threat (ea.seleccion = 1) with the probability,
    ''' impact and risk found from its DDControles columns. For each measure, it returns the
    ''' company's description text and value, plus the colorNivel of the risk level. Probability
    ''' comes from frequency, then Probabilidad, then ProbabilidadEmpresa. Impact comes from loss
    ''' range, then Impacto, then ImpactoEmpresa. Risk comes from RiesgoInherente, then
    ''' RiesgoInherenteEmpresa.
    ''' </summary>
    Public Function ConsultarEvaluacionDCAmenazasPorCategoria(ByVal idEstudioCategoria As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarEvaluacionDCAmenazasPorCategoria
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsEstudioAmenaza
        Dim ds As DataSet
        Dim parametros(0) As CmdParameter
        Dim comando As String

        ' DescripcionModificada is joined three times, as dm1, dm2 and dm3, so each measure gets
        ' its own text column. All joins are inner joins, so a threat is left out when any of its
        ' three DDControles values, or any of its company descriptions, is missing.
        comando = "SELECT ea.idEstudioAmenaza, " & _
                   "a.idAmenaza, a.descripcionAmenaza, " & _
                   "dm1.texto as ProbabilidadDC, p.valorProbabilidad as valorProbabilidadDC, " & _
                   "dm2.texto as impactoDC, i.valorImpacto as valorImpactoDC, " & _
                   "dm3.texto as descripcionRiesgoDespuesControles, nr.colorNivel " & _
                   "FROM EstudioAmenaza ea, Amenaza a, RiesgoAmenaza ra, " & _
                   "RiesgoAmenazaEstudio rae, EstudioCategoria ec, " & _
                   "FrecuenciaOcurrenciaEmpresa foe, Probabilidad p, ProbabilidadEmpresa pe, " & _
                   "DescripcionModificada dm1, " & _
                   "RangoPerdidaEmpresa rpe, Impacto i, ImpactoEmpresa ie, " & _
                   "DescripcionModificada dm2, " & _
                   "RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm3, " & _
                   "NivelRiesgo nr " & _
                   "WHERE(ec.idEstudioCategoria = @idEstudioCategoria) " & _
                   "AND rae.idEstudioCategoria  = ec.idEstudioCategoria " & _
                   "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                   "AND ra.idAmenaza  = ea.idAmenaza " & _
                   "AND ea.idAmenaza  =a.idAmenaza " & _
                   "AND ea.idEstudio = ec.idEstudio AND  ea.seleccion  =1 " & _
                   "AND  ea.idFrecuenciaDDControles  = foe.idFrecuencia " & _
                   "AND  foe.idProbabilidad  = p.idProbabilidad " & _
                   "AND  p.idProbabilidad  =pe.idProbabilidad " & _
                   "AND foe.idEmpresa  =pe.idEmpresa " & _
                   "AND pe.idDescripcion = dm1.idDescripcion " & _
                   "AND  ea.idRangoDDControles  = rpe.idRango " & _
                   "AND  rpe.idImpacto  = i.idImpacto " & _
                   "AND  i.idImpacto  =ie.idImpacto " & _
                   "AND rpe.idEmpresa  =ie.idEmpresa " & _
                   "AND ie.idDescripcion = dm2.idDescripcion " & _
                   "AND ea.idRiesgoDDControles  = ri.idRiesgo " & _
                   "AND ri.idRiesgo  =rie.idRiesgo " & _
                   "AND ea.idEmpresa  =rie.idEmpresa " & _
                   "AND rie.idDescripcion = dm3.idDescripcion " & _
                   "AND  ri.idNivel  = nr.idNivel"


        datos = New DsEstudioAmenaza
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)
        datos.TblEstudioAmenaza.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Returns the threats of one study category whose DDControles frequency maps to a probability
    ''' with value valorProbabilidad and whose DDControles range maps to an impact with value
    ''' valorImpacto. This picks out one cell of the probability-by-impact grid. Example: 3 and 2
    ''' return the threats that land at probability value 3 and impact value 2.
    ''' </summary>
    Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As Com.Alvozo.LogicaNegocio.DsAmenaza Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsAmenaza
        Dim ds As DataSet
        Dim parametros(2) As CmdParameter
        Dim comando As String

        ' The e.idMetodo conditions keep only probability and impact rows of the company's own
        ' method, so equal numeric values from another method's scale are not mixed in. There is
        ' no DISTINCT, so a threat matched by several joined rows appears more than once.
        comando = "SELECT a.idAmenaza, a.descripcionAmenaza FROM EstudioAmenaza ea, Amenaza a, EstudioCategoria ec, Probabilidad p, " & _
                   "Impacto i, FrecuenciaOcurrenciaEmpresa foe, Empresa e, RangoPerdidaEmpresa rpe, RiesgoAmenazaEstudio rae,RiesgoAmenaza ra, " & _
                   "ProbabilidadEmpresa pe, ImpactoEmpresa ie " & _
                   "WHERE(ec.idEstudioCategoria = @idEstudioCategoria) " & _
                   "AND ec.idEstudioCategoria  = rae.idEstudioCategoria " & _
                   "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                   "AND  ra.idAmenaza  = a.idAmenaza " & _
                   "AND a.idAmenaza  = ea.idAmenaza AND ea.idEstudio = ec.idEstudio AND  ea.seleccion  = 1 " & _
                   "AND  ea.idEmpresa  =e.idEmpresa AND  p.valorProbabilidad=@valorProbabilidad " & _
                   "AND p.idProbabilidad  = foe.idProbabilidad " & _
                   "AND foe.idEmpresa = pe.idEmpresa " & _
                   "AND pe.idProbabilidad  =p.idProbabilidad " & _
                   "AND ea.idEmpresa  = foe.idEmpresa " & _
                   "AND  e.idMetodo  = p.idMetodo " & _
                   "AND foe.idFrecuencia = ea.idFrecuenciaDDControles " & _
                   "AND i.valorImpacto = @valorImpacto " & _
                   "AND i.idImpacto = rpe.idImpacto " & _
                   "AND i.idImpacto = ie.idImpacto " & _
                   "AND rpe.idEmpresa  = ie.idEmpresa " & _
                   "AND  foe.idEmpresa = rpe.idEmpresa " & _
                   "AND  e.idMetodo  = i.idMetodo " & _
                   "AND rpe.idRango = ea.idRangoDDControles"

        datos = New DsAmenaza
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)
        parametros(1) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        parametros(2) = New CmdParameter("@valorImpacto", valorImpacto)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)
        datos.TblAmenaza.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Lists every threat linked to any category of the study, with its category id and description
    ''' and the threat's detalleAmenaza, sorted by category and then threat. Unlike the summary
    ''' queries, it applies no seleccionCategoria filter. It takes the category from
    ''' RiesgoAmenaza.idCategoriaRiesgo rather than from EstudioCategoria.
    ''' </summary>
    Public Function ConsultarAmenazasSeleccionadasPorCategoriaEnEstudio(ByVal IdEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarAmenazasSeleccionadasPorCategoriaEnEstudio
        Dim base As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim datos As DsRiesgoAmenazaEstudio
        Dim ds As DataSet
        Dim parametros(0) As CmdParameter
        Dim comando As String

        comando = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza " & _
                   "FROM CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, Amenaza a " & _
                   "WHERE ec.idEstudio = @idEstudio " & _
                   "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                   "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                   "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                   "AND ra.idAmenaza = a.idAmenaza " & _
                   "ORDER BY cr.idCategoriaRiesgo, a.idAmenaza"

        datos = New DsRiesgoAmenazaEstudio
        ds = New DataSet
        parametros(0) = New CmdParameter("@idEstudio", IdEstudio)

        base.ExecuteQuery(ds, comando, CommandType.Text, parametros)

        datos.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))

        Return datos
    End Function

    ''' <summary>
    ''' Counts the link rows that already join the row's idRiesgoAmenaza to its idEstudioCategoria,
    ''' on the caller's db. A result of 0 means InsertarRelacionEstudioRiesgoAmenaza would add a new
    ''' pair. Any other value means the pair is already stored that many times.
    ''' </summary>
    Public Function ConsultarExistenciaRelacionEstudioAmenazaCategoria(ByVal fila As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, ByVal db As AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioRiesgoAmenaza.ConsultarExistenciaRelacionEstudioAmenazaCategoria
        Dim comando As String
        Dim resultado As Integer
        Dim parametros(1) As CmdParameter

        comando = "SELECT COUNT(*) FROM RiesgoAmenazaEstudio " & _
                  "WHERE idRiesgoAmenaza = @idRiesgoAmenaza AND idEstudioCategoria = @idEstudioCategoria"

        parametros(0) = New CmdParameter("@idEstudioCategoria", fila.idEstudioCategoria)
        parametros(1) = New CmdParameter("@idRiesgoAmenaza", fila.idRiesgoAmenaza)

        resultado = CType(db.ExecuteScalar(comando, CommandType.Text, parametros), Integer)
        Return resultado
    End Function

End Class
End Namespace
