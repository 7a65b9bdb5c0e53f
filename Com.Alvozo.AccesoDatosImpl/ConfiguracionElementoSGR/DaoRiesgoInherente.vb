' Reads and updates inherent-risk configuration by running fixed, parameterized SQL text and
' copying the first result table into a typed dataset. Every query method follows the same path.
' It obtains an IDataBase from LocalizadorAccesoDatos, builds the SQL and a CmdParameter array,
' and calls ExecuteQuery into a plain DataSet. It then merges Tables(0) into either
' DsRiesgoInherente.TblRiesgoInherente or DsEstudioAmenaza.TblEstudioAmenaza. The only write,
' ActualizarRiesgoInherente, instead runs on an IDataBase passed in by the caller and changes
' nothing but a company's description text. No state is kept between calls, and each method builds
' a new dataset, so callers get independent results and no call order is required.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace ConfiguracionElementoSGR
''' <summary>
''' Implementa todos los metodos de acceso a datos
''' para consultar informacion en la base de datos
''' que se refiera a los riesgos inherentes
''' </summary>
''' <remarks></remarks>
Public Class DaoRiesgoInherente
    Implements IDaoRiesgoInherente

    ''' <summary>
    ''' Lists the inherent risks configured for one company, limited to the evaluation method the
    ''' company currently uses, because ri.idMetodo must equal e.idMetodo. Risks defined for other
    ''' methods are left out even when RiesgoInherenteEmpresa rows exist for them. Each row carries
    ''' the company-specific text from DescripcionModificada as descripcion, plus idDescripcion,
    ''' which ActualizarRiesgoInherente later needs to write that text back.
    ''' </summary>
    Public Function ConsultarRiesgoInherenteporidEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsRiesgoInherente Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarRiesgoInherenteporidEmpresa
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The comma-separated FROM list with equality conditions in WHERE behaves as inner joins,
        ' so a risk lacking a matching NivelRiesgo, MetodoEvaluacion or DescripcionModificada row
        ' is dropped rather than returned with nulls. Sorting by method and then by value
        ' descending puts the highest value first; for example, values 9, 25 and 16 come back as
        ' 25, 16, 9.
        Dim buscarRiesgoInherenteEmpresa = "SELECT rie.idRiesgoInherenteEmpresa, " & _
                                            "d.texto as descripcion, " & _
                                            "m.nombreMetodo, " & _
                                            "ri.valorRiesgoInherente, " & _
                                            "ri.idMetodo, " & _
                                            "nr.colorNivel, " & _
                                            "ri.idRiesgo, " & _
                                            "rie.idDescripcion " & _
                                            "FROM  DescripcionModificada d, RiesgoInherenteEmpresa rie, RiesgoInherente ri, Empresa e, NivelRiesgo nr, MetodoEvaluacion m " & _
                                            "WHERE rie.idDescripcion = d.idDescripcion " & _
                                            "AND rie.idRiesgo = ri.idRiesgo " & _
                                            "AND rie.idEmpresa = e.idEmpresa " & _
                                            "AND ri.idMetodo = e.idMetodo " & _
                                            "AND ri.idNivel = nr.idNivel " & _
                                            "AND e.idMetodo = m.idMetodo " & _
                                            "AND rie.idEmpresa = @idEmpresa " & _
                                            "ORDER BY m.idMetodo, ri.valorRiesgoInherente DESC"

        ' The typed dataset is created empty on each call, so the returned table holds only the
        ' rows produced by this query.
        Dim dsRiesgoInherente As New DsRiesgoInherente

        Dim data = New DataSet

        ' In Visual Basic the number in New CmdParameter(0) is the upper bound, so this array has
        ' exactly one slot. The later methods use (1) for two slots and (2) for three, matching
        ' the number of parameters each one assigns.
        Dim parameters As CmdParameter() = New CmdParameter(0) {}
        ' The company id travels as a command parameter instead of being concatenated into the SQL
        ' text, so its value never alters the statement itself.
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)

        ' ExecuteQuery fills data, and the next line reads Tables(0), so this method relies on the
        ' query leaving at least one table in the DataSet.
        servicioBD.ExecuteQuery(data, buscarRiesgoInherenteEmpresa, CommandType.Text, parameters)
        ' DataTable.Merge copies the result rows into the typed table, and by default it adds any
        ' result columns the typed table lacks. A query with no matches leaves the table empty
        ' rather than making the return value Nothing.
        dsRiesgoInherente.TblRiesgoInherente.Merge(data.Tables(0))

        Return dsRiesgoInherente
    End Function

    ''' <summary>
    ''' Writes the edited description of one inherent risk back to the database. Only
    ''' DescripcionModificada.texto changes, keyed by the row's idDescripcion, while the risk value,
    ''' level and method stay as they are. The statement runs on the db instance supplied by the
    ''' caller rather than one from LocalizadorAccesoDatos, so it shares that instance's connection
    ''' state with the caller's other commands.
    ''' </summary>
    Public Function ActualizarRiesgoInherente(ByVal fila As DsRiesgoInherente.TblRiesgoInherenteRow, ByVal db As AccesoDatos.IDataBase) As Object Implements IDaoRiesgoInherente.ActualizarRiesgoInherente
        'Comando para actualizar el RiesgoInherente
        Dim sqlActualizarRiesgoInherente = "UPDATE DescripcionModificada " & _
                                          "SET texto = @descripcion " & _
                                          "WHERE idDescripcion = @idDescripcion"

        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        ' With default typed-dataset settings, reading idDescripcion or descripcion from the row
        ' throws if the column holds DBNull. Rows loaded through
        ' ConsultarRiesgoInherenteporidEmpresa select both columns.
        parameters(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        parameters(1) = New CmdParameter("@descripcion", fila.descripcion)

        ' If no DescripcionModificada row has that idDescripcion, the UPDATE affects nothing; the
        ' row count is not examined here.
        db.ExecuteCommand(sqlActualizarRiesgoInherente, CommandType.Text, parameters)

        ' Returns the very row object it received, unchanged, not a copy reloaded from the
        ' database.
        Return (fila)
    End Function

    ''' <summary>
    ''' Finds a company's inherent-risk links whose company-specific description text equals the
    ''' given string, as compared by the database. The dm.idEmpresa = rie.idEmpresa condition keeps
    ''' another company's descriptions from matching, and ri.idMetodo = e.idMetodo again restricts
    ''' the search to the company's current method. An empty result table means no such description
    ''' exists for that company.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePordescripcionRiesgoInherenteAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As LogicaNegocio.DsRiesgoInherente Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarRiesgoInherentePordescripcionRiesgoInherenteAndidEmpresa
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only RiesgoInherenteEmpresa columns come back through rie.*. The other tables are joined
        ' purely to filter, so no description text or risk value appears in the result.
        Dim buscarRiesgoInherenteEmpresa = "SELECT rie.* " & _
                                            "FROM RiesgoInherenteEmpresa rie," & _
                                            "DescripcionModificada dm, " & _
                                            "RiesgoInherente ri, " & _
                                            "Empresa e " & _
                                            "WHERE rie.idEmpresa = @idEmpresa " & _
                                            "AND dm.idEmpresa = rie.idEmpresa " & _
                                            "AND dm.idDescripcion = rie.idDescripcion " & _
                                            "AND ri.idRiesgo = rie.idRiesgo " & _
                                            "AND e.idEmpresa = rie.idEmpresa " & _
                                            "AND ri.idMetodo = e.idMetodo " & _
                                            "AND dm.texto = @descripcion"

        Dim dsRiesgoInherente As New DsRiesgoInherente

        Dim data = New DataSet

        ' Two slots, one for the company id and one for the description text compared against
        ' dm.texto.
        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@descripcion", descripcion)


        servicioBD.ExecuteQuery(data, buscarRiesgoInherenteEmpresa, CommandType.Text, parameters)
        dsRiesgoInherente.TblRiesgoInherente.Merge(data.Tables(0))

        Return dsRiesgoInherente
    End Function

    ''' <summary>
    ''' Turns a probability and impact pair into the inherent risk assigned to that cell of
    ''' Criticidad, returning idRiesgo and its valorRiesgoInherente. No company or method filter is
    ''' applied, so the ids passed must already belong to the intended method. If several Criticidad
    ''' rows share the pair, one result row comes back for each.
    ''' </summary>
    Public Function ObtenerRiesgoInherentePorIdProbabilidadAndIdImpacto(ByVal idProbabilidad As Integer, ByVal idImpacto As Integer) As LogicaNegocio.DsRiesgoInherente Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ObtenerRiesgoInherentePorIdProbabilidadAndIdImpacto
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The pair condition is grouped in parentheses and then joined to RiesgoInherente on
        ' idRiesgo, so a Criticidad cell pointing at a risk id absent from RiesgoInherente yields
        ' no row.
        Dim buscarRiesgoInherenteEmpresa = "SELECT c.idRiesgo, ri.valorRiesgoInherente " & _
                                            "FROM Criticidad c, RiesgoInherente ri " & _
                                            "WHERE(idProbabilidad = @idProbabilidad " & _
                                            "And idImpacto = @idImpacto) " & _
                                            "AND c.idRiesgo = ri.idRiesgo "

        Dim dsRiesgoInherente As New DsRiesgoInherente

        Dim data = New DataSet

        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idProbabilidad", idProbabilidad)
        parameters(1) = New CmdParameter("@idImpacto", idImpacto)


        servicioBD.ExecuteQuery(data, buscarRiesgoInherenteEmpresa, CommandType.Text, parameters)
        ' Only idRiesgo and valorRiesgoInherente are selected, so the other columns of the merged
        ' typed rows stay DBNull.
        dsRiesgoInherente.TblRiesgoInherente.Merge(data.Tables(0))

        Return dsRiesgoInherente
    End Function

    ''' <summary>
    ''' Looks up a cell by the numeric values of probability and impact rather than by their ids,
    ''' within the company's evaluation method. For example, with valorProbabilidad 3 and
    ''' valorImpacto 4 the query takes the Probabilidad row valued 3 and the Impacto row valued 4
    ''' that share the company's idMetodo. It then follows the Criticidad row linking them and
    ''' returns that risk's company description together with valorCriticidad.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad(ByVal idEmpresa As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As LogicaNegocio.DsRiesgoInherente Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarRiesgoInherentePorValorImpactoAndValorProbabilidad
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Every INNER JOIN must match. The probability and impact must be enabled for this company
        ' through ProbabilidadEmpresa and ImpactoEmpresa, and the resulting risk needs a
        ' RiesgoInherenteEmpresa row with a DescripcionModificada entry; missing any of these
        ' gives an empty table.
        Dim buscarRiesgoInherenteEmpresa As String = "SELECT DescripcionModificada.texto as descripcion, " & _
                                                     "Criticidad.valorCriticidad " & _
                                                     "FROM Criticidad " & _
                                                     "INNER JOIN Probabilidad ON Probabilidad.idProbabilidad = Criticidad.idProbabilidad " & _
                                                     "INNER JOIN Impacto ON Impacto.idImpacto = Criticidad.idImpacto INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = Criticidad.idRiesgo " & _
                                                     "INNER JOIN Empresa ON Empresa.idMetodo = Impacto.idMetodo AND Empresa.idMetodo = Probabilidad.idMetodo " & _
                                                     "INNER JOIN ImpactoEmpresa ON ImpactoEmpresa.idImpacto = Impacto.idImpacto AND ImpactoEmpresa.idEmpresa = Empresa.idEmpresa " & _
                                                     "INNER JOIN RiesgoInherenteEmpresa ON RiesgoInherenteEmpresa.idRiesgo = RiesgoInherente.idRiesgo AND RiesgoInherenteEmpresa.idEmpresa = Empresa.idEmpresa " & _
                                                     "INNER JOIN DescripcionModificada ON DescripcionModificada.idDescripcion = RiesgoInherenteEmpresa.idDescripcion " & _
                                                     "INNER JOIN ProbabilidadEmpresa ON ProbabilidadEmpresa.idProbabilidad = Probabilidad.idProbabilidad AND ProbabilidadEmpresa.idEmpresa = Empresa.idEmpresa " & _
                                                     "WHERE Empresa.idEmpresa = @idEmpresa " & _
                                                     "AND Probabilidad.valorProbabilidad = @valorProbabilidad " & _
                                                     "AND Impacto.valorImpacto = @valorImpacto"

        Dim dsRiesgoInherente As New DsRiesgoInherente

        Dim data = New DataSet

        ' Three slots for the company id and the two numeric values; the values are compared with
        ' valorProbabilidad and valorImpacto, not with ids.
        Dim parameters As CmdParameter() = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        parameters(2) = New CmdParameter("@valorImpacto", valorImpacto)

        servicioBD.ExecuteQuery(data, buscarRiesgoInherenteEmpresa, CommandType.Text, parameters)
        dsRiesgoInherente.TblRiesgoInherente.Merge(data.Tables(0))

        Return dsRiesgoInherente
    End Function
    ''' <summary>
    ''' Maps a numeric inherent-risk value back to the company's description and level colour for
    ''' that value. Only risks of the company's current method qualify, through ri.idMetodo =
    ''' e.idMetodo, so a value defined only under another method returns no rows. Two risks of the
    ''' same method with equal values would both be returned.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(ByVal valorRiesgoInherente As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsRiesgoInherente Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' idRiesgoInherenteEmpresa is returned so the caller can identify the specific company
        ' link behind the description and colour.
        Dim buscarRiesgoInherenteEmpresa = "SELECT rie.idRiesgoInherenteEmpresa , dm.texto as descripcion, " & _
                                           "n.colorNivel " & _
                                           "FROM RiesgoInherente ri, " & _
                                           "RiesgoInherenteEmpresa rie, " & _
                                           "DescripcionModificada dm, " & _
                                           "NivelRiesgo n, " & _
                                           "Empresa e " & _
                                           "WHERE(ri.valorRiesgoInherente = @valorRiesgoInherente) " & _
                                           "AND ri.idRiesgo = rie.idRiesgo " & _
                                           "AND rie.idEmpresa = @idEmpresa  " & _
                                           "AND rie.idDescripcion = dm.idDescripcion " & _
                                           "AND ri.idNivel = n.idNivel " & _
                                           "AND ri.idMetodo = e.idMetodo " & _
                                           "AND e.idEmpresa = rie.idEmpresa"

        Dim dsRiesgoInherente As New DsRiesgoInherente

        Dim data = New DataSet

        Dim parameters As CmdParameter() = New CmdParameter(1) {}
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@valorRiesgoInherente", valorRiesgoInherente)

        servicioBD.ExecuteQuery(data, buscarRiesgoInherenteEmpresa, CommandType.Text, parameters)
        dsRiesgoInherente.TblRiesgoInherente.Merge(data.Tables(0))

        Return dsRiesgoInherente
    End Function
    ''' <summary>
    ''' Consulta las amenazas valoradas por su RI de un estudio por su idEstudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <param name="idNivelRiesgo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(ByVal idEstudio As Integer, ByVal idNivelRiesgo As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Returns the threats assessed in one study whose inherent risk falls at the requested
        ' level, with the study name and level colour. The study, the assessment, the threat and
        ' the risk configuration are all tied to one company through ea.idEmpresa. The ordering by
        ' company, study and assessment id keeps a study's threats together in a stable order.
        Dim consultarAmenazas = "SELECT e.idEmpresa, " & _
                                "e.idEstudio, " & _
                                "e.nombreEstudio, " & _
                                "ea.idEstudioAmenaza,  " & _
                                "a.idAmenaza, " & _
                                "a.descripcionAmenaza, " & _
                                "nr.idNivel, " & _
                                "nr.colorNivel, " & _
                                "ea.idRango " & _
                                "FROM Estudio e,EstudioAmenaza ea,  Amenaza a,RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie, " & _
                                "NivelRiesgo nr " & _
                                "WHERE(e.idEstudio = @idEstudio) " & _
                                "AND  e.idEmpresa=ea.idEmpresa " & _
                                "AND  e.idEstudio= ea.idEstudio " & _
                                "AND ea.idAmenaza= a.idAmenaza " & _
                                "AND a.idEmpresa= ea.idEmpresa " & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                                "AND ri.idRiesgo = rie.idRiesgo " & _
                                "AND rie.idEmpresa = ea.idEmpresa " & _
                                "AND ri.idNivel=@idNivelRiesgo " & _
                                "AND ri.idNivel=nr.idNivel " & _
                                "ORDER BY e.idEmpresa,e.idEstudio, e.nombreEstudio,ea.idEstudioAmenaza"
        ' Results go into DsEstudioAmenaza rather than DsRiesgoInherente, because each row
        ' describes a threat assessment within a study.
        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idEstudio", idEstudio)
        parameters(1) = New CmdParameter("@idNivelRiesgo", idNivelRiesgo)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        ' Merge copies the rows into TblEstudioAmenaza; a study with no threat at that level gives
        ' an empty table.
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza

    End Function

    ''' <summary>
    ''' Lists every inherent-risk value recorded for one threat across the assessments in
    ''' EstudioAmenaza, highest value first, each with the company's description of that value.
    ''' </summary>
    Public Function ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaEnEmpresa(ByVal idAmenaza As Integer, ByVal idCategoria As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaEnEmpresa
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The threat's own company, a.idEmpresa, must equal the company of the risk configuration,
        ' so each assessment is matched only to descriptions belonging to that same company.
        Dim consultarAmenazas = "SELECT ea.idAmenaza, " & _
                                "ea.idEmpresa, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "dm.texto as descripcionRiesgoInherente " & _
                                "FROM EstudioAmenaza ea, Amenaza a, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm " & _
                                "WHERE(ea.idAmenaza = @idAmenaza) " & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                                "AND ri.idRiesgo  = rie.idRiesgo " & _
                                "AND rie.idEmpresa = ea.idEmpresa " & _
                                "AND rie.idDescripcion= dm.idDescripcion " & _
                                "AND ea.idAmenaza = a.idAmenaza " & _
                                "AND a.idEmpresa = rie.idEmpresa " & _
                                "ORDER BY ri.valorRiesgoInherente DESC"
        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idAmenaza", idAmenaza)
        parameters(1) = New CmdParameter("@idCategoria", idCategoria)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza

    End Function

    ''' <summary>
    ''' Narrows the per-threat listing to studies that include the given risk category and area. A
    ''' row appears only when three links all hold. The study must have an EstudioCategoria for
    ''' idCategoria, and the threat must be linked to that study category through
    ''' RiesgoAmenazaEstudio and RiesgoAmenaza. The assessment itself must be tied to the area
    ''' through EstudioArea and EstudioAmenazaArea. idEstudio and idRango are added so the caller
    ''' can tell studies apart.
    ''' </summary>
    Public Function ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaYUnAreaEnEmpresa(ByVal idAmenaza As Integer, ByVal idCategoria As Integer, ByVal idArea As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaYUnAreaEnEmpresa
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Here ea is EstudioAmenaza and ear is EstudioArea. In the area methods further down, ea
        ' means EstudioArea instead, so check the FROM list before editing any condition that uses
        ' it.
        Dim consultarAmenazas = "SELECT ea.idAmenaza, " & _
                                "ea.idEstudio, " & _
                                "ea.idEmpresa, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "dm.texto as descripcionRiesgoInherente, " & _
                                "ea.idRango " & _
                                "FROM EstudioAmenaza ea, " & _
                                "Amenaza a, " & _
                                "RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie, " & _
                                "DescripcionModificada dm, " & _
                                "EstudioCategoria ec, " & _
                                "RiesgoAmenazaEstudio rae, " & _
                                "RiesgoAmenaza ra, " & _
                                "EstudioArea ear, " & _
                                "EstudioAmenazaArea eaa " & _
                                "WHERE(ea.idAmenaza = @idAmenaza) " & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                                "AND ri.idRiesgo  = rie.idRiesgo " & _
                                "AND rie.idEmpresa = ea.idEmpresa " & _
                                "AND rie.idDescripcion= dm.idDescripcion " & _
                                " AND ea.idAmenaza = a.idAmenaza " & _
                                "AND ea.idEstudio=ec.idEstudio " & _
                                "AND ec.idCategoriaRiesgo = @idCategoria " & _
                                "AND ec.idEstudioCategoria= rae.idEstudioCategoria " & _
                                "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                                "AND ra.idAmenaza = a.idAmenaza " & _
                                "AND ear.idArea =@idArea " & _
                                "AND ear.idEstudio= ec.idEstudio " & _
                                "AND ear.idEstudioArea = eaa.idEstudioArea " & _
                                "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                                "ORDER BY ri.valorRiesgoInherente DESC"
        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(2) {}

        parameters(0) = New CmdParameter("@idAmenaza", idAmenaza)
        parameters(1) = New CmdParameter("@idCategoria", idCategoria)
        parameters(2) = New CmdParameter("@idArea", idArea)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        ' An assessment joined to the area or category through several link rows appears once per
        ' combination, because nothing here removes duplicates.
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza

    End Function

    ''' <summary>
    ''' Consulta las amenazas valoradas por su RI de una categoria de riesgo por su IdCategoria
    ''' </summary>
    ''' <param name="idCategoriaRiesgo"></param>
    ''' <param name="idNivelRiesgo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConsultarAmenazasConNivelDeRiesgoPorIdCategoria(ByVal idCategoriaRiesgo As Integer, ByVal idNivelRiesgo As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarAmenazasConNivelDeRiesgoPorIdCategoria
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Collects, for one risk category, the threat assessments at the requested risk level from
        ' studies where that category is selected, meaning ec.seleccionCategoria = 1. A study that
        ' lists the category without selecting it contributes nothing. EstudioCategoria,
        ' RiesgoAmenazaEstudio and RiesgoAmenaza link the category to threats, and ea.idEstudio =
        ' ec.idEstudio keeps each assessment inside the same study. The repeated idEmpresa
        ' conditions tie category, risk configuration and threat to one company.
        Dim consultarAmenazas = "SELECT ea.idEstudio, " & _
                                "cr.idEmpresa, " & _
                                "cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria, " & _
                                "a.idAmenaza, " & _
                                "a.descripcionAmenaza, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "nr.idNivel, " & _
                                "nr.colorNivel," & _
                                "ea.idRango " & _
                                "FROM  CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
                                "EstudioAmenaza ea, RiesgoInherente ri, RiesgoInherenteEmpresa rie, Amenaza a, NivelRiesgo nr " & _
                                "WHERE  cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                                 "AND cr.idEmpresa = rie.idEmpresa " & _
                                 "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " & _
                                 "AND ec.seleccionCategoria= 1 " & _
                                  "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                                 "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                                 "AND ra.idAmenaza  = ea.idAmenaza " & _
                                 "AND ea.idEstudio= ec.idEstudio " & _
                                 "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                                 "AND ri.idRiesgo = rie.idRiesgo " & _
                                 "AND rie.idEmpresa = ea.idEmpresa " & _
                                 "AND nr.idNivel=@idNivelRiesgo " & _
                                 "AND ri.idNivel=nr.idNivel " & _
                                 "AND rie.idEmpresa = cr.idEmpresa " & _
                                 "AND ea.idAmenaza= a.idAmenaza " & _
                                 "AND a.idEmpresa=cr.idEmpresa " & _
                                 "ORDER BY ri.valorRiesgoInherente DESC"

        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        ' Two slots, for the category id and the level id that is matched against both nr.idNivel
        ' and ri.idNivel.
        Dim parameters As CmdParameter() = New CmdParameter(1) {}

        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idNivelRiesgo", idNivelRiesgo)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza

    End Function

    ''' <summary>
    ''' Same as the category query, plus a join to Estudio that keeps only studies whose
    ''' idTipoMacroproceso equals idTipoProceso and whose company matches the threat's. A process
    ''' type that no study has yields an empty table, not the unfiltered list.
    ''' </summary>
    Public Function ConsultarAmenazasConNivelDeRiesgoPorIdCategoriaYTipoProceso(ByVal idCategoriaRiesgo As Integer, ByVal idNivelRiesgo As Integer, ByVal idTipoProceso As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarAmenazasConNivelDeRiesgoPorIdCategoriaYTipoProceso
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Several string pieces begin or end with a space so that words stay apart after
        ' concatenation, for example "rie.idEmpresa" followed by " AND". Dropping one would fuse
        ' two tokens and break the SQL.
        Dim consultarAmenazas = "SELECT ea.idEstudio, " & _
                                "cr.idEmpresa, " & _
                                "cr.idCategoriaRiesgo, " & _
                                "cr.descripcionCategoria, " & _
                                "a.idAmenaza, " & _
                                "a.descripcionAmenaza, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "nr.idNivel, " & _
                                "nr.colorNivel," & _
                                "ea.idRango " & _
                                "FROM  CategoriaRiesgo cr, " & _
                                        "EstudioCategoria ec, " & _
                                        "RiesgoAmenazaEstudio rae, " & _
                                        "RiesgoAmenaza ra, " & _
                                        "EstudioAmenaza ea, " & _
                                        "RiesgoInherente ri," & _
                                        " RiesgoInherenteEmpresa rie, " & _
                                        "Amenaza a," & _
                                        " NivelRiesgo nr, " & _
                                        "Estudio e " & _
                                "WHERE(cr.idCategoriaRiesgo = @idCategoriaRiesgo) AND cr.idEmpresa = rie.idEmpresa" & _
                                " AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo" & _
                                " AND ec.seleccionCategoria= 1 " & _
                                "AND ec.idEstudioCategoria = rae.idEstudioCategoria" & _
                                " AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                                "AND ra.idAmenaza  = ea.idAmenaza " & _
                                "AND ea.idEstudio= ec.idEstudio " & _
                                "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                                "AND ri.idRiesgo = rie.idRiesgo " & _
                                "AND rie.idEmpresa = ea.idEmpresa " & _
                                "AND nr.idNivel=@idNivelRiesgo " & _
                                "AND ri.idNivel=nr.idNivel " & _
                                "AND rie.idEmpresa = cr.idEmpresa" & _
                                " AND ea.idAmenaza= a.idAmenaza " & _
                                "AND a.idEmpresa=cr.idEmpresa " & _
                                "AND e.idEstudio= ec.idEstudio " & _
                                "AND e.idEmpresa = a.idEmpresa " & _
                                "AND e.idTipoMacroproceso = @idTipoProceso " & _
                                 "ORDER BY ri.valorRiesgoInherente DESC"


        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        ' Three slots, matching the three named parameters in the SQL above.
        Dim parameters As CmdParameter() = New CmdParameter(2) {}


        parameters(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
        parameters(1) = New CmdParameter("@idNivelRiesgo", idNivelRiesgo)
        parameters(2) = New CmdParameter("@idTipoProceso", idTipoProceso)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza
    End Function

    ''' <summary>
    ''' Lists threat assessments at the requested risk level for one organizational area. The path
    ''' runs from AreaOrganizacional through EstudioArea and EstudioAmenazaArea to EstudioAmenaza.
    ''' The threat must also reach a category of the same study and company through RiesgoAmenaza,
    ''' RiesgoAmenazaEstudio, EstudioCategoria and CategoriaRiesgo. Because of that category join,
    ''' an assessment whose threat matches several categories of its study appears once per
    ''' category.
    ''' </summary>
    Public Function ConsultarAmenazasConNivelDeRiesgoPorIdArea(ByVal idArea As Integer, ByVal idNivelriesgo As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarAmenazasConNivelDeRiesgoPorIdArea
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' In this query ea is EstudioArea and eam is EstudioAmenaza, the reverse of the study and
        ' category methods. Because eam.idAmenaza = a.idAmenaza, all three selected idAmenaza
        ' columns carry the same value.
        Dim consultarAmenazas = "SELECT  a.idAmenaza, " & _
                                "eam.idEstudioAmenaza, " & _
                                "eam.idAmenaza, " & _
                                "a.idAmenaza,a.descripcionAmenaza, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "nr.idNivel, " & _
                                "nr.colorNivel, " & _
                                "eam.idRango " & _
                                "FROM  AreaOrganizacional ao, " & _
                                "EstudioArea ea, " & _
                                "EstudioAmenazaArea eaa, " & _
                                "EstudioAmenaza eam, " & _
                                "Amenaza a, " & _
                                "RiesgoAmenaza ra ," & _
                                " RiesgoAmenazaEstudio rae, " & _
                                "EstudioCategoria ec," & _
                                " CategoriaRiesgo cr," & _
                                " RiesgoInherente ri," & _
                                " RiesgoInherenteEmpresa rie," & _
                                "NivelRiesgo nr " & _
                                "WHERE(ao.idArea = @idArea) " & _
                                "AND ao.idEmpresa  = cr.idEmpresa" & _
                                " AND ao.idArea  = ea.idArea " & _
                                "AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
                                "AND eam.idAmenaza  = a.idAmenaza " & _
                                "AND a.idAmenaza  = ra.idAmenaza" & _
                                " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                " AND ec.idEstudio = ea.idEstudio" & _
                                " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                " AND cr.idEmpresa = ao.idEmpresa" & _
                                " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idEmpresa = eam.idEmpresa" & _
                                " AND ri.idNivel = @idNivelRiesgo" & _
                                " AND ri.idNivel = nr.idNivel" & _
                                " ORDER BY  ri.valorRiesgoInherente DESC"
        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        Dim parameters As CmdParameter() = New CmdParameter(1) {}


        parameters(0) = New CmdParameter("@idArea", idArea)
        parameters(1) = New CmdParameter("@idNivelRiesgo", idNivelriesgo)

        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        ' Rows land in TblEstudioAmenaza through Merge, ordered by risk value from highest to
        ' lowest.
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza
    End Function

    ''' <summary>
    ''' The area query with an extra join to Estudio. It keeps only assessments from studies whose
    ''' idTipoMacroproceso equals idTipoProceso and whose company is the area's company, through
    ''' e.idEmpresa = ao.idEmpresa. All other conditions are the same as in
    ''' ConsultarAmenazasConNivelDeRiesgoPorIdArea, so a change to one query's joins usually has to
    ''' be repeated in the other.
    ''' </summary>
    Public Function ConsultarAmenazasConNivelDeRiesgoPorIdAreaYTipoProceso(ByVal idArea As Integer, ByVal idNivelriesgo As Integer, ByVal idTipoProceso As Integer) As LogicaNegocio.DsEstudioAmenaza Implements AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente.ConsultarAmenazasConNivelDeRiesgoPorIdAreaYTipoProceso
        Dim servicioBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The alias e stands for Estudio here, and it is tied to the assessment through
        ' eam.idEstudio rather than to the area's study through ea.idEstudio.
        Dim consultarAmenazas = "SELECT  a.idAmenaza, " & _
                                "eam.idEstudioAmenaza, " & _
                                "eam.idAmenaza, " & _
                                "a.idAmenaza,a.descripcionAmenaza, " & _
                                "ri.valorRiesgoInherente as riesgoInherente, " & _
                                "nr.idNivel, " & _
                                "nr.colorNivel, " & _
                                "eam.idRango " & _
                                "FROM  AreaOrganizacional ao, " & _
                                "EstudioArea ea, " & _
                                "EstudioAmenazaArea eaa, " & _
                                "EstudioAmenaza eam, " & _
                                "Amenaza a, " & _
                                "RiesgoAmenaza ra ," & _
                                " RiesgoAmenazaEstudio rae, " & _
                                "EstudioCategoria ec," & _
                                " CategoriaRiesgo cr," & _
                                " RiesgoInherente ri," & _
                                " RiesgoInherenteEmpresa rie," & _
                                "NivelRiesgo nr, " & _
                                "Estudio e " & _
                                "WHERE(ao.idArea = @idArea) " & _
                                "AND ao.idEmpresa  = cr.idEmpresa" & _
                                " AND ao.idArea  = ea.idArea " & _
                                "AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
                                "AND eam.idAmenaza  = a.idAmenaza " & _
                                "AND a.idAmenaza  = ra.idAmenaza" & _
                                " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                " AND ec.idEstudio = ea.idEstudio" & _
                                " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                " AND cr.idEmpresa = ao.idEmpresa" & _
                                " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                " AND ri.idRiesgo = rie.idRiesgo" & _
                                " AND rie.idEmpresa = eam.idEmpresa" & _
                                " AND ri.idNivel = @idNivelRiesgo" & _
                                " AND ri.idNivel = nr.idNivel" & _
                                " AND eam.idEstudio= e.idEstudio" & _
                                " AND e.idEmpresa =ao.idEmpresa" & _
                                " AND e.idTipoMacroproceso = @idTipoProceso" & _
                                " ORDER BY  ri.valorRiesgoInherente DESC"

        Dim dsEstudioAmenaza As New DsEstudioAmenaza
        Dim data As New DataSet
        ' Three slots for the area, the risk level and the process type, each bound by name to the
        ' matching placeholder.
        Dim parameters As CmdParameter() = New CmdParameter(2) {}
        parameters(0) = New CmdParameter("@idArea", idArea)
        parameters(1) = New CmdParameter("@idNivelRiesgo", idNivelriesgo)
        parameters(2) = New CmdParameter("@idTipoProceso", idTipoProceso)


        servicioBD.ExecuteQuery(data, consultarAmenazas, CommandType.Text, parameters)
        dsEstudioAmenaza.TblEstudioAmenaza.Merge(data.Tables(0))

        Return dsEstudioAmenaza
    End Function

End Class
End Namespace
